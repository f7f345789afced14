' Resolves which page counts as the parent of a game-hosting page, returning the module, a parent
' page number and, for some pages, an action name. The answer depends on what is selected in the
' session: game service, voice server or voice service, game, mod or update. A null module id,
' other modules and unlisted page ids get Nothing. Where an action name is given, MVC themes and
' other themes use different names for the same parent, such as Install versus Action.
Imports SolneZa.GameHosting.SDK.Objects
Imports ParentPageInfo = SolneZa.Interfaces.Web.PageManager.ParentPageInfo

Public Class PageManager
    Implements SolneZa.Interfaces.Web.PageManager

    ''' <summary>
    ''' Branches are tested in order and the first matching page id wins. The branches for pages 28,
    ''' 36 and 37 end with no Return when neither of their selections exists, which yields Nothing.
    ''' </summary>
    Public Function GetParentPage(ByVal moduleId As String, ByVal pageId As Integer) As ParentPageInfo Implements SolneZa.Interfaces.Web.PageManager.GetParentPage
        If moduleId Is Nothing Then
            Return Nothing
        ElseIf moduleId = ModuleIdConstants.GameHosting And (pageId = 23 Or pageId = 84) Then
            Dim currentService As Service = Service.GetSelectedService()
            If currentService Is Nothing Then
                Return Nothing
            ElseIf pageId = 84 Then
                Return New ParentPageInfo(moduleId, 23)
            Else
                ' Voice and game services have separate parents for the owner side and the other
                ' side: 13 and 21 for voice, 12 and 22 for game.
                If Service.GetSelectedService().IsVoiceServer Then
                    ' Because AndAlso binds tighter than OrElse, this reads owner OrElse
                    ' owner-of-sub-user OrElse (User type AndAlso lacking SupportManage). A match
                    ' picks the owner-side parent. Anything else, such as an admin or a support
                    ' manager who does not own the service, gets the other parent.
                    If currentService.UserId = SolneZa.SDK.Session.GetCurrentUser.UserId OrElse currentService.UserId = SolneZa.SDK.Session.GetCurrentUser.SubUserOwnerId OrElse SolneZa.SDK.Session.GetCurrentUser.UserType = SolneZa.SDK.Objects.UserType.User AndAlso Not SolneZa.SDK.Security.SecurityManager.CurrentUserHasPermission(SolneZa.SDK.Security.StandardPermission.SupportManage) Then
                        Return New ParentPageInfo(moduleId, 13)
                    Else
                        Return New ParentPageInfo(moduleId, 21)
                    End If
                Else
                    If currentService.UserId = SolneZa.SDK.Session.GetCurrentUser.UserId OrElse currentService.UserId = SolneZa.SDK.Session.GetCurrentUser.SubUserOwnerId OrElse SolneZa.SDK.Session.GetCurrentUser.UserType = SolneZa.SDK.Objects.UserType.User AndAlso Not SolneZa.SDK.Security.SecurityManager.CurrentUserHasPermission(SolneZa.SDK.Security.StandardPermission.SupportManage) Then
                        Return New ParentPageInfo(moduleId, 12)
                    Else
                        Return New ParentPageInfo(moduleId, 22)
                    End If
                End If
            End If
        ElseIf moduleId = ModuleIdConstants.GameHosting And pageId = 28 Then
            ' A selected voice server takes priority over a selected service.
            If TeamSpeakServer.GetSelectedTeamSpeakServer() IsNot Nothing Then
                Return New ParentPageInfo(moduleId, 18)
            ElseIf Service.GetSelectedService() IsNot Nothing Then
                Return New ParentPageInfo(moduleId, 23)
            End If
        ElseIf moduleId = ModuleIdConstants.GameHosting And pageId = 29 Then
            Dim currentService As TeamSpeakService = TeamSpeakService.GetSelectedTeamSpeakService()
            If currentService Is Nothing Then
                Return Nothing
            ElseIf currentService.UserId = SolneZa.SDK.Session.GetCurrentUser.UserId OrElse currentService.UserId = SolneZa.SDK.Session.GetCurrentUser.SubUserOwnerId OrElse SolneZa.SDK.Session.GetCurrentUser.UserType = SolneZa.SDK.Objects.UserType.User AndAlso Not SolneZa.SDK.Security.SecurityManager.CurrentUserHasPermission(SolneZa.SDK.Security.StandardPermission.SupportManage) Then
                Return New ParentPageInfo(moduleId, 13)
            Else
                Return New ParentPageInfo(moduleId, 21)
            End If
        ElseIf moduleId = ModuleIdConstants.GameHosting And pageId = 36 Then
            ' Checks the voice server first, then the game. With neither selected, the branch
            ' falls through to Nothing.
            If TeamSpeakServer.GetSelectedTeamSpeakServer IsNot Nothing Then
                Return New ParentPageInfo(moduleId, 18)
            ElseIf Game.GetSelectedGame IsNot Nothing Then
                Return New ParentPageInfo(moduleId, 3)
            End If
        ElseIf moduleId = ModuleIdConstants.GameHosting And pageId = 37 Then
            ' Checks the voice service first, then the game service, with the same fall-through to
            ' Nothing.
            If TeamSpeakService.GetSelectedTeamSpeakService IsNot Nothing Then
                Return New ParentPageInfo(moduleId, 29)
            ElseIf Service.GetSelectedService IsNot Nothing Then
                Return New ParentPageInfo(moduleId, 23)
            End If
        ElseIf moduleId = ModuleIdConstants.GameHosting And pageId = 5 Then
            ' Without a selected mod the page sits under page 3, and with one under page 43. Page
            ' 70 follows the same rule.
            If GameMod.GetSelectedMod() Is Nothing Then
                Return New ParentPageInfo(moduleId, 3)
            Else
                Return New ParentPageInfo(moduleId, 43)
            End If
        ElseIf moduleId = ModuleIdConstants.GameHosting And (pageId = 6 Or pageId = 7) Then
            ' Pages 6 and 7 go to page 5 with no action name unless a mod is selected. When one
            ' is, the action name depends on the theme.
            If GameMod.GetSelectedMod() Is Nothing Then
                Return New ParentPageInfo(moduleId, 5)
            Else
                If SolneZa.SDK.Web.Theme.SelectedThemeIsMVC() Then
                    Return New ParentPageInfo(moduleId, 5, "Install")
                Else
                    Return New ParentPageInfo(moduleId, 5, "Action")
                End If
            End If
        ElseIf moduleId = ModuleIdConstants.GameHosting And pageId = 19 Then
            ' Page 19 repeats that pattern one level down, under page 7.
            If GameMod.GetSelectedMod() Is Nothing Then
                Return New ParentPageInfo(moduleId, 7)
            Else
                If SolneZa.SDK.Web.Theme.SelectedThemeIsMVC() Then
                    Return New ParentPageInfo(moduleId, 7, "Install")
                Else
                    Return New ParentPageInfo(moduleId, 7, "Action")
                End If
            End If
        ElseIf moduleId = ModuleIdConstants.GameHosting And pageId = 14 Then
            ' A selected mod is checked before a selected update, so with both selected the mod
            ' parent 43 wins over 48.
            If GameMod.GetSelectedMod() IsNot Nothing Then
                Return New ParentPageInfo(moduleId, 43)
            ElseIf GameUpdate.GetSelectedUpdate() IsNot Nothing Then
                Return New ParentPageInfo(moduleId, 48)
            Else
                Return New ParentPageInfo(moduleId, 3)
            End If
        ElseIf moduleId = ModuleIdConstants.GameHosting And pageId = 15 Then
            ' Pages 15 and 16 both return to page 14. The action name depends on which of mod or
            ' update is selected (mod first) and on the theme. For example, an update under an MVC
            ' theme gives Updates, and under any other theme gives Update.
            If GameMod.GetSelectedMod() IsNot Nothing Then
                If SolneZa.SDK.Web.Theme.SelectedThemeIsMVC() Then
                    Return New ParentPageInfo(moduleId, 14, "Install")
                Else
                    Return New ParentPageInfo(moduleId, 14, "Action")
                End If
            ElseIf GameUpdate.GetSelectedUpdate() IsNot Nothing Then
                If SolneZa.SDK.Web.Theme.SelectedThemeIsMVC() Then
                    Return New ParentPageInfo(moduleId, 14, "Updates")
                Else
                    Return New ParentPageInfo(moduleId, 14, "Update")
                End If
            Else
                ' With neither a mod nor an update selected, the parent is page 14 with no action
                ' name.
                Return New ParentPageInfo(moduleId, 14)
            End If
        ElseIf moduleId = ModuleIdConstants.GameHosting And pageId = 16 Then
            If GameMod.GetSelectedMod() IsNot Nothing Then
                If SolneZa.SDK.Web.Theme.SelectedThemeIsMVC() Then
                    Return New ParentPageInfo(moduleId, 14, "Install")
                Else
                    Return New ParentPageInfo(moduleId, 14, "Action")
                End If
            ElseIf GameUpdate.GetSelectedUpdate() IsNot Nothing Then
                If SolneZa.SDK.Web.Theme.SelectedThemeIsMVC() Then
                    Return New ParentPageInfo(moduleId, 14, "Updates")
                Else
                    Return New ParentPageInfo(moduleId, 14, "Update")
                End If
            Else
                Return New ParentPageInfo(moduleId, 14)
            End If
        ElseIf moduleId = ModuleIdConstants.GameHosting And pageId = 70 Then
            If GameMod.GetSelectedMod() Is Nothing Then
                Return New ParentPageInfo(moduleId, 3)
            Else
                Return New ParentPageInfo(moduleId, 43)
            End If
        ElseIf moduleId = ModuleIdConstants.GameHosting And (pageId = 71 Or pageId = 72) Then
            ' Pages 71 and 72 mirror pages 6 and 7, under page 70.
            If GameMod.GetSelectedMod() Is Nothing Then
                Return New ParentPageInfo(moduleId, 70)
            Else
                If SolneZa.SDK.Web.Theme.SelectedThemeIsMVC() Then
                    Return New ParentPageInfo(moduleId, 70, "Install")
                Else
                    Return New ParentPageInfo(moduleId, 70, "Action")
                End If
            End If
        Else
            Return Nothing
        End If
    End Function

End Class
