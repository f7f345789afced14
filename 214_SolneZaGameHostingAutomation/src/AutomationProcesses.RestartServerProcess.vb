' Runs one restart or update step for a game service, driven by XML step arguments: it reads the
' flags, can wait until the game server is empty, then branches on UpdateSource to a Steam, AppId
' or Workshop update, a console or RCON command, or a numbered game script. The step reports its
' result as an XML response holding StopExecute and NumPlayersConnected through SetResponse. A
' shared list of temporary folders and the ChildProcesses collection are filled by the download
' helpers. The outer Finally deletes those folders and kills leftover processes unless
' deleteFolders was cleared first.
Imports System.IO
Imports System.Linq
Imports SolneZa.GameHosting.SDK.GameMonitor
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.GameHosting.SDK.Steam
Imports SolneZa.Interfaces.Server
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Scripting
Imports SolneZa.SDK.Security
Imports SolneZa.TaskScheduler.ModuleApi
Imports SolneZa.TaskScheduler.SDK.Objects

Partial Public Class AutomationProcesses
    Inherits StepBase

    Private Sub RestartServerProcess()
        ' Filled by DownloadSteamGameCmd or RunSteamUpdateTool, which receive this list; the outer
        ' Finally deletes its entries only while deleteFolders is still True.
        Dim foldersToDelete As New System.Collections.Generic.List(Of String)
        ' Starts True, so an exception or an early Exit Sub from the empty-server wait still
        ' triggers cleanup. It is cleared on normal completion and on the three "already
        ' installed" or "version unknown" exits.
        Dim deleteFolders As Boolean = True
        Try
            Dim response As String = String.Empty

            Dim arguments As New XmlField
            ' Me.Arguments.Arguments holds the step's XML string; every option below is read from
            ' this parsed field.
            arguments.LoadXml(Me.Arguments.Arguments)

            ' get service
            Dim service As New Service(arguments.GetValue(Of Integer)("ServiceId"))
            Me.CheckForStop(service)

            Dim gameObj As New Game(service.GameId)

            Dim updateSource As String = arguments.GetValue(Of String)("UpdateSource")
            Dim onlyWhenEmpty As Boolean = False
            ' Matched against the exact lowercase string "true", so "True" or "1" leave it False,
            ' unlike the flags read through GetValue(Of Boolean). It only affects which scripts
            ' match in the Case Else branch, not the empty-server wait.
            If arguments.HasValue("OnlyWhenEmpty") AndAlso CStr(arguments("OnlyWhenEmpty")) = "true" Then
                onlyWhenEmpty = True
            End If
            Dim noEmptyCheck As Boolean = arguments.GetValue(Of Boolean)("NoEmptyCheck")
            Dim doNotUpdate As Boolean = arguments.GetValue(Of Boolean)("DoNotUpdate")
            Dim cancelIfNotEmpty As Boolean = arguments.GetValue(Of Boolean)("CancelIfNotEmpty")
            Dim updateAppPassword As String = arguments.GetValue(Of String)("UpdateAppPassword")
            Dim commandLine As String = arguments.GetValue(Of String)("CommandLine")

            Dim tempResponse As New XmlField

            Me.WriteDebugLog(String.Format("NoEmptyCheck: {0}", noEmptyCheck))
            Me.WriteDebugLog(String.Format("CancelIfNotEmpty: {0}", cancelIfNotEmpty))
            Me.WriteDebugLog(String.Format("DoNotUpdate: {0}", doNotUpdate))

            ' A disabled service skips the wait and all updates, and the step replies StopExecute
            ' False with NumPlayersConnected 0.
            If service.Startup <> SolneZa.SDK.Objects.ServiceStartup.Disabled Then
                Dim numPlayersConnected As Integer = 0

                ' check to see if server is empty
                If Not noEmptyCheck AndAlso Not String.IsNullOrEmpty(gameObj.QueryProtocol) AndAlso gameObj.QueryProtocol <> "None" AndAlso (doNotUpdate Or cancelIfNotEmpty) Then
                    ' Only a running service is queried; any other status is logged and the update
                    ' proceeds without waiting.
                    If service.Status.ServiceStatus = ServiceStatus.Running Then

                        ' Measures the total wait so the loop below can give up after 3 hours.
                        Dim sw As Stopwatch = Stopwatch.StartNew()
                        Do
                            Dim queryResults As QueryResults = ServerQuery.GetQueryResults(_server, gameObj, service)

                            Me.WriteDebugLog(String.Format("Query result - Running: {0}; NumPlayers: {1}", queryResults.Running, queryResults.NumPlayers))
                            numPlayersConnected = queryResults.NumPlayers

                            ' A query reporting the server as not running ends the step here with
                            ' StopExecute False, and no update is run by this method.
                            If Not queryResults.Running Then
                                Me.WriteDebugLog("Server is not running, starting update.")
                                tempResponse("StopExecute") = False
                                Me.SetResponse(tempResponse.ToString)
                                Exit Sub
                            End If

                            ' With players online, CancelIfNotEmpty aborts at once. Otherwise the
                            ' loop sleeps 30 seconds and queries again, so DoNotUpdate alone waits
                            ' for players to leave.
                            If queryResults.NumPlayers > 0 Then
                                If cancelIfNotEmpty Then
                                    Me.WriteDebugLog(String.Format("Server is not empty; {0} players are connected. Aborting execution.", queryResults.NumPlayers))
                                    tempResponse("StopExecute") = False
                                    Me.SetResponse(tempResponse.ToString)
                                    Exit Sub
                                Else
                                    Threading.Thread.Sleep(30000)
                                End If
                            Else
                                ' An empty result is confirmed by a second query 15 seconds later.
                                ' If players joined in that window, the step aborts instead of
                                ' returning to the wait; for example, 0 players followed by 2
                                ' players ends with StopExecute False.
                                Threading.Thread.Sleep(15000)
                                queryResults = ServerQuery.GetQueryResults(_server, gameObj, service)

                                If Not queryResults.Running Then
                                    Me.WriteDebugLog("Server is not running, starting update.")
                                    tempResponse("StopExecute") = False
                                    Me.SetResponse(tempResponse.ToString)
                                    Exit Sub
                                End If

                                If queryResults.NumPlayers > 0 Then
                                    Me.WriteDebugLog(String.Format("Server is not empty; {0} players are connected. Aborting execution.", queryResults.NumPlayers))
                                    tempResponse("StopExecute") = False
                                    Me.SetResponse(tempResponse.ToString)
                                    Exit Sub
                                Else
                                    ' Appended to the reason text passed to service.Stop and
                                    ' service.Start later.
                                    response = String.Format("No players found. Query found {0} players", queryResults.NumPlayers)
                                    Exit Do
                                End If
                            End If

                            ' Reached only after a 30-second sleep in the occupied branch, because
                            ' the empty branch always leaves the loop. That gives at most about
                            ' 360 polls (10800 s / 30 s) before the step exits with StopExecute
                            ' False.
                            If sw.Elapsed.TotalHours >= 3 Then
                                sw.Stop()
                                Me.WriteDebugLog(String.Format("Wait time for restart exceeded 3 hours. Exiting restart."))
                                tempResponse("StopExecute") = False
                                Me.SetResponse(tempResponse.ToString)
                                Exit Sub
                            End If
                        Loop

                        sw.Stop()
                    Else
                        Me.WriteDebugLog(String.Format("Server could not be queried. Service status: {0}", service.Status.ServiceStatus.ToString))
                    End If
                End If

                ' On every path that reaches here, the count is 0 or less. The loop leaves only
                ' through the empty branch, and skipping the wait keeps the initial 0.
                tempResponse("NumPlayersConnected") = numPlayersConnected

                Select Case updateSource
                    Case "AppId"
                        UpdateAppIdServer(gameObj, service)
                    Case "Steam"
                        Dim schema As SchemaForGame = Nothing
                        Dim schemaLoaded As Boolean = False
                        ' The version check needs CheckGameVersion set to true, a positive Steam
                        ' store id and a stored SteamWebApiKey. Only then is the schema fetched
                        ' and schemaLoaded set.
                        If arguments.HasValue("CheckGameVersion") AndAlso CBool(arguments("CheckGameVersion")) AndAlso gameObj.Steam.SteamStoreGameId > 0 AndAlso Not String.IsNullOrEmpty(Utility.GetDatabaseValue("SteamWebApiKey")) Then
                            schema = SteamApi.GetSchemaForGame(gameObj.Steam.SteamStoreGameId)
                            schemaLoaded = True
                            ' A service-level UpdatePending entry takes precedence over the
                            ' GameVersion comparison. True proceeds to the update. False means the
                            ' pending build is already installed, so the step ends with
                            ' StopExecute False and keeps the folders list untouched.
                            If service.AppData.HasValue("UpdatePending") Then
                                If CBool(service.AppData("UpdatePending")) Then
                                    Me.WriteDebugLog(String.Format("Update to build {0} is pending since {1}.", service.AppData("PendingBuildId"), service.AppData("PendingBuildDate")))
                                Else
                                    Me.WriteDebugLog(String.Format("Build {0} is already installed.", service.AppData("PendingBuildId")))
                                    tempResponse("StopExecute") = False
                                    tempResponse("NumPlayersConnected") = 0
                                    Me.SetResponse(tempResponse.ToString)
                                    deleteFolders = False
                                    Exit Sub
                                End If
                            Else
                                ' An installed version equal to the schema version skips the
                                ' update; for example, AppData GameVersion "1.2" against schema
                                ' "1.2" exits here.
                                If service.AppData.HasValue("GameVersion") And CStr(service.AppData("GameVersion")) = schema.GameVersion Then
                                    Me.WriteDebugLog(String.Format("Game version {0} is already installed.", schema.GameVersion))
                                    tempResponse("StopExecute") = False
                                    tempResponse("NumPlayersConnected") = 0
                                    Me.SetResponse(tempResponse.ToString)
                                    deleteFolders = False
                                    Exit Sub
                                End If
                                ' An empty version from the Steam API also skips the update, so
                                ' nothing is installed when the current version cannot be
                                ' established.
                                If String.IsNullOrEmpty(schema.GameVersion) Then
                                    Me.WriteDebugLog(String.Format("Could not determine the game version of {0}.", gameObj.Name))
                                    tempResponse("StopExecute") = False
                                    tempResponse("NumPlayersConnected") = 0
                                    Me.SetResponse(tempResponse.ToString)
                                    deleteFolders = False
                                    Exit Sub
                                End If
                                If service.AppData.HasValue("GameVersion") Then
                                    Me.WriteDebugLog(String.Format("New game version {0} found; installed version is {1}.", schema.GameVersion, service.AppData("GameVersion")))
                                Else
                                    Me.WriteDebugLog(String.Format("Installing game version {0}.", schema.GameVersion))
                                End If
                            End If
                        End If

                        ' Captured before any stop, so the Finally below restarts the service only
                        ' if it was running at the start, even when the download or a script
                        ' throws.
                        Dim previousStatus As ServiceStatus = service.Status.ServiceStatus
                        Try
                            If gameObj.Steam.EnableSteamCmd Then
                                Dim steamUser As String = Utility.GetDatabaseValue("SteamUser")
                                Dim steamPassword As String = Utility.GetDatabaseValue("SteamPassword")
                                ' The globally stored password is decrypted. A non-blank per-game
                                ' account replaces both user and password, and the per-game
                                ' password is used as stored, without decryption.
                                If Not String.IsNullOrEmpty(steamPassword) Then
                                    steamPassword = Encryption.DecryptString128Bit(steamPassword)
                                End If
                                If Not String.IsNullOrEmpty(gameObj.Steam.SteamAcount.Trim()) Then
                                    steamUser = gameObj.Steam.SteamAcount
                                    steamPassword = gameObj.Steam.SteamPassword
                                End If
                                If String.IsNullOrEmpty(steamUser) Then
                                    Throw New Exception(Resources.AutomationProcesses.Message_SteamAccountRequired)
                                End If

                                ' Kept on Me.CurrentScriptUtility so the event scripts see the
                                ' service root directory and this step object as ThisTaskStep.
                                Me.CurrentScriptUtility = service.GetScriptUtility()
                                Me.CurrentScriptUtility.ScriptEngineManager.AddVariable("ThisService_RootDirectory", service.RootDirectory)
                                Me.CurrentScriptUtility.AddObject("ThisTaskStep", Me)
                                Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.BeforeSteamUpdate))
                                If previousStatus = ServiceStatus.Running Then
                                    ' If any game script passes IsStopServiceScript, the service
                                    ' is stopped before the before-update scripts run. Otherwise
                                    ' those scripts run against the running service.
                                    If gameObj.Scripts.Cast(Of GameScript)().Any(Function(script) IsStopServiceScript(script)) Then
                                        service.Stop("Steam update. " & response)
                                    End If
                                End If
                                ' Both events run in this order: BeforeSteamAutoUpdate first, then
                                ' BeforeSteamUpdate.
                                GameScript.ExecuteEventScripts(Me.CurrentScriptUtility.ScriptEngineManager, ServiceEvent.BeforeSteamAutoUpdate, gameObj.Scripts)
                                GameScript.ExecuteEventScripts(Me.CurrentScriptUtility.ScriptEngineManager, ServiceEvent.BeforeSteamUpdate, gameObj.Scripts)
                                ' Checked again so a service already stopped earlier or by a
                                ' script is not stopped twice. A service that was running is
                                ' always down before the download.
                                If previousStatus = ServiceStatus.Running AndAlso service.Status.ServiceStatus = ServiceStatus.Running Then
                                    service.Stop("Steam update. " & response)
                                End If

                                Dim exitCode As Integer
                                ' The two calls differ only in passing the service or Nothing in
                                ' the same position, depending on RunAsServiceUser.
                                If gameObj.Steam.RunAsServiceUser Then
                                    exitCode = Me.DownloadSteamGameCmd(gameObj, foldersToDelete, Me.ChildProcesses, 100S, True, steamUser, steamPassword, String.Empty, service.RootDirectory, service, True)
                                Else
                                    exitCode = Me.DownloadSteamGameCmd(gameObj, foldersToDelete, Me.ChildProcesses, 100S, True, steamUser, steamPassword, String.Empty, service.RootDirectory, Nothing, True)
                                End If

                                ' Version and build bookkeeping happens only on exit code 0. A
                                ' non-zero code still runs the AfterSteamUpdate scripts and the
                                ' restart.
                                If exitCode = 0 Then
                                    ' The pending build id becomes InstalledBuildId and
                                    ' UpdatePending is reset to False. A later run then takes the
                                    ' "already installed" exit until UpdatePending is set True
                                    ' again.
                                    If service.AppData.HasValue("UpdatePending") Then
                                        service.AppData("InstalledBuildId") = service.AppData("PendingBuildId")
                                        service.AppData("UpdatePending") = False
                                        service.SaveAppDataColumn()
                                    Else
                                        ' Fetches the schema after the install when the pre-check
                                        ' did not load it, under the same store-id and API-key
                                        ' conditions.
                                        If Not schemaLoaded AndAlso gameObj.Steam.SteamStoreGameId > 0 AndAlso Not String.IsNullOrEmpty(Utility.GetDatabaseValue("SteamWebApiKey")) Then
                                            schema = SteamApi.GetSchemaForGame(gameObj.Steam.SteamStoreGameId)
                                        End If
                                        ' The service's version is saved even when empty. The
                                        ' game-level version and its UTC timestamp are written
                                        ' only for a non-empty version that differs from the
                                        ' stored one.
                                        service.AppData("GameVersion") = schema.GameVersion
                                        service.SaveAppDataColumn()
                                        If Not String.IsNullOrEmpty(schema.GameVersion) Then
                                            If Not gameObj.AppData.HasValue("GameVersion") OrElse CStr(gameObj.AppData("GameVersion")) <> schema.GameVersion Then
                                                gameObj.AppData("GameVersion") = schema.GameVersion
                                                gameObj.AppData("GameVersionUpdated") = Now.ToUniversalTime()
                                                gameObj.SaveAppDataColumn()
                                            End If
                                        End If
                                    End If
                                End If

                                Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.AfterSteamUpdate))
                                GameScript.ExecuteEventScripts(Me.CurrentScriptUtility.ScriptEngineManager, ServiceEvent.AfterSteamUpdate, gameObj.Scripts)
                            ElseIf gameObj.Steam.EnableSteamUpdateTool Then
                                ' This alternative path runs no event scripts and records no
                                ' version. When neither SteamCmd nor the update tool is enabled,
                                ' nothing is downloaded.
                                Me.RunSteamUpdateTool(gameObj, foldersToDelete, Me.ChildProcesses, 100S, True, service.RootDirectory)
                            End If

                            ' Runs after whichever download path applied, and also when neither
                            ' applied, while the service is still stopped and before the Finally
                            ' restart.
                            If _server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux Then
                                Me.ApplyGamePermissions(service)
                            End If
                        Finally
                            ' Restarts using the status captured before the update, regardless of
                            ' whether the download succeeded.
                            If previousStatus = ServiceStatus.Running Then
                                Me.WriteDebugLog("Starting service...")
                                service.Start("Steam update. " & response)
                                Me.WriteDebugLog("Service started.")
                            End If
                        End Try
                    Case "Workshop"
                        ' Each file with UpdateAvailable is queued as separate task steps rather
                        ' than updated here. Collections expand through GetCollectionFileSteps and
                        ' QueueWorkshopStep, and single files become new TaskSteps in the same
                        ' task and module with ForceUpdate set.
                        Dim workshopFiles As SolneZa.SDK.Objects.ObjectList = ServiceWorkshopFile.GetServiceFileIds(service.ServiceId)
                        Dim updatesQueued As Boolean = False
                        For Each workshopFile As ServiceWorkshopFile In workshopFiles
                            If workshopFile.UpdateAvailable Then
                                If workshopFile.IsCollection Then
                                    Dim collectionSteps As List(Of StepInfo) = Me.GetCollectionFileSteps(service, workshopFile.FileId)
                                    If collectionSteps IsNot Nothing AndAlso collectionSteps.Count > 0 Then
                                        ' A collection counts as queued only when it yields at
                                        ' least one step; a null or empty step list leaves
                                        ' updatesQueued unchanged.
                                        updatesQueued = True
                                        collectionSteps.ForEach(Sub(stepInfo) Me.QueueWorkshopStep(service, stepInfo))
                                    End If
                                Else
                                    updatesQueued = True
                                    Dim stepArguments As New XmlField
                                    stepArguments.SetValue("ServiceId", service.ServiceId)
                                    stepArguments.SetValue("FileId", workshopFile.FileId)
                                    stepArguments.SetValue("ForceUpdate", True)
                                    Dim workshopStep As New TaskStep() With {
                                        .TaskId = Me.Arguments.TaskId,
                                        .ModuleId = Me.Arguments.ModuleId,
                                        .ProcessId = 21,
                                        .ServerId = service.ServerId,
                                        .Name = String.Format("Update workshop file {0}", workshopFile.FileId),
                                        .Arguments = stepArguments.ToString}
                                    ' The key is generated before Save, so the saved step already
                                    ' carries it.
                                    workshopStep.GenerateKey()
                                    workshopStep.Save()
                                End If
                            End If
                        Next

                        ' BeforeWorkshopAutoUpdate scripts run only when something was queued.
                        ' They use a separate script utility that is not stored in
                        ' CurrentScriptUtility.
                        If Not updatesQueued Then
                            Me.WriteLog("No workshop updates are available.")
                        Else
                            Dim eventScriptUtility As ScriptUtility = service.GetScriptUtility()
                            eventScriptUtility.AddObject("ThisTaskStep", Me)
                            GameScript.ExecuteEventScripts(eventScriptUtility.ScriptEngineManager, ServiceEvent.BeforeWorkshopAutoUpdate, gameObj.Scripts)
                        End If
                    Case "ConsoleCommand"
                        ' Commands go only to a running service. The web console is used when it
                        ' is enabled with console-command input, otherwise RCON with
                        ' UpdateAppPassword passed as the password, and nothing is sent when
                        ' neither applies.
                        If service.Status.ServiceStatus = ServiceStatus.Running Then
                            If gameObj.WebConsole.EnableWebConsole And gameObj.WebConsole.InputSource = WebConsoleInputSource.ConsoleCommands Then
                                Me.WriteLog(String.Format("Executing command: {0}", commandLine))
                                _server.ServiceManagerService.WriteConsoleCommand(service.ServiceId, commandLine)
                            ElseIf gameObj.RConProtocol <> GameHosting.SDK.RCONGameType.Disabled Then
                                Dim rconResponse As String = _server.GameAdminService.ExecuteRConCommand(service.ServiceId, updateAppPassword, commandLine)
                                If Not String.IsNullOrEmpty(rconResponse) Then
                                    Me.WriteLog(rconResponse)
                                End If
                            End If
                        End If
                    Case Else
                        ' Any other UpdateSource, including an empty one, first copies each entry
                        ' of the Variables XML into service.Variables before a script is looked
                        ' up.
                        If arguments.Keys.Contains("Variables") Then
                            Dim variables As New XmlField(CStr(arguments("Variables")))
                            For Each variableName As String In variables.Keys
                                service.Variables(variableName) = variables(variableName)
                            Next
                        End If

                        ' A numeric UpdateSource is taken as a script id; a non-numeric value only
                        ' applies the variables.
                        If IsNumeric(updateSource) Then
                            For Each script As GameScript In gameObj.AllScripts
                                ' OnlyWhenEmpty switches between script sets. False matches
                                ' scripts with a non-zero GameId, and True matches only GameId 0.
                                ' For example, UpdateSource "42" with OnlyWhenEmpty "true" runs
                                ' script 42 only if its GameId is 0.
                                If script.ScriptId = CInt(updateSource) And ((Not onlyWhenEmpty And script.GameId <> 0) Or (onlyWhenEmpty And script.GameId = 0)) Then
                                    Dim previousScriptStatus As ServiceStatus = service.Status.ServiceStatus
                                    ' The service is stopped only for a StopService script on a
                                    ' running service, and the inner Finally restarts it on the
                                    ' same condition.
                                    If script.StopService And previousScriptStatus = ServiceStatus.Running Then
                                        service.Stop(String.Format("Executing script {0}. ", script.Name) & response)
                                    End If

                                    Me.CurrentScriptUtility = service.GetScriptUtility()
                                    Me.CurrentScriptUtility.AddObject("ThisTaskStep", Me)
                                    Me.CurrentScriptUtility.ScriptEngineManager.AddVariable("ThisService_RootDirectory", service.RootDirectory)
                                    Dim scriptCredentials As Credentials = Nothing
                                    If script.ExecuteAsServiceUser Then
                                        scriptCredentials = service.GetServiceCredentials()
                                    End If
                                    ' The engine is chosen by the script's ScriptEngineId. When
                                    ' ExecuteAsServiceUser is set, the service's credentials are
                                    ' passed; otherwise Nothing is passed.
                                    Me.CurrentScriptUtility.ScriptEngineManager.SetScript(Me.CurrentScriptUtility.ScriptEngineManager.GetScriptShortNameById(script.ScriptEngineId), script.ScriptContents, scriptCredentials)
                                    Try
                                        Me.CurrentScriptUtility.ScriptEngineManager.Execute()
                                        ' Stops after the first matching script runs. If Execute
                                        ' throws, the Finally still restarts the service and the
                                        ' exception reaches the outer Finally with deleteFolders
                                        ' still True.
                                        Exit For
                                    Finally
                                        If script.StopService And previousScriptStatus = ServiceStatus.Running Then
                                            service.Start(String.Format("Executing script {0}. ", script.Name) & response)
                                        End If
                                    End Try
                                End If
                            Next
                        End If
                End Select

                ' Every update branch that finishes without an early exit reports StopExecute
                ' True, whether or not anything was actually updated or queued.
                tempResponse("StopExecute") = True
            Else
                tempResponse("StopExecute") = False
                tempResponse("NumPlayersConnected") = 0
            End If

            Me.SetResponse(tempResponse.ToString)

            ' Cleared only after the response is set, so a normal finish skips folder deletion and
            ' child-process cleanup.
            deleteFolders = False

            ' Log end
            Me.WriteDebugLog("Restart process finished.")
        Finally
            ' Runs after an exception or an early exit from the wait loop. On the wait-loop exits
            ' nothing has been added to foldersToDelete yet.
            If deleteFolders Then
                For Each folderName As String In foldersToDelete
                    ' Entries whose directory no longer exists are skipped. Deletion goes through
                    ' the server's FileSystemService rather than DirectoryInfo.
                    Dim changeIdDir As New DirectoryInfo(folderName)
                    If changeIdDir.Exists() Then
                        Me.WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingDirectoryFormat(changeIdDir.FullName))
                        _server.FileSystemService.DeleteDirectory(changeIdDir.FullName)
                    End If
                Next

                ' Kills and disposes each child process that is still running. Errors per process
                ' are swallowed so one failure does not stop the rest, and cleanup does not hide
                ' the original exception.
                For Each processInfo As Process In Me.ChildProcesses
                    Try
                        If Not processInfo.HasExited Then
                            processInfo.Kill()
                            processInfo.WaitForExit()
                            processInfo.Dispose()
                        End If
                    Catch
                    End Try
                Next
            End If
        End Try
    End Sub

End Class
