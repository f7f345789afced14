' Decides, for each module page and icon number, whether an icon may be shown to the current user.
' CanDisplayIcon acts only for the game-hosting module, on pages 23, 29 and 3. It reads the game,
' service or voice service currently selected in the session, plus the current user's permissions.
' Page 3 icons go to CanDisplayRoleAccess, which tests a per-game feature mask stored in the
' current role's application data. Any module, page or icon not matched leaves the function
' without a Return, so Visual Basic yields False.
Imports SolneZa.GameHosting.SDK.Objects

Public Class IconManager
    Implements SolneZa.Interfaces.Web.IconManager

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Each case pairs a feature switch on the selected service or game with a named per-service
    ''' permission. A missing selection returns False before any of its properties are read, so the
    ''' null guards must stay ahead of the property access in each case.
    ''' </summary>
    Public Function CanDisplayIcon(ByVal moduleId As String, ByVal pageId As Integer, ByVal iconId As Integer) As Boolean Implements SolneZa.Interfaces.Web.IconManager.CanDisplayIcon
        ' Page 23 covers icons tied to the selected game and service. Both selections and the user
        ' are loaded once, even for cases that use only one of them.
        If moduleId = ModuleIdConstants.GameHosting And pageId = 23 Then
            Dim currentGame As Game = Game.GetSelectedGame()
            Dim currentUser = SolneZa.SDK.Session.GetCurrentUser()
            Dim currentService As Service = Service.GetSelectedService()
            Select Case iconId
                Case 2
                    If currentService Is Nothing Then Return False
                    Return currentService.GetPermission("Config File Modifier").CurrentUserHasPermission
                Case 3
                    If currentGame Is Nothing Then Return False
                    ' Icons 3 and 9 share the query protocol test and split on EnableStats. With a
                    ' protocol set, icon 3 shows when stats are off and icon 9 when they are on,
                    ' so at most one of the two appears.
                    Return Not String.IsNullOrEmpty(currentGame.QueryProtocol) And Not currentGame.QueryMonitoring.EnableStats
                Case 4
                    If currentService Is Nothing Then Return False
                    If currentGame Is Nothing Then Return False
                    ' And binds tighter than OrElse, so this reads EnableLogViewer AndAlso (Browse
                    ' Logs OrElse (ManagedOutput And Browse Custom Folders) OrElse (ManagedOutput
                    ' And Browse Root Folder)). The two folder permissions count only when console
                    ' output is managed.
                    Return currentService.GeneralConfig.EnableLogViewer AndAlso (currentService.GetPermission("Browse Logs").CurrentUserHasPermission OrElse currentGame.TextConsole.ManagedOutput And currentService.GetPermission("Browse Custom Folders").CurrentUserHasPermission OrElse currentGame.TextConsole.ManagedOutput And currentService.GetPermission("Browse Root Folder").CurrentUserHasPermission)
                Case 5
                    If currentService Is Nothing Then Return False
                    If currentGame Is Nothing Then Return False
                    ' Icons 5, 6, 11, 12, 14, 15 and 16 are all hidden when the game has
                    ' CreateSymlink set, on top of their own switch and permission.
                    Return currentService.Punkbuster.EnablePunkbusterUpdate AndAlso currentService.GetPermission("Punkbuster Updater").CurrentUserHasPermission AndAlso Not currentGame.CreateSymlink
                Case 6
                    If currentService Is Nothing Then Return False
                    If currentGame Is Nothing Then Return False
                    ' Either Steam tool switch is enough, but both need the same Steam Update Tool
                    ' permission.
                    Return (currentService.Steam.EnableSteamUpdateTool Or currentService.Steam.EnableSteamCmd) AndAlso currentService.GetPermission("Steam Update Tool").CurrentUserHasPermission AndAlso Not currentGame.CreateSymlink
                Case 7
                    If currentService Is Nothing Then Return False
                    ' Sub-users also need the Config File Update permission. Other users see icon
                    ' 7 whenever EnableDefaultConfigIcon is on.
                    If currentUser.IsSubUser Then
                        Return currentService.GeneralConfig.EnableDefaultConfigIcon AndAlso currentService.GetPermission("Config File Update").CurrentUserHasPermission
                    Else
                        Return currentService.GeneralConfig.EnableDefaultConfigIcon
                    End If
                Case 8
                    If currentService Is Nothing Then Return False
                    Return currentService.GetPermission("Update Prerequisites").CurrentUserHasPermission Or currentService.GetPermission("View Logs").CurrentUserHasPermission
                Case 9
                    If currentGame Is Nothing Then Return False
                    Return Not String.IsNullOrEmpty(currentGame.QueryProtocol) And currentGame.QueryMonitoring.EnableStats
                Case 10
                    If currentGame Is Nothing Then Return False
                    Return currentGame.GameTrackerDotCom.EnableIntegration
                Case 11
                    If currentService Is Nothing Then Return False
                    If currentGame Is Nothing Then Return False
                    ' Icons 11, 12 and 14 also need a non-empty list on the game (mods, updates or
                    ' map packs), so a count of zero hides the icon.
                    Return currentService.GetPermission("Install Mods").CurrentUserHasPermission AndAlso currentGame.Mods.Count > 0 AndAlso Not currentGame.CreateSymlink
                Case 12
                    If currentService Is Nothing Then Return False
                    If currentGame Is Nothing Then Return False
                    Return currentService.GetPermission("Install Updates").CurrentUserHasPermission AndAlso currentGame.Updates.Count > 0 AndAlso Not currentGame.CreateSymlink
                Case 13
                    If currentService Is Nothing Then Return False
                    If currentGame Is Nothing Then Return False
                    Return currentGame.WebConsole.EnableWebConsole AndAlso currentService.GetPermission("Web Console").CurrentUserHasPermission
                Case 14
                    If currentService Is Nothing Then Return False
                    If currentGame Is Nothing Then Return False
                    Return currentService.GetPermission("Install Map Packs").CurrentUserHasPermission AndAlso currentGame.MapPacks.Count > 0 AndAlso Not currentGame.CreateSymlink
                Case 15
                    If currentService Is Nothing Then Return False
                    If currentGame Is Nothing Then Return False
                    If currentService.GetPermission("Fast Downloads").CurrentUserHasPermission AndAlso Not currentGame.CreateSymlink Then
                        ' Reads EnableFastDL from the template table. The query uses
                        ' FastDownloadTemplate when it is positive and the game id otherwise:
                        ' template 0 with GameId 42 queries id=42, while template 7 queries id=7.
                        Dim results = SolneZa.SDK.Web.Utility.GetPageDatabaseConnection().Execute(String.Format("SELECT EnableFastDL FROM HG_Game_Templates WHERE id={0}", IIf(currentGame.FastDownloadTemplate > 0, currentGame.FastDownloadTemplate, currentGame.GameId)))
                        ' Only a first row whose value is non-null and converts to 1 shows the
                        ' icon. No rows, DBNull or any other number falls through to False.
                        If results.Rows.Count > 0 AndAlso Not IsDBNull(results.Rows(0)(0)) AndAlso CInt(results.Rows(0)(0)) = 1 Then Return True
                    End If
                    Return False
                Case 16
                    If currentService Is Nothing Then Return False
                    If currentGame Is Nothing Then Return False
                    Return currentService.GetPermission("BukGet Tool").CurrentUserHasPermission AndAlso currentGame.BukGet.Enabled AndAlso Not currentGame.CreateSymlink
                Case 17
                    If currentService Is Nothing Then Return False
                    If currentGame Is Nothing Then Return False
                    Return currentService.GetPermission("Switch Games").CurrentUserHasPermission AndAlso currentService.EnableGameSwitching
                Case 18
                    If currentService Is Nothing Then Return False
                    If currentGame Is Nothing Then Return False
                    Return currentService.GetPermission("Edit Game Configurations").CurrentUserHasPermission
                Case 19
                    If currentService Is Nothing Then Return False
                    If currentGame Is Nothing Then Return False
                    Return currentService.GetPermission("Workshop").CurrentUserHasPermission AndAlso currentGame.Steam.WorkshopEnabled
                Case 20
                    If currentService Is Nothing Then Return False
                    If currentGame Is Nothing Then Return False
                    ' Icons 19 to 21 share the Workshop permission and WorkshopEnabled. Icons 20
                    ' and 21 each add their own flag, so they can appear only where icon 19 would.
                    Return currentService.GetPermission("Workshop").CurrentUserHasPermission AndAlso currentGame.Steam.WorkshopEnabled AndAlso currentGame.Steam.WorkshopInstalledIcon
                Case 21
                    If currentService Is Nothing Then Return False
                    If currentGame Is Nothing Then Return False
                    Return currentService.GetPermission("Workshop").CurrentUserHasPermission AndAlso currentGame.Steam.WorkshopEnabled AndAlso currentGame.Steam.WorkshopUpdatableIcon
            End Select
        ElseIf moduleId = ModuleIdConstants.GameHosting And pageId = 29 Then
            Dim currentTeamSpeakService As TeamSpeakService = TeamSpeakService.GetSelectedTeamSpeakService()
            ' Without a selected voice service, no page 29 icon is shown.
            If currentTeamSpeakService Is Nothing Then Return False
            Select Case iconId
                Case 1
                    Return currentTeamSpeakService.GetPermission("TeamSpeak Configuration").CurrentUserHasPermission
                Case 2
                    ' Icon 2 looks up the GameTracker configuration by the selected voice server's
                    ' id. When Find locates no record, control leaves the Select with no Return,
                    ' giving False.
                    Dim config As New GameTrackerConfig
                    config.TeamSpeakId = TeamSpeakServer.GetSelectedTeamSpeakServer.TeamSpeakId
                    If config.Find Then
                        Return config.EnableIntegration
                    End If
            End Select
        ElseIf moduleId = ModuleIdConstants.GameHosting And pageId = 3 Then
            ' Each page 3 icon number maps to one GameImportFeatures value, which is checked
            ' against the role's stored mask.
            Select Case iconId
                Case 1
                    Return CanDisplayRoleAccess(GameImportFeatures.Configuration)
                Case 2
                    Return CanDisplayRoleAccess(GameImportFeatures.SwitchGames)
                Case 3
                    Return CanDisplayRoleAccess(GameImportFeatures.ModDownload)
                Case 4
                    Return CanDisplayRoleAccess(GameImportFeatures.LogViewers)
                Case 5
                    Return CanDisplayRoleAccess(GameImportFeatures.BackupVaults)
                Case 6
                    Return CanDisplayRoleAccess(GameImportFeatures.UpdateTool)
                Case 7
                    Return CanDisplayRoleAccess(GameImportFeatures.AutoWorkshopPublishing)
                Case 8
                    Return CanDisplayRoleAccess(GameImportFeatures.ServerMapPacks)
                Case 9
                    Return CanDisplayRoleAccess(GameImportFeatures.ModScriptScheduler)
                Case 10
                    Return CanDisplayRoleAccess(GameImportFeatures.GameUpdateScheduler)
                Case 11
                    Return CanDisplayRoleAccess(GameImportFeatures.MapPackScheduler)
                Case 12
                    Return CanDisplayRoleAccess(GameImportFeatures.CustomFastDownloads)
                Case 13
                    Return CanDisplayRoleAccess(GameImportFeatures.GameTrackerMonitors)
            End Select
        End If
    End Function

    ''' <summary>
    ''' Admins get every feature for the selected game. Other users get a feature only when their
    ''' role stores a mask for this game that contains it.
    ''' </summary>
    Private Function CanDisplayRoleAccess(ByVal feature As GameImportFeatures) As Boolean
        Dim currentGame As Game = Game.GetSelectedGame()
        If currentGame Is Nothing Then Return False
        ' The admin check comes after the game check, so even admins get False when no game is
        ' selected.
        If SolneZa.SDK.Session.GetCurrentUser().UserType = SolneZa.SDK.Objects.UserType.Admin Then Return True
        ' There is one mask per game: GameId 42 gives the key GameImportFeatures_42.
        Dim appDataKey = String.Format("GameImportFeatures_{0}", currentGame.GameId)
        Dim currentRole = SolneZa.SDK.Objects.Role.GetCurrentUserRole
        Dim value = CType(currentRole.AppData(appDataKey), Long)
        ' Without a stored entry for this game, the role gets no feature, whatever the conversion
        ' above produced.
        If Not currentRole.AppData.HasValue(appDataKey) Then Return False
        Return SolneZa.SDK.Misc.Flags.ContainsFlag(value, feature)
    End Function

End Class
