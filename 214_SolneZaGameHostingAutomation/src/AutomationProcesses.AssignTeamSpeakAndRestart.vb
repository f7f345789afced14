' Implements three automation steps of the partial AutomationProcesses class. The first picks a
' free TeamSpeak server and writes it into another task step's create arguments. The second moves
' a directory tree into another, optionally overwriting. The third starts, stops or restarts a
' game service, optionally only after player queries show it empty. The two task steps read their
' inputs from the XML in Arguments.Arguments and report results as XML through SetResponse.
' MoveAndOverwriteDirectory takes the operating system and path comparison from the _server field
' and recurses once per subdirectory, while RestartServer can block for hours while it polls.
Imports System.IO
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.TaskScheduler.SDK.Objects
Imports SolneZa.TaskScheduler.ModuleApi
Imports SolneZa.GameHosting.SDK.Automation
Imports SolneZa.TaskScheduler.SDK
Imports System.Threading
Imports SolneZa.GameHosting.SDK.Objects.Extensions
Imports ApiConfig = SolneZa.SDK.Objects.ApiConfig
Imports UserPackage = SolneZa.SDK.Objects.UserPackage

Partial Public Class AutomationProcesses
    Inherits StepBase

    ''' <summary>
    ''' Shared, so the lock serializes every AssignFreeTeamSpeak call in the process, not only calls
    ''' on one instance.
    ''' </summary>
    Private Shared _syncLock As New Object

    ''' <summary>
    ''' Candidates must be unowned (OwnerId 0), enabled, in the Datacenter argument's datacenter and
    ''' of the Version argument's version. The package's selection method orders them and the first
    ''' one wins. Its TeamSpeakId is written as ServerId into the stored arguments of the task step
    ''' named by CreateMethod.
    ''' </summary>
    Private Sub AssignFreeTeamSpeak()
        SyncLock _syncLock
            Dim args As New XmlField(Arguments.Arguments)
            Dim db = DatabaseManager.CreateDatabaseManager()

            Dim availableTeamSpeakServer As TeamSpeakServer = Nothing
            Dim userPkg As UserPackage = Nothing

            Dim gamePkg As GamePackage = Nothing
            Dim teamSpeakServers As New ObjectList()

            Dim teamSpeakIds As String() = Nothing

            ' A positive numeric PackageId takes the ids and selection method from the stored game
            ' package. A missing, non-numeric, zero or negative value uses the ApiConfigId
            ' argument instead, with a new GamePackage serving only as a holder for them.
            If args.HasValue("PackageId") AndAlso IsNumeric(args.GetValue("PackageId")) AndAlso CInt(args.GetValue("PackageId")) > 0 Then
                userPkg = New UserPackage(CInt(args.GetValue("PackageId")))
                gamePkg = New GamePackage(userPkg.PackageId)
                teamSpeakIds = gamePkg.TeamSpeakIds
            Else
                Dim cfg As New ApiConfig(CInt(args.GetValue("ApiConfigId")))
                gamePkg = New GamePackage()
                gamePkg.TeamSpeakIds = cfg.GetTeamSpeakServerIds()
                gamePkg.TeamSpeakSelectionMethod = cfg.GetTeamSpeakServerSelectionMethod()
            End If

            ' Read after both branches so the ApiConfig path fills teamSpeakIds too.
            teamSpeakIds = gamePkg.TeamSpeakIds

            If teamSpeakIds.Count = 0 Then
                Throw New Exception(Resources.AutomationProcesses.Message_NoServersSelectedInPackageFormat(gamePkg.PackageId))
            End If

            For Each tsServer As TeamSpeakServer In TeamSpeakServer.GetTeamSpeakServers()
                If tsServer.OwnerId = 0 AndAlso tsServer.Enabled AndAlso tsServer.DatacenterId = CInt(args.GetValue("Datacenter")) AndAlso _
                    tsServer.Version = CInt(args.GetValue("Version")) _
                Then
                    ' A "0" in the first slot accepts every server that passed the filters above.
                    ' Otherwise the server's id must appear as a string in the list, e.g. ids
                    ' {"4","9"} accept TeamSpeakId 9 but reject 12.
                    If teamSpeakIds(0) = "0" OrElse Array.IndexOf(teamSpeakIds, tsServer.TeamSpeakId.ToString()) <> -1 Then
                        teamSpeakServers.Add(tsServer)
                    End If
                End If
            Next

            If teamSpeakServers.Count = 0 Then
                Dim dc As New Datacenter(CInt(args.GetValue("Datacenter")))
                Throw New Exception(Resources.AutomationProcesses.Message_NoTeamspeakServersFoundFormat(args.GetValue("Version"), dc.Name))
            End If

            ' Only two sort keys are used, and methods share them: LessSlots and LessServices sort
            ' Date_Created descending, RoundRobin and MostSlots sort Date_Created in SortArray's
            ' default direction, and CPULoadBalancing and MostServices sort Owner_Slots. Any other
            ' method throws before a server is picked.
            Select Case gamePkg.TeamSpeakSelectionMethod
                Case ServerSelectionMethod.LessSlots
                    teamSpeakServers.Sort(Arrays.SortArray("[Date_Created]", Helper.Sorting.SortDirection.Descending))
                Case ServerSelectionMethod.RoundRobin
                    teamSpeakServers.Sort(Arrays.SortArray("[Date_Created]"))
                Case ServerSelectionMethod.CPULoadBalancing
                    teamSpeakServers.Sort(Arrays.SortArray("[Owner_Slots]"))
                Case ServerSelectionMethod.LessServices
                    teamSpeakServers.Sort(Arrays.SortArray("[Date_Created]", Helper.Sorting.SortDirection.Descending))
                Case ServerSelectionMethod.MostSlots
                    teamSpeakServers.Sort(Arrays.SortArray("[Date_Created]"))
                Case ServerSelectionMethod.MostServices
                    teamSpeakServers.Sort(Arrays.SortArray("[Owner_Slots]"))
                Case Else
                    Throw New NotImplementedException(gamePkg.TeamSpeakSelectionMethod.ToString())
            End Select

            ' The list cannot be empty here because of the Count check above.
            availableTeamSpeakServer = DirectCast(teamSpeakServers(0), TeamSpeakServer)

            ' CreateMethod identifies another step of the same task. Its saved Arguments must
            ' deserialize as GameHostingCreateInfo, and only ServerId is changed before saving it
            ' back.
            Dim ts As New TaskStep(Arguments.TaskId, CInt(args.GetValue("CreateMethod")))
            Dim gh As GameHostingCreateInfo = CType(ObjectXml.XmlToObject(ts.Arguments, GetType(GameHostingCreateInfo)), GameHostingCreateInfo)
            gh.ServerId = availableTeamSpeakServer.TeamSpeakId
            ts.Arguments = ObjectXml.ObjectToXml(gh)
            ts.Save()

            Dim response As New XmlField()
            ' Forwards TeamSpeakId from the previous step's response as this step's response.
            ' Malformed XML or a non-integer value is swallowed, and no response is set in that
            ' case.
            If Not String.IsNullOrEmpty(Arguments.PreviousStepResponse) Then
                Try
                    Dim lastResponse As New XmlField(Arguments.PreviousStepResponse)
                    If lastResponse.HasValue("TeamSpeakId") Then
                        response.SetValue("TeamSpeakId", CInt(lastResponse.GetValue("TeamSpeakId")))
                        SetResponse(response.ToString())
                    End If
                Catch
                End Try
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Equal paths, ignoring case, do nothing. If dest is missing and both paths share a drive
    ''' (Windows) or mount point (Linux), the whole folder is moved at once and the method returns
    ''' after setting permissions. Otherwise files are moved one by one, subfolders recurse, and the
    ''' source tree is deleted.
    ''' </summary>
    Private Sub MoveAndOverwriteDirectory(source As String, dest As String, overwriteExisting As Boolean)
        If Not source.Equals(dest, StringComparison.InvariantCultureIgnoreCase) Then
            Dim restorePriv As Boolean = False
            ' Restore privilege is requested only on Windows, and Finally removes it only if it
            ' was granted, even when the move throws.
            If _server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows Then
                restorePriv = SolneZa.SDK.Misc.Windows.GiveRestorePrivilege()
            End If
            Try
                Dim destinationDirectory = New DirectoryInfo(dest)
                Dim sourceDirectory = New DirectoryInfo(source)


                If Not destinationDirectory.Exists Then
                    Dim createdDstDir As Boolean = False

                    Select Case _server.OperatingSystem
                        Case SolneZa.SDK.Objects.OperatingSystem.Windows
                            ' Compares the first two characters of the full paths. For example,
                            ' "C:\games\a" and "C:\backup\b" both give "C:", so one MoveTo
                            ' relocates the folder, while "D:" against "C:" falls through to the
                            ' per-file merge below.
                            If _server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows AndAlso destinationDirectory.FullName.Substring(0, 2).Equals(sourceDirectory.FullName.Substring(0, 2), _server.FileSystemComparison) Then
                                sourceDirectory.MoveTo(destinationDirectory.FullName)
                                destinationDirectory.Refresh()
                                createdDstDir = True
                            End If

                        Case SolneZa.SDK.Objects.OperatingSystem.Linux
                            If SolneZa.SDK.Utility.IsDebugEnabled() Then
                                WriteDebugLog(String.Format("sourceDirectory.FullName: {0}", sourceDirectory.FullName))
                            End If

                            Dim srcMount As String = Helper.Quotas.LinuxCuota.getMountPoint(sourceDirectory.FullName)
                            If SolneZa.SDK.Utility.IsDebugEnabled() Then
                                WriteDebugLog(String.Format("Source Mount: {0}", srcMount))
                            End If
                            If SolneZa.SDK.Utility.IsDebugEnabled() Then
                                WriteDebugLog(String.Format("DirectoryName(destinationDirectory.FullName): {0}", IO.Path.GetDirectoryName(destinationDirectory.FullName)))
                            End If

                            ' The mount point is looked up on dest's parent because dest itself
                            ' does not exist yet.
                            Dim destMount As String = Helper.Quotas.LinuxCuota.getMountPoint(Path.GetDirectoryName(destinationDirectory.FullName))

                            If SolneZa.SDK.Utility.IsDebugEnabled() Then
                                WriteDebugLog(String.Format("Dest Mount: {0}", destMount))
                            End If

                            ' An empty mount point on either side, differing mounts, or a MoveTo
                            ' that throws all leave createdDstDir False, so the per-file path
                            ' below does the work.
                            If Not String.IsNullOrEmpty(srcMount) AndAlso Not String.IsNullOrEmpty(destMount) AndAlso srcMount.Equals(destMount, _server.FileSystemComparison) Then
                                Try
                                    sourceDirectory.MoveTo(destinationDirectory.FullName)
                                    destinationDirectory.Refresh()
                                    createdDstDir = True
                                Catch
                                    createdDstDir = False
                                End Try
                            End If
                        Case Else
                            Throw New NotImplementedException(_server.OperatingSystem.ToString())
                    End Select

                    ' Covers the Windows cross-drive case and every Linux fallback, giving the
                    ' per-file moves a target folder.
                    If Not createdDstDir AndAlso Not destinationDirectory.Exists Then
                        destinationDirectory.Create()
                    End If

                    ' Permission failures are only logged and never stop the move.
                    Try
                        Select Case _server.OperatingSystem

                            Case SolneZa.SDK.Objects.OperatingSystem.Windows
                                SolneZa.SDK.Misc.Windows.InheritPermissionsFromParent(destinationDirectory.FullName)
                            Case SolneZa.SDK.Objects.OperatingSystem.Linux

                                If SolneZa.SDK.Utility.IsDebugEnabled() Then
                                    WriteDebugLog(String.Format("Configuring File System permission for folder {0}", destinationDirectory.FullName))
                                End If

                                SolneZa.SDK.Misc.Linux.SetDirectoryOwnerAutoDetect(destinationDirectory.FullName, False)
                                Dim LinOwnerSuccess As Boolean = True

                                If SolneZa.SDK.Utility.IsDebugEnabled() Then
                                    WriteDebugLog(String.Format("File Permissions Changed {1} for {0}", destinationDirectory.FullName, LinOwnerSuccess))
                                End If

                            Case Else
                                Throw New NotImplementedException(_server.OperatingSystem.ToString())
                        End Select
                    Catch ex As Exception
                        LogManager.WriteError(ex)
                    End Try

                    ' After a whole-folder move the source path is gone, so the merge below must
                    ' be skipped.
                    If createdDstDir Then
                        Return
                    End If
                End If

                Dim files = sourceDirectory.GetFiles()
                For i = 0 To files.Length - 1
                    Dim sourceFile = files(i)
                    Dim temppath = New FileInfo(Path.Combine(dest, sourceFile.Name))
                    ' With overwrite on, attributes are reset to Normal so read-only targets can
                    ' be deleted. With overwrite off an existing target stays as it is, and the
                    ' matching source file remains only until the recursive Delete at the end.
                    If temppath.Exists And overwriteExisting Then
                        temppath.Attributes = FileAttributes.Normal
                        temppath.Delete()
                        temppath.Refresh()
                    End If

                    If Not temppath.Exists Then
                        LogManager.WriteDebug("Moving: {0} >> {1}", sourceFile.FullName, temppath.FullName)
                        sourceFile.MoveTo(temppath.FullName)
                        Try
                            Select Case _server.OperatingSystem
                                Case SolneZa.SDK.Objects.OperatingSystem.Windows
                                    SolneZa.SDK.Misc.Windows.InheritPermissionsFromParent(temppath.FullName)
                                Case SolneZa.SDK.Objects.OperatingSystem.Linux
                                    SolneZa.SDK.Misc.Linux.SetFileOwnerAutoDetect(temppath.FullName)
                                Case Else
                                    Throw New NotImplementedException(_server.OperatingSystem.ToString())
                            End Select
                        Catch ex As Exception
                            LogManager.WriteError(ex)
                        End Try
                    End If
                Next

                Dim directories = sourceDirectory.GetDirectories()

                For i As Integer = 0 To directories.Length - 1
                    Dim subDirectory = directories(i)
                    ' FileInfo is used only to build the destination subfolder path; the recursive
                    ' call creates that folder if it is missing.
                    Dim temppath = New FileInfo(Path.Combine(dest, subDirectory.Name))
                    MoveAndOverwriteDirectory(subDirectory.FullName, temppath.FullName, overwriteExisting)
                Next

                ' The recursive delete also removes source files that were not moved because the
                ' destination already had them.
                sourceDirectory.Delete(True)
            Finally
                If restorePriv Then
                    SolneZa.SDK.Misc.Windows.RemoveRestorePrivilege()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' ServerId, CustomCmdLine, ImmediateReboot, OverrideCaller, DenyReboot and the optional
    ''' ExecMethod come from the arguments XML. Every path ends with exactly one SetResponse
    ''' carrying ResultReboot, plus ServerCmdId unless an early abort occurs.
    ''' </summary>
    Private Sub RestartServer()
        Dim response As New XmlField()
        response.LoadXml(Arguments.Arguments)
        ' Custom-field key under which a note about the applied one-time command line is saved on
        ' the service.
        Dim cmdLineKey As String = String.Format("{0}-PrevCmdLineID", GameHostingServices.MapProcessCallerFunctionToKey)
        Dim gameService As New SolneZa.GameHosting.SDK.Objects.Service(CInt(response("ServerId")))
        CheckServiceSecurity(gameService)
        Dim serviceGame As New Game(gameService.GameId)
        Dim cmdLineId As String = response("CustomCmdLine")
        ' The three flags are converted with CBool, so each must hold a value CBool accepts, such
        ' as True or False.
        Dim ImmediateReboot As Boolean = CBool(response("ImmediateReboot"))
        Dim OverrideCaller As Boolean = CBool(response("OverrideCaller"))
        Dim DenyReboot As Boolean = CBool(response("DenyReboot"))
        ' Defaults to RESTART; only START, STOP and RESTART trigger an action below.
        Dim ExecMethod As String = "RESTART"
        If response.HasValue("ExecMethod") Then
            ExecMethod = response("ExecMethod")
        End If
        WriteDebugLog(String.Format("ImmediateReboot: {0} Exec Method: {1}", ImmediateReboot, ExecMethod))
        WriteDebugLog(String.Format("Deny Reboot: {0}", DenyReboot))
        WriteDebugLog(String.Format("Override Caller: {0}", OverrideCaller))
        Dim response2 As New XmlField()
        Dim ActivePlayerMessage As String = String.Empty
        ' Services with Manual startup are never touched and report ResultReboot False with
        ' ServerCmdId 0.
        If gameService.Startup <> SolneZa.SDK.Objects.ServiceStartup.Manual Then
            Dim cmdId = 0
            'Figure out what to execute, depending on the exec method and query support
            If ImmediateReboot OrElse String.IsNullOrEmpty(serviceGame.QueryProtocol) OrElse serviceGame.QueryProtocol = "NONE" Then 'if immediate reboot, or the game has no standard query ability, just reboot
                If ImmediateReboot Then
                    WriteDebugLog(String.Format("Forcing reboot ignoring query protocol becuase the ImmediateReboot option was set to true!", ExecMethod))
                ElseIf String.IsNullOrEmpty(serviceGame.QueryProtocol) Or serviceGame.QueryProtocol = "NONE" Then
                    WriteDebugLog(String.Format("Forcing reboot ignoring query protocol because the game does not support a standard terms query protocol {1}", ExecMethod, serviceGame.QueryProtocol))
                End If
            ElseIf ExecMethod = "START" Then
                WriteDebugLog(String.Format("Exec method {0} does not need a player count query", ExecMethod))
            ElseIf (OverrideCaller Or DenyReboot) AndAlso gameService.Status.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                Dim qrTimer = Stopwatch.StartNew()
                'query for an empty server
                Do
                    'do query 1 check for online and 0 active players
                    WriteDebugLog("Querying Server for player count")
                    Dim qrQueryResults As SDK.GameMonitor.QueryResults = SDK.GameMonitor.ServerQuery.GetQueryResults(_server, serviceGame, gameService)
                    ' Counts first-pass queries and is returned as ServerCmdId; it stays 0 when no
                    ' query ran.
                    cmdId += 1
                    If Not qrQueryResults.Running Then
                        WriteDebugLog(String.Format("{0} Server not running, process aborting..", ExecMethod))
                        response2("ResultReboot") = False
                        SetResponse(response2.ToString())
                        Exit Sub
                    End If
                    If qrQueryResults.NumPlayers > 0 Then
                        If DenyReboot Then
                            WriteDebugLog(String.Format("{1} server has {0} players! Since DenyReboot is true, We will not execute commandline!, process aborting..", qrQueryResults.NumPlayers, ExecMethod))
                            response2("ResultReboot") = False
                            SetResponse(response2.ToString())
                            Exit Sub
                        Else
                            ' Without DenyReboot the loop waits 30 seconds per pass until the
                            ' server empties or the 3-hour limit passes, roughly 360 polls at
                            ' most.
                            Thread.Sleep(30000)
                        End If
                    Else 'query seems to be normal and empty lets wait a bit and query again. forse we dont' get a funky result
                        ' An empty result is confirmed by a second query 15 seconds later. Players
                        ' seen on that pass abort the action regardless of DenyReboot.
                        Thread.Sleep(15000) 'sleep for 15 seconds
                        Dim secondpassResults As SDK.GameMonitor.QueryResults
                        secondpassResults = SDK.GameMonitor.ServerQuery.GetQueryResults(_server, serviceGame, gameService)
                        If Not secondpassResults.Running Then
                            WriteDebugLog(String.Format("{0} Server not running, process aborting..", ExecMethod))
                            response2("ResultReboot") = False
                            SetResponse(response2.ToString())
                            Exit Sub
                        End If

                        If secondpassResults.NumPlayers > 0 Then 'if results show users online
                            WriteDebugLog(String.Format("{1} server has {0} players! Since DenyReboot is true, We will not execute commandline!, process aborting..", secondpassResults.NumPlayers, ExecMethod))
                            response2("ResultReboot") = False
                            SetResponse(response2.ToString())
                            Exit Sub
                        End If

                        ' Built from the first query, whose count is 0 on this path, so the text
                        ' reads " with 0 players online".
                        ActivePlayerMessage = String.Format(" with {0} players online", qrQueryResults.NumPlayers)

                        Exit Do
                    End If

                    ' Only reached on the players-present path, because the empty path either
                    ' leaves the loop or exits the sub.
                    If qrTimer.Elapsed.TotalHours >= 3 Then
                        qrTimer.Stop()
                        WriteDebugLog(String.Format("{0} Server still has players after 3 hours, process aborting..", ExecMethod))
                        response2("ResultReboot") = False
                        SetResponse(response2.ToString())
                        Exit Sub
                    End If
                Loop

                qrTimer.Stop()
            End If
            response2("ServerCmdId") = cmdId
            ' Predefined game command lines are matched by Id first, then the service's custom
            ' lines by UniqueKeyValue. A match sets the override, stores the variable-substituted
            ' line, then saves and reconfigures the service before the action runs. If nothing
            ' matches, the service is left as it was.
            If Not String.IsNullOrEmpty(cmdLineId) Then
                Dim commandlinefound As Boolean = False
                For Each teststandardcmd In serviceGame.CommandLines.PredefinedCmdLines
                    If teststandardcmd.Id = cmdLineId Then
                        Dim cmdlinealert As String = "Seting One time Standard command line this service to {0}"

                        gameService.OverrideCommandLine = True
                        gameService.UnparsedCommandLine = GameVariableConfig.ReplaceVariablesWithCustomTemplates(serviceGame.CustomVariables, teststandardcmd.CommandLine)
                        gameService.CustomFields(cmdLineKey) = String.Format(cmdlinealert, teststandardcmd.Id)
                        gameService.Save()
                        gameService.Configure()

                        commandlinefound = True
                        ' For example, " with 0 players online" becomes " with 0 players online,
                        ' ", which then prefixes the action text; an empty message becomes
                        ' "Standard".
                        If Not String.IsNullOrEmpty(ActivePlayerMessage) Then
                            ActivePlayerMessage = ActivePlayerMessage & ", "
                            Exit For
                        Else
                            ActivePlayerMessage = "Standard"
                            Exit For
                        End If
                    End If
                Next
                If Not commandlinefound Then
                    ' Unlike the predefined search, this loop does not stop at a match. Every
                    ' custom line with that key is applied in turn, the last one wins, and each
                    ' match after the first appends ", ".
                    For Each customcmd As CustomCmdLine In CustomCmdLine.GetCustomCommandLines(gameService.ServiceId)
                        If customcmd.UniqueKeyValue = cmdLineId Then
                            Dim cmdlinealert As String = "Seting One time custom command line for this service to {0}"

                            gameService.OverrideCommandLine = True
                            gameService.UnparsedCommandLine = GameVariableConfig.ReplaceVariablesWithCustomTemplates(serviceGame.CustomVariables, customcmd.CommandLine)
                            gameService.CustomFields(cmdLineKey) = String.Format(cmdlinealert, customcmd.CmdLineId)
                            gameService.Save()
                            gameService.Configure()

                            commandlinefound = True
                            If Not String.IsNullOrEmpty(ActivePlayerMessage) Then
                                ActivePlayerMessage &= ", "
                            Else
                                ActivePlayerMessage = "Standard"
                            End If
                        End If
                    Next
                End If
            End If
            WriteDebugLog(String.Format("Server reboot option exec method {0}", ExecMethod))
            ' Any other ExecMethod value performs no action but still reports ResultReboot True.
            Select Case ExecMethod
                Case "START"
                    gameService.Start("SolneZa-SystemAutomation Issued Start Command on stopped server: " & ActivePlayerMessage)
                Case "STOP"
                    gameService.Stop("SolneZa-SystemAutomation Issued Stop Command on server: " & ActivePlayerMessage)
                Case "RESTART"
                    gameService.Restart("SolneZa-SystemAutomation Issued Reboot Command on server: " & ActivePlayerMessage)
            End Select
            response2("ResultReboot") = True
        Else
            response2("ResultReboot") = False
            response2("ServerCmdId") = 0
        End If

        SetResponse(response2.ToString())
    End Sub

End Class
