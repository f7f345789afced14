' Handles user-level integration commands for game and voice hosting. ProcessCommand reads the
' command name from the event arguments, runs the matching private handler and wraps its result in
' a CommandResponse tagged with the module id; unknown names get NotImplemented. The handlers do
' four kinds of work: they build virtual directory descriptors for this server or for the user's
' services, answer whether the user owns services, delete, suspend or unsuspend the user's
' services, and redirect the web response or list service summaries. The sender is taken as the
' User the command concerns, and SQL runs on the connection carried in the arguments. The class
' keeps no fields of its own, so each handler reloads services, games and settings on every call.
Imports System.IO
Imports System.Web
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Integration
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.VirtualFileSystem
Imports Permission = SolneZa.SDK.VirtualFileSystem.Permission
Imports Newtonsoft.Json

Namespace Objects.Commands
    ''' <summary>
    ''' Command handler for user events; ModuleId, used in every response below, comes from the
    ''' CommandBase parent.
    ''' </summary>
    Public Class UserCommands
        Inherits SolneZa.SDK.Integration.CommandBase
        ''' <summary>
        ''' Converts sender to User through an implicit conversion, so a sender of another type
        ''' fails at the first line with a cast error before any command runs.
        ''' </summary>
        Public Overrides Function ProcessCommand(sender As Object, args As SolneZa.SDK.Integration.IntegrationEventArgs) As CommandResponse
            Dim currentUser As User = sender

            ' Each Case returns, so only one handler runs per call; a name matching no Case falls
            ' through to the NotImplemented response at the end.
            Select Case args.Command

                Case "DeleteUser"
                    ' DeleteUser signals refusal by throwing, so an Ok response here means the
                    ' user's rows were removed or reassigned without error.
                    DeleteUser(currentUser, args.Connection)
                    Return New CommandResponse(Me.ModuleId, ReturnStatus.Ok)

                Case "GetVirtualDirectories"
                    ' The array may be one or two entries long, depending on the fast-download
                    ' flag of this server.
                    Return New CommandResponse(Me.ModuleId, GetVirtualDirectories(currentUser), ReturnStatus.Ok)

                Case "GetGameVirtualDirectories"
                    ' The payload can be Nothing when no directory qualifies; callers must handle
                    ' a response without data.
                    Return New CommandResponse(Me.ModuleId, GetGameVirtualDirectories(currentUser), ReturnStatus.Ok)

                Case "UserHasServices"
                    ' IIf evaluates both status arms and returns Object, which is converted to the
                    ' ReturnStatus the constructor takes; True maps to ReturnTrue and False to
                    ' ReturnFalse.
                    Return New CommandResponse(Me.ModuleId,
                                               IIf(UserHasServices(currentUser, args), ReturnStatus.ReturnTrue, ReturnStatus.ReturnFalse))
                Case "SuspendUser"
                    ' Arguments must be an Object array with at least two items; only index 1 is
                    ' read, converted with CBool, so True, "True" or a non-zero number enable
                    ' suspension of the services, and a missing item throws.
                    SuspendUser(currentUser, args.Connection, CBool(CType(args.Arguments, Object())(1)))
                    Return New CommandResponse(Me.ModuleId, ReturnStatus.Ok)

                Case "UnsuspendUser"
                    ' Same argument layout as SuspendUser: index 1 of the Object array decides
                    ' whether services are unsuspended.
                    UnsuspendUser(currentUser, args.Connection, CBool(CType(args.Arguments, Object())(1)))
                    Return New CommandResponse(Me.ModuleId, ReturnStatus.Ok)

                Case "RedirectToServer"
                    ' Arguments is passed whole as an Object array; RedirectToServer reads the
                    ' billing id from index 0.
                    RedirectToServer(currentUser, args.Arguments)
                    Return New CommandResponse(Me.ModuleId, ReturnStatus.Ok)
                Case "GetUserServicesInfo"
                    ' Returns the summaries of game services first, followed by those of voice
                    ' services, each filtered by sub-user access.
                    Return New CommandResponse(Me.ModuleId, GetUserServiceInfo(currentUser), ReturnStatus.Ok)
            End Select

            Return New CommandResponse(ModuleId, ReturnStatus.NotImplemented)
        End Function

        ''' <summary>
        ''' Builds the central directories of this server. A list-only Configs root is always
        ''' returned first. A writable InstallationFiles root follows only when fast download is
        ''' enabled, so the result has one or two entries.
        ''' </summary>
        Private Function GetVirtualDirectories(ByVal currentUser As User) As VirtualDirectorySecurity()
            Dim directories As New List(Of VirtualDirectorySecurity)
            'Server
            Dim serverCopy As New Server()
            ' The OperatingSystem and EnableFastDownload checks below read this copy rather than
            ' ThisServer itself.
            MonitorConfiguration.ThisServer.CopyTo(serverCopy)

            ' Module settings of this server supply the absolute paths of both central roots.
            Dim xmlSettings As XmlField = Extensions.ObjectBase.GetGameHostingModuleSettings(MonitorConfiguration.ThisServer)

            'Configs
            Dim configsDir As New VirtualDirectorySecurity()
            ' Root type with Basic mode and only Read plus ListDirectory, so the Configs tree is
            ' browsable but not writable through this entry.
            configsDir.PermissionType = PermissionType.Root
            configsDir.PermissionMode = PermissionMode.Basic
            configsDir.Permissions = Permission.Read Or
                                     Permission.ListDirectory
            configsDir.DisableSymlinkCheck = True
            configsDir.DisableOwnerCheck = True
            configsDir.VirtualDirectoryName = "Configs"

            ' The path lookup passes the string Windows for a Windows server and Unix for any
            ' other operating system as its second argument, and the result is turned into text
            ' with ToString.
            configsDir.RootPhysicalPath =
                xmlSettings.GetValue(
                    "CentralConfigsAbsolutePath",
                    IIf(serverCopy.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows, "Windows",
                        "Unix")).ToString()
            ' Creates the root if missing; any exception from CreateDirectory is discarded, and
            ' the entry is still added with the path it was given.
            If Not Directory.Exists(configsDir.RootPhysicalPath) Then
                Try
                    Directory.CreateDirectory(configsDir.RootPhysicalPath)
                Catch
                End Try
            End If

            directories.Add(configsDir)

            ' InstallationFiles is added only on servers with fast download enabled.
            If serverCopy.EnableFastDownload Then
                'DefaultSteamFiles
                Dim steamFiles As New VirtualDirectorySecurity()
                steamFiles.PermissionType = PermissionType.Root
                steamFiles.PermissionMode = PermissionMode.Basic
                ' Grants creating, writing, deleting and renaming on top of reading and listing,
                ' so this root is editable where Configs is not.
                steamFiles.Permissions = Permission.CreateDirectory Or
                                         Permission.Read Or
                                         Permission.Write Or
                                         Permission.Delete Or
                                         Permission.ReadFile Or
                                         Permission.RenameFile Or
                                         Permission.RenameDirectory Or
                                         Permission.ListDirectory
                steamFiles.DisableSymlinkCheck = True
                steamFiles.DisableOwnerCheck = True
                steamFiles.VirtualDirectoryName = "InstallationFiles"

                ' Same lookup pattern as Configs, with the installation-files key and the same
                ' Windows or Unix argument.
                steamFiles.RootPhysicalPath =
                    xmlSettings.GetValue(
                        "CentralInstallationFilesAbsolutePath",
                        IIf(serverCopy.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows, "Windows",
                            "Unix")).ToString()
                ' Missing directory is created with errors ignored, as for Configs.
                If Not Directory.Exists(steamFiles.RootPhysicalPath) Then
                    Try
                        Directory.CreateDirectory(steamFiles.RootPhysicalPath)
                    Catch
                    End Try
                End If

                directories.Add(steamFiles)

            End If

            ' Configs is at index 0 and, when present, InstallationFiles at index 1.
            Return directories.ToArray()

        End Function

        ''' <summary>
        ''' Builds one directory per service the user may control, with a root and permissions that
        ''' depend on user type. With no such service, it may instead build a single list-only
        ''' Configs entry carrying per-game rules for DC-sync roles. Returns Nothing when neither
        ''' applies.
        ''' </summary>
        Private Function GetGameVirtualDirectories(ByVal currentUser As User) As VirtualDirectorySecurity()
            Dim fastDownloadVirtualDirectory As VirtualDirectorySecurity
            Dim services As ObjectList
            Dim virtualDirectories As VirtualDirectorySecurity()


            ' Server id 1 is read from the cache; its properties are touched only when
            ' LoadVirtualDirectoriesFromMaster is true, because AndAlso skips the datacenter
            ' comparison otherwise.
            Dim centralObject As SDK.Objects.Server = SDK.Objects.Server.GetServerFromCache(1)
            If MonitorConfiguration.ThisServer.LoadVirtualDirectoriesFromMaster AndAlso
               centralObject.DatacenterId <> MonitorConfiguration.ThisServer.DatacenterId Then

                ' When the flag is set and the datacenters differ, the work is delegated: the JSON
                ' text returned for this user and server id is deserialized and returned as is,
                ' skipping every local check below.
                Return JsonConvert.DeserializeObject(Of VirtualDirectorySecurity())(centralObject.GameHostingUtilitiesService.GetVirtualDirectories(currentUser.UserId, MonitorConfiguration.ThisServerId))

            End If

            ' Services are gathered across this server and each of its enabled virtual servers,
            ' with ThisServerId listed first.
            Dim validServers As ObjectList = Server.GetEnabledVirtualServers(MonitorConfiguration.ThisServerId)
            Dim validServerIds As New List(Of Integer)()
            validServerIds.Add(MonitorConfiguration.ThisServerId)
            For Each virtualServer As Server In validServers
                validServerIds.Add(virtualServer.ServerId)

            Next
            services = Service.GetServices(currentUser, validServerIds.ToArray())

            ' Caches Game objects by id for this call only. Three services of game 7 cause a
            ' single New Game(7) load; the second and third services reuse it.
            Dim gamesCache As New Dictionary(Of Integer, Game)
            virtualDirectories = Nothing
            ' Both flags stay False for any user type not matched below. Every service then fails
            ' the control check, and no service directory is built.
            Dim canControlGames As Boolean = False
            Dim canControlVoice As Boolean = False

            ' Depending on the user type, we will check for specific permissions
            Select Case currentUser.UserType
                ' Admin and SubAdmin users get both game and voice control enabled at this level.
                Case UserType.SubAdmin, UserType.Admin
                    canControlGames = True
                    canControlVoice = True
                Case UserType.SubAdmin
                    canControlGames = SolneZa.SDK.Security.SecurityManager.UserHasPermission(currentUser, "game", 5)
                    canControlVoice = SolneZa.SDK.Security.SecurityManager.UserHasPermission(currentUser, "game", 6)
            End Select

            Dim svc As Service
            Dim gameToCheck As Game
            Dim gameDirectory As String
            Dim newVirtualDirectory As VirtualDirectorySecurity
            Dim userCanControlGame As Boolean
            Dim gameInstance As Game
            Dim xmlSettings As XmlField
            Dim permissions As VirtualDirectorySecurity()

            For Each svc In services
                gameToCheck = Nothing
                ' Looks up the game by the service's GameId and loads it on a miss; the new game
                ' is stored under its own GameId.
                If gamesCache.ContainsKey(svc.GameId) Then
                    gameToCheck = gamesCache(svc.GameId)
                Else
                    gameToCheck = New Game(svc.GameId)
                    gamesCache.Add(gameToCheck.GameId, gameToCheck)
                End If

                userCanControlGame = False

                ' Administrators get full control, everyone else needs the service permission.
                If currentUser.UserType = UserType.Admin Then
                    userCanControlGame = True
                Else
                    userCanControlGame = svc.GetPermission("subadmin", currentUser.UserId).UserHasPermission(currentUser)
                End If
                ' Combines the per-service result with the user-level flag for the game's kind:
                ' voice servers need canControlVoice, all others need canControlGames.
                If gameToCheck.IsVoiceServer Then
                    userCanControlGame = userCanControlGame And canControlVoice
                Else
                    userCanControlGame = userCanControlGame And canControlGames
                End If


                If userCanControlGame Then
                    gameDirectory = String.Empty
                    newVirtualDirectory = New VirtualDirectorySecurity()
                    ' The game's FileSystemPermissions array is read by position below: index 0
                    ' for sub-admin files, index 2 for user files.
                    permissions = gameToCheck.FileSystemPermissions
                    ' Array.Resize on Nothing creates an empty array, so the Count checks below
                    ' can run without a null test.
                    If permissions Is Nothing Then Array.Resize(permissions, 0)

                    ' Only Admin and SubAdmin users reach this point, because the control flags
                    ' are False for every other type.
                    Select Case currentUser.UserType
                        Case UserType.Admin
                            ' Admins get the whole service root. Their permission set is the only
                            ' one here that includes WriteFile.
                            gameDirectory = SolneZa.SDK.Misc.FileSystem.FixAbsolutePath(svc.RootDirectory,
                                                                       MonitorConfiguration.ThisServer.OperatingSystem)
                            newVirtualDirectory.Permissions = Permission.CreateDirectory Or
                                                              Permission.Read Or
                                                              Permission.Write Or
                                                              Permission.Delete Or
                                                              Permission.ReadFile Or
                                                              Permission.RenameFile Or
                                                              Permission.RenameDirectory Or
                                                              Permission.ListDirectory Or
                                                              Permission.WriteFile
                            newVirtualDirectory.PermissionType = PermissionType.Root

                        Case UserType.SubAdmin
                            ' SubAdministrators get access to Files_Administrators if the permission type is set to Administrators
                            If currentUser.OwnerId = 2 Then
                                gameDirectory = SolneZa.SDK.Misc.FileSystem.FixAbsolutePath(
                                    IO.Path.Combine(svc.RootDirectory, svc.Paths.RelativeSubAdminFiles),
                                    MonitorConfiguration.ThisServer.OperatingSystem)
                                If permissions.Count >= 1 Then
                                    newVirtualDirectory = permissions(0)
                                Else
                                    newVirtualDirectory.Permissions = Permission.CreateDirectory Or
                                                                      Permission.Read Or
                                                                      Permission.Write Or
                                                                      Permission.Delete Or
                                                                      Permission.ReadFile Or
                                                                      Permission.RenameFile Or
                                                                      Permission.RenameDirectory Or
                                                                      Permission.ListDirectory
                                    newVirtualDirectory.PermissionType = PermissionType.Root
                                End If
                            Else
                                ' Subadministrators who are not admin-owned get Files_Users
                                gameDirectory = SolneZa.SDK.Misc.FileSystem.FixAbsolutePath(
                                    IO.Path.Combine(svc.RootDirectory, svc.Paths.RelativeUserFiles),
                                    MonitorConfiguration.ThisServer.OperatingSystem)
                                ' Other sub-admins get the user files folder. They take the game's
                                ' third entry only when at least three entries exist, so an array
                                ' with one or two entries falls back to the default set.
                                If permissions.Count >= 3 Then
                                    newVirtualDirectory = permissions(2)
                                Else
                                    newVirtualDirectory.Permissions = Permission.CreateDirectory Or
                                                                      Permission.Read Or
                                                                      Permission.Write Or
                                                                      Permission.Delete Or
                                                                      Permission.ReadFile Or
                                                                      Permission.RenameFile Or
                                                                      Permission.RenameDirectory Or
                                                                      Permission.ListDirectory
                                    newVirtualDirectory.PermissionType = PermissionType.Root
                                End If
                            End If


                        Case UserType.SubAdmin
                            ' Resellers get reseller files if they have full control over users AND their package is specified
                            ' If not, get users files
                            If currentUser.OwnerId = 2 AndAlso svc.UserPackageId <> 0 AndAlso
                               SolneZa.SDK.Security.SecurityManager.UserHasPermission(currentUser, "game", 3) Then
                                gameDirectory = SolneZa.SDK.Misc.FileSystem.FixAbsolutePath(
                                    IO.Path.Combine(svc.RootDirectory, svc.Paths.RelativeResellerFiles),
                                    MonitorConfiguration.ThisServer.OperatingSystem)
                                If permissions.Count >= 2 Then
                                    newVirtualDirectory = permissions(1)
                                Else
                                    newVirtualDirectory.Permissions = Permission.CreateDirectory Or
                                                                      Permission.Read Or
                                                                      Permission.Write Or
                                                                      Permission.Delete Or
                                                                      Permission.ReadFile Or
                                                                      Permission.RenameFile Or
                                                                      Permission.RenameDirectory Or
                                                                      Permission.ListDirectory
                                    newVirtualDirectory.PermissionType = PermissionType.Root
                                End If
                            Else
                                gameDirectory = SolneZa.SDK.Misc.FileSystem.FixAbsolutePath(
                                    IO.Path.Combine(svc.RootDirectory, svc.Paths.RelativeUserFiles),
                                    MonitorConfiguration.ThisServer.OperatingSystem)
                                If permissions.Count >= 3 Then
                                    newVirtualDirectory = permissions(2)
                                Else
                                    newVirtualDirectory.Permissions = Permission.CreateDirectory Or
                                                                      Permission.Read Or
                                                                      Permission.Write Or
                                                                      Permission.Delete Or
                                                                      Permission.ReadFile Or
                                                                      Permission.RenameFile Or
                                                                      Permission.RenameDirectory Or
                                                                      Permission.ListDirectory
                                    newVirtualDirectory.PermissionType = PermissionType.Root
                                End If
                            End If


                    End Select

                    ' Stores the executable path relative to the service root by removing the root
                    ' text without regard to case; for example, root C:\Games\S1 and executable
                    ' c:\games\s1\run.exe give \run.exe.
                    newVirtualDirectory.RelativeExecutable = SolneZa.SDK.Misc.Strings.ReplaceCaseInsensitive(svc.Executable,
                                                                                            svc.RootDirectory,
                                                                                            String.Empty)
                    newVirtualDirectory.VirtualDirectoryName = svc.ConnectionInfo.Replace(":", "_")
                    ' RootPhysicalPath is the folder chosen for the user type, while
                    ' RealPhysicalPath always points at the service root itself.
                    newVirtualDirectory.RootPhysicalPath = gameDirectory
                    newVirtualDirectory.RealPhysicalPath =
                        SolneZa.SDK.Misc.FileSystem.FixAbsoluteFilePath(svc.RootDirectory, MonitorConfiguration.ThisServer.OperatingSystem)
                    newVirtualDirectory.ServerId = svc.ServerId
                    ' Attributes may be missing on a default or game-supplied entry, so it is
                    ' created before the service keys are written.
                    If newVirtualDirectory.Attributes Is Nothing Then
                        newVirtualDirectory.Attributes = New XmlField()
                    End If
                    ' ServiceType holds the full type name of the service object and ServiceId
                    ' holds its id as text, for consumers that map the directory back to its
                    ' service.
                    newVirtualDirectory.Attributes("ServiceType") = svc.GetType().ToString()
                    newVirtualDirectory.Attributes("ServiceId") = CStr(svc.ServiceId)
                    ' Grows the result by one slot: ReDim (0) creates one element and ReDim
                    ' Preserve with the current Length adds one, which is filled at the end of
                    ' this block.
                    If virtualDirectories Is Nothing Then
                        ReDim virtualDirectories(0)
                    Else
                        ReDim Preserve virtualDirectories(virtualDirectories.Length)
                    End If
                    ' Non-admin users get an extra rule appended after any rules already on the
                    ' entry. The rule is a SubDirectoryPath filter on Configs with mode None and
                    ' only ListDirectory.
                    If currentUser.UserType <> UserType.Admin Then
                        Dim additionalSecurity As New VirtualDirectorySecurity()
                        additionalSecurity.PermissionType = PermissionType.SubDirectoryPath
                        additionalSecurity.PermissionMode = PermissionMode.None
                        additionalSecurity.Permissions = Permission.ListDirectory
                        additionalSecurity.Filters = "Configs"
                        If newVirtualDirectory.AdditionalPermissions Is Nothing Then
                            ReDim newVirtualDirectory.AdditionalPermissions(0)
                        Else
                            ReDim Preserve newVirtualDirectory.AdditionalPermissions(
                            newVirtualDirectory.AdditionalPermissions.Length)
                        End If
                        newVirtualDirectory.AdditionalPermissions(
                            newVirtualDirectory.AdditionalPermissions.Length - 1) = additionalSecurity
                    End If


                    ' Fills the slot added above; the array always has exactly one slot per
                    ' directory added so far.
                    virtualDirectories(virtualDirectories.Length - 1) = newVirtualDirectory
                End If

            Next
            ' Let game instances get virtual directories too...
            If virtualDirectories Is Nothing AndAlso
                    SolneZa.SDK.Security.SecurityManager.RoleHasPermission(currentUser.RoleId, "game", 28) Then
                Dim allGames As ObjectList = Game.GetGames()
                Dim dcSyncGames As New List(Of Game)
                ' A game qualifies when DCSync is set and the role id, as text, appears in
                ' DCSyncRoles; role 4 must be listed as "4".
                For Each gameInstance In allGames
                    If gameInstance.DCSync And
                       Not Array.IndexOf(gameInstance.DCSyncRoles, currentUser.RoleId.ToString()) = -1 Then
                        dcSyncGames.Add(gameInstance)
                    End If
                Next
                ' With no qualifying game, virtualDirectories stays Nothing and is returned as
                ' such.
                If dcSyncGames.Count > 0 Then
                    xmlSettings = Extensions.ObjectBase.GetGameHostingModuleSettings(MonitorConfiguration.ThisServer)

                    'Server
                    Dim serverCopy2 As New Server()
                    MonitorConfiguration.ThisServer.CopyTo(serverCopy2)

                    'Configs
                    fastDownloadVirtualDirectory = New VirtualDirectorySecurity()
                    fastDownloadVirtualDirectory.PermissionType = PermissionType.Root
                    fastDownloadVirtualDirectory.PermissionMode = PermissionMode.Basic
                    fastDownloadVirtualDirectory.Permissions = Permission.ListDirectory
                    fastDownloadVirtualDirectory.DisableSymlinkCheck = True
                    fastDownloadVirtualDirectory.DisableOwnerCheck = True
                    fastDownloadVirtualDirectory.VirtualDirectoryName = "Configs"

                    fastDownloadVirtualDirectory.RootPhysicalPath =
                        xmlSettings.GetValue(
                            "CentralConfigsAbsolutePath",
                            IIf(serverCopy2.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows, "Windows",
                                "Unix")).ToString()
                    If Not Directory.Exists(fastDownloadVirtualDirectory.RootPhysicalPath) Then
                        Try
                            Directory.CreateDirectory(fastDownloadVirtualDirectory.RootPhysicalPath)
                        Catch
                        End Try
                    End If


                    ' Walks every game, not only the qualifying ones, and adds two rules per game
                    ' keyed by its files folder name: one FilePath rule on *\name and one
                    ' SubDirectoryPath rule on name.
                    For Each gameInstance In allGames
                        If dcSyncGames.Contains(gameInstance) Then
                            Dim newSecurity As VirtualDirectorySecurity
                            newSecurity = New VirtualDirectorySecurity()
                            ' Qualifying games get Read plus ListDirectory on paths matching *\
                            ' followed by the game's files folder name.
                            newSecurity.PermissionType = PermissionType.FilePath
                            newSecurity.PermissionMode = PermissionMode.Basic
                            newSecurity.Permissions = Permission.Read Or
                                                      Permission.ListDirectory
                            newSecurity.Filters = String.Format("*\{0}", gameInstance.Paths.FilesFolderName)

                            ' Before adding, any rule with the same filter is removed, so the
                            ' read-enabled rule replaces a list-only one left by an earlier game
                            ' with the same folder name.
                            If fastDownloadVirtualDirectory.AdditionalPermissions IsNot Nothing Then
                                Dim newPermissions = From perm As VirtualDirectorySecurity In
                                                         fastDownloadVirtualDirectory.AdditionalPermissions
                                                     Where perm.Filters <> newSecurity.Filters
                                ' A Where query yields a sequence even when nothing matches, so
                                ' ToArray gives an array, possibly empty, and the append below
                                ' grows it.
                                fastDownloadVirtualDirectory.AdditionalPermissions = newPermissions?.ToArray()
                            End If

                            If fastDownloadVirtualDirectory.AdditionalPermissions Is Nothing Then
                                ReDim fastDownloadVirtualDirectory.AdditionalPermissions(0)
                            Else
                                ReDim Preserve fastDownloadVirtualDirectory.AdditionalPermissions(
                                fastDownloadVirtualDirectory.AdditionalPermissions.Length)
                            End If
                            fastDownloadVirtualDirectory.AdditionalPermissions(
                                fastDownloadVirtualDirectory.AdditionalPermissions.Length - 1) = newSecurity


                            Dim newSecurity2 As VirtualDirectorySecurity
                            newSecurity2 = New VirtualDirectorySecurity()
                            newSecurity2.PermissionType = PermissionType.SubDirectoryPath
                            newSecurity2.PermissionMode = PermissionMode.Basic
                            newSecurity2.Permissions = Permission.Read Or
                                                       Permission.ListDirectory
                            ' The subdirectory rule uses the bare folder name as its filter,
                            ' matching the folder at any depth below the root.
                            newSecurity2.Filters = gameInstance.Paths.FilesFolderName

                            ' AdditionalPermissions was just appended to, so it is not Nothing
                            ' here and the filter-and-replace runs directly.
                            Dim newPermissions2 = From perm As VirtualDirectorySecurity In
                                                      fastDownloadVirtualDirectory.AdditionalPermissions
                                                  Where perm.Filters <> newSecurity2.Filters

                            fastDownloadVirtualDirectory.AdditionalPermissions = newPermissions2?.ToArray()

                            ' Appends the subdirectory rule after removing any rule with the same
                            ' filter, giving the same replace semantics as the FilePath rule
                            ' above.
                            ReDim Preserve fastDownloadVirtualDirectory.AdditionalPermissions(
                                fastDownloadVirtualDirectory.AdditionalPermissions.Length)
                            fastDownloadVirtualDirectory.AdditionalPermissions(
                                fastDownloadVirtualDirectory.AdditionalPermissions.Length - 1) = newSecurity2
                        Else
                            ' Other games get list-only rules, added only when no rule with the
                            ' same filter exists yet. Two games sharing the folder name cstrike
                            ' therefore end with the read rule whichever comes first.
                            Dim newSecurity As VirtualDirectorySecurity
                            newSecurity = New VirtualDirectorySecurity()
                            newSecurity.PermissionType = PermissionType.FilePath
                            newSecurity.PermissionMode = PermissionMode.Basic
                            newSecurity.Permissions = Permission.ListDirectory
                            newSecurity.Filters = String.Format("*\{0}", gameInstance.Paths.FilesFolderName)
                            ' The Count() = 0 test decides: the rule is added when the array is
                            ' missing or holds no rule whose filter equals *\name.
                            If fastDownloadVirtualDirectory.AdditionalPermissions Is Nothing OrElse
                               fastDownloadVirtualDirectory.AdditionalPermissions.Where(
                                   Function(perm As VirtualDirectorySecurity) perm.Filters = newSecurity.Filters) Is Nothing OrElse
                               fastDownloadVirtualDirectory.AdditionalPermissions.Where(
                                   Function(perm As VirtualDirectorySecurity) perm.Filters = newSecurity.Filters).Count() = 0 Then
                                If fastDownloadVirtualDirectory.AdditionalPermissions Is Nothing Then
                                    ReDim fastDownloadVirtualDirectory.AdditionalPermissions(0)
                                Else
                                    ReDim Preserve fastDownloadVirtualDirectory.AdditionalPermissions(
                                    fastDownloadVirtualDirectory.AdditionalPermissions.Length)
                                End If
                                fastDownloadVirtualDirectory.AdditionalPermissions(
                                    fastDownloadVirtualDirectory.AdditionalPermissions.Length - 1) = newSecurity
                            End If
                            Dim newSecurity2 As VirtualDirectorySecurity
                            newSecurity2 = New VirtualDirectorySecurity()
                            newSecurity2.PermissionType = PermissionType.SubDirectoryPath
                            newSecurity2.PermissionMode = PermissionMode.Basic
                            ' ListDirectory only, so files of games outside the role's DC-sync
                            ' list can be seen in listings but not read.
                            newSecurity2.Permissions = Permission.ListDirectory
                            newSecurity2.Filters = gameInstance.Paths.FilesFolderName
                            ' The array is not Nothing here, because the step above either found a
                            ' matching rule or added one.
                            If fastDownloadVirtualDirectory.AdditionalPermissions.Where(
                                   Function(perm As VirtualDirectorySecurity) perm.Filters = newSecurity2.Filters) Is Nothing OrElse
                               fastDownloadVirtualDirectory.AdditionalPermissions.Where(
                                   Function(perm As VirtualDirectorySecurity) perm.Filters = newSecurity2.Filters).Count() = 0 Then
                                ReDim Preserve fastDownloadVirtualDirectory.AdditionalPermissions(
                                fastDownloadVirtualDirectory.AdditionalPermissions.Length)
                                fastDownloadVirtualDirectory.AdditionalPermissions(
                                    fastDownloadVirtualDirectory.AdditionalPermissions.Length - 1) = newSecurity2
                            End If

                        End If

                    Next
                    ' The result becomes a single-element array holding the Configs entry with all
                    ' collected rules.
                    ReDim virtualDirectories(0)
                    virtualDirectories(0) = fastDownloadVirtualDirectory
                End If
            End If
            ' Either the per-service directories, the single fallback entry, or Nothing.
            Return virtualDirectories
        End Function


        ''' <summary>
        ''' Answers whether the user owns any row in Services or TeamSpeakServices by running one
        ''' COUNT query per table on the connection from the event arguments.
        ''' </summary>
        Private Function UserHasServices(ByVal currentUser As User, ByRef args As IntegrationEventArgs) As Boolean
            ' The doubled braces survive String.Format as a literal {0}, so for UserId 42 the text
            ' sent is SELECT COUNT(*) FROM {0}Users u JOIN {0}Services s ON u.UserId = s.UserId
            ' WHERE u.UserId = 42.
            Const sql As String = "SELECT COUNT(*) FROM {{0}}Users u JOIN {{0}}Services s ON u.UserId = s.UserId WHERE u.UserId = {0}"
            Const sql2 As String = "SELECT COUNT(*) FROM {{0}}Users u JOIN {{0}}TeamSpeakServices s ON u.UserId = s.UserId WHERE u.UserId = {0}"
            Dim conn As IDatabaseProvider = args.Connection
            Dim shouldDisposeConnection As Boolean = False

            Try
                ' Both queries always run; the user id is placed into the SQL text by
                ' String.Format.
                Dim results As DataTable =
                        conn.Execute(String.Format(sql, currentUser.UserId))
                Dim results2 As DataTable =
                        conn.Execute(String.Format(sql2, currentUser.UserId))

                ' Or evaluates both sides. An empty result table counts as zero, so the result is
                ' true when either count is above zero.
                Return ((results.Rows.Count > 0 AndAlso CType(results.Rows(0)(0), Integer) > 0) Or
                        (results2.Rows.Count > 0 AndAlso CType(results2.Rows(0)(0), Integer) > 0))
            Finally
                If shouldDisposeConnection AndAlso conn Is Nothing Then
                    conn.Disconnect()
                    conn = Nothing
                End If
            End Try

        End Function
        ''' <summary>
        ''' Deletes the user's hosting data, but first throws if any Services or TeamSpeakServices
        ''' row still carries the user's id, so nothing is removed in that case. Sub-users lose only
        ''' their permission rows. Other users have their services removed, their permission rows
        ''' deleted, and, for role 1, voice service rows reassigned.
        ''' </summary>
        Private Sub DeleteUser(ByVal currentUser As User, ByVal conn As IDatabaseProvider)
            ' The Services check runs first, so a user with rows in both tables gets the game
            ' hosting message.
            If conn.Execute(String.Format("SELECT UserId FROM {{0}}Services WHERE UserId = {0}", currentUser.UserId)).Rows.Count >
               0 Then
                ' The exception propagates out of ProcessCommand, so the caller sees this message
                ' instead of an Ok response.
                Throw New Exception(
                    "User cannot be properly deleted because game hosting is installed. Please delete their services and try again.")

            ElseIf conn.Execute(
                String.Format("SELECT UserId FROM {{0}}TeamSpeakServices WHERE UserId = {0}", currentUser.UserId)
                ).Rows.Count > 0 Then
                Throw New Exception(
                    "User cannot be properly deleted because teamspeak services exist.  Please delete their services and try again.")

            ElseIf currentUser.IsSubUser Then
                ' Sub-users own no services here; only their per-service permission rows are
                ' removed.
                conn.ExecuteNonQuery(
                    String.Format("DELETE FROM {{0}}GameHostingServicePermissions WHERE UserId = {0}", currentUser.UserId))

            Else
                ' Each game service is uninstalled before its record is deleted; the voice
                ' services follow, then the permission rows.
                For Each svc As Service In Service.GetServices(currentUser, False)
                    svc.Uninstall(True, True)
                    svc.Delete()
                Next
                For Each tsService As TeamSpeakService In TeamSpeakService.GetTeamSpeakServices(currentUser, False)
                    tsService.Delete()
                Next
                conn.ExecuteNonQuery(
                    String.Format("DELETE FROM {{0}}GameHostingServicePermissions WHERE UserId = {0}", currentUser.UserId))

                ' For users with role 1, voice service rows still owned by this user are handed to
                ' the first other user of role 1. This is done for every voice server with a
                ' ServiceId above zero.
                If currentUser.RoleId = 1 Then
                    For Each admin As User In User.GetUsersByRole(1)
                        If admin.UserId <> currentUser.UserId Then
                            For Each tsServer As TeamSpeakServer In TeamSpeakServer.GetTeamSpeakServers()
                                If tsServer.ServiceId > 0 Then
                                    conn.ExecuteNonQuery(
                                        String.Format(
                                            "UPDATE {{0}}TeamSpeakServices SET UserId = {0} WHERE ServiceId = {1} AND UserId = {2}",
                                            admin.UserId, tsServer.ServiceId, currentUser.UserId))
                                End If
                            Next
                            ' Exit For stops after the first other role 1 user, so only one user
                            ' receives the rows; with no other such user, nothing is reassigned.
                            Exit For
                        End If
                    Next
                End If
            End If

        End Sub

        ''' <summary>
        ''' Suspends every game service and then every voice service of the user when the flag is
        ''' true; with False the call changes nothing.
        ''' </summary>
        Private Sub SuspendUser(ByVal currentUser As User, ByVal conn As IDatabaseProvider, ByVal suspendServices As Boolean)
            If suspendServices Then
                For Each svc As Service In Service.GetServices(currentUser, False)
                    svc.Suspend()
                Next
                For Each tsService As TeamSpeakService In TeamSpeakService.GetTeamSpeakServices(currentUser, False)
                    tsService.Suspend()
                Next
            End If
        End Sub

        ''' <summary>
        ''' Mirrors SuspendUser, unsuspending each game service and then each voice service with the
        ''' arguments True and False when the flag is true.
        ''' </summary>
        Private Sub UnsuspendUser(ByVal currentUser As User, ByVal conn As IDatabaseProvider, ByVal suspendServices As Boolean)
            If suspendServices Then
                For Each svc As Service In Service.GetServices(currentUser, False)
                    svc.Unsuspend(True, False)
                Next
                For Each tsService As TeamSpeakService In TeamSpeakService.GetTeamSpeakServices(currentUser, False)
                    tsService.Unsuspend(True, False)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Finds a service by billing id, game services first and then voice services, and
        ''' redirects the current HTTP response to its edit page. The UseEnhancedServices setting
        ''' chooses between the ServiceMain pages and the ServicesEdit pages.
        ''' </summary>
        Private Sub RedirectToServer(ByVal currentUser As User, ByVal args As Object())
            Dim billingId As String = CType(args(0), String)
            Dim services As ObjectList
            Dim useEnhanced As Boolean = False

            ' A missing or empty setting leaves useEnhanced False; otherwise the text is converted
            ' to Boolean, so True or False work and other text throws.
            If Not String.IsNullOrEmpty(SolneZa.SDK.Utility.AppSettings.Get("UseEnhancedServices")) Then
                useEnhanced = CType(SolneZa.SDK.Utility.AppSettings.Get("UseEnhancedServices"), Boolean)
            End If
            ' For sub-admins, collects their package ids into an array grown by one per package.
            ' The array stays Nothing when they have none.
            Dim userPackageIds As Integer() = Nothing
            If currentUser.UserType = UserType.SubAdmin Then
                Dim userPackages = UserPackage.GetUserPackages(currentUser.UserId)
                For Each package As UserPackage In userPackages
                    If userPackageIds Is Nothing Then
                        ReDim userPackageIds(0)
                    Else
                        ReDim Preserve userPackageIds(userPackageIds.Length)
                    End If
                    userPackageIds(userPackageIds.Length - 1) = package.UserPackageId
                Next
            End If
            services = New ObjectList()

            ' Sub-admins without packages search only their own services and keep the first
            ' billing match. Sub-admins with packages search by package ids, and every other user
            ' type searches by billing id alone.
            If currentUser.UserType = UserType.SubAdmin Then
                If userPackageIds Is Nothing Then
                    For Each svc As Service In Service.GetServices(currentUser, False)
                        If svc.BillingId = billingId Then
                            services.Add(svc)
                            Exit For
                        End If
                    Next
                Else
                    services = Service.GetServicesByBillingId(userPackageIds, billingId)
                End If

            Else
                services = Service.GetServicesByBillingId(billingId)
            End If
            ' Only the first match is used. Response.Redirect with one argument ends the response,
            ' so the voice search below runs only when no game service matched.
            If services.Count > 0 Then
                If useEnhanced Then
                    ' The URL is relative to the application root through the tilde and carries
                    ' the service id in the query string.
                    HttpContext.Current.Response.Redirect(
                        $"~/Administrators/App/Games/Services/ServiceMain.aspx?ServiceId={CType(services(0), Service).ServiceId}")
                Else
                    HttpContext.Current.Response.Redirect(
                        $"~/Administrators/App/GameHosting/Services/ServicesEdit.aspx?ServiceId={CType(services(0), Service).ServiceId}")
                End If

            End If

            ' Voice services use the same three-way lookup as game services, keyed on the same
            ' billing id.
            Dim tsServices As New ObjectList()

            If currentUser.UserType = UserType.SubAdmin Then
                If userPackageIds Is Nothing Then
                    For Each tsService As TeamSpeakService In TeamSpeakService.GetTeamSpeakServices(currentUser, False)
                        If tsService.BillingId = billingId Then
                            tsServices.Add(tsService)
                            Exit For
                        End If
                    Next
                Else
                    tsServices = TeamSpeakService.GetTeamSpeakServicesByBillingId(userPackageIds, billingId)
                End If

            Else
                tsServices = TeamSpeakService.GetTeamSpeakServicesByBillingId(billingId)
            End If
            ' With neither a game nor a voice match, no redirect happens and the command still
            ' returns Ok.
            If tsServices.Count > 0 Then
                If useEnhanced Then
                    ' Voice pages need both the TeamSpeakId and the server Port in the query
                    ' string, taken from the first match.
                    HttpContext.Current.Response.Redirect(
                        $"~/Administrators/App/Voice/Services/ServiceMain.aspx?ServiceId={CType(tsServices(0), TeamSpeakService).TeamSpeakId}&ServerPort={CType(tsServices(0), TeamSpeakService).Port}")
                Else
                    HttpContext.Current.Response.Redirect(
                        $"~/Administrators/App/VoiceHosting/Services/ServicesEdit.aspx?ServiceId={CType(tsServices(0), TeamSpeakService).TeamSpeakId}&ServerPort={CType(tsServices(0), TeamSpeakService).Port}")
                End If
            End If
        End Sub

        ''' <summary>
        ''' Lists summary entries for the user's game and voice services. Sub-users see their
        ''' owner's services, filtered by their own access rights. Each entry carries an id built
        ''' from type name and keys, a display label, an edit URL, the billing status and a disabled
        ''' flag.
        ''' </summary>
        Private Function GetUserServiceInfo(ByVal currentUser As User) As UserServiceInfo()
            Dim serviceInfo As New List(Of UserServiceInfo)
            Dim svc As Service
            Dim ts As TeamSpeakService
            Dim canViewService As Boolean
            Dim canViewTs As Boolean
            Dim services As ObjectList
            Dim tsServices As ObjectList
            If currentUser.IsSubUser Then
                ' Sub-users have no services of their own, so a User for the owner id is built
                ' with the security check skipped and Find is called before the owner's services
                ' are loaded.
                Dim u As New User() With {.SkipSecurityCheck = True, .UserId = currentUser.SubUserOwnerId}
                u.Find()
                services = Service.GetServices(u, True)
                tsServices = TeamSpeakService.GetTeamSpeakServices(u, True)
            Else
                services = Service.GetServices(currentUser, True)
                tsServices = TeamSpeakService.GetTeamSpeakServices(currentUser, True)
            End If
            For Each svc In services
                canViewService = False
                If currentUser.IsSubUser Then
                    ' A sub-user sees a game service only when its "GeneralAccess" permission
                    ' entry for the sub-user grants SubUserAccess; other users see every service
                    ' returned.
                    If svc.GetPermission("GeneralAccess", currentUser.UserId).SubUserAccess Then
                        canViewService = True
                    End If
                Else
                    canViewService = True
                End If
                If canViewService Then
                    ' The id joins the full type name and ServiceId, so ServiceId 12 gives the
                    ' type name followed by _12. The last argument is true when the service
                    ' startup is Disabled.
                    serviceInfo.Add(
                        New UserServiceInfo(
                            $"{svc.GetType.ToString()}_{svc.ServiceId}",
                            svc.GameShortNameAndConnectionInfo,
                            $"~/Administrators/App/GameHosting/Services/ServicesEdit.aspx?ServiceId={svc.ServiceId}",
                            svc.BillingStatus, svc.Startup = ServiceStartup.Disabled))
                End If
            Next

            For Each ts In tsServices
                canViewTs = False
                If currentUser.IsSubUser Then
                    ' Voice services are checked against their "subuser" permission entry instead
                    ' of "GeneralAccess".
                    If ts.GetPermission("subuser", currentUser.UserId).SubUserAccess Then
                        canViewTs = True
                    End If
                Else
                    canViewTs = True
                End If
                If canViewTs Then
                    ' Voice ids add the port after TeamSpeakId, so id 3 on port 9987 ends in
                    ' _3_9987. The disabled flag is the inverse of Enabled.
                    serviceInfo.Add(
                        New UserServiceInfo(
                            $"{ts.GetType.ToString()}_{ts.TeamSpeakId}_{ts.Port}",
                            ts.GameShortNameAndConnectionInfo,
                            $"~/Administrators/App/VoiceHosting/Services/ServicesEdit.aspx?ServiceId={ts.TeamSpeakId}&ServerPort={ts.Port}",
                            ts.BillingStatus, Not ts.Enabled))
                End If
            Next
            ' Game entries come first, in service order, followed by voice entries.
            Return serviceInfo.ToArray()
        End Function

    End Class

End Namespace
