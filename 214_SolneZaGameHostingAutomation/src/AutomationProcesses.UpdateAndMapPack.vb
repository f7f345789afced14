' Runs two automation steps on a game service: applying a game update and installing a map pack.
' Both follow the same path: parse or receive the install info, load and check the service, pick
' the target game through its template id, stop the server if needed, and hand the download to
' DownloadGameFiles. DownloadGameFiles fills lists of created files and folders and adds to
' ChildProcesses. After the download each method reconfigures the service, restarts it and returns
' an XML response. A circuitBreaker flag is cleared only after every step succeeds, so the Finally
' blocks can tell failure from success. On failure they abort the shared _webClient, kill child
' processes and delete what was created, then always restore the service state.
Imports SolneZa.Interfaces.Server
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Scripting
Imports SolneZa.GameHosting.SDK
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.GameHosting.SDK.Automation
Imports System.IO
Imports Service = SolneZa.GameHosting.SDK.Objects.Service

Partial Public Class AutomationProcesses
    Inherits SolneZa.TaskScheduler.ModuleApi.StepBase

#Region "Properties"

    ''' <summary>
    ''' The web client used for downloads.
    ''' </summary>
    Private _webClient As SolneZa.SDK.Misc.WebClient

#End Region

#Region "Functions"

#Region "InstallGameUpdate"

    ''' <summary>
    ''' When either templateInstall or templateMember is set, rawInstallInfo is used as given;
    ''' otherwise the info is parsed from the task's XML arguments. templateInstall without
    ''' templateMember suppresses every progress report and the response. templateMember with
    ''' templateInstall reports 70, 90 and 100 but still skips the 10 report and the response.
    ''' </summary>
    Private Sub InstallGameUpdate(ByVal rawInstallInfo As GameHostingUpdateInstallInfo, ByVal templateInstall As Boolean, ByVal templateMember As Boolean)

        ' Stays True until the last step succeeds, so any exception thrown before then makes the
        ' Finally block run the failure cleanup.
        Dim circuitBreaker = True
        ' Handed to DownloadGameFiles so the paths it records can be removed if the install fails.
        Dim foldersToDelete As New List(Of String)
        Dim filesToDelete As New List(Of String)
        ' Declared outside the Try so the Finally block can reach them; gameService stays Nothing
        ' if construction fails, which the Finally block checks.
        Dim gameService As Service = Nothing
        Dim statusInfo As ServiceStatusInfo = Nothing

        Try

            ' Convert the arguments string to a game update install info object
            Dim installInfo As GameHostingUpdateInstallInfo = If(templateInstall Or templateMember, rawInstallInfo, CType(ObjectXml.XmlToObject(Arguments.Arguments, GetType(GameHostingUpdateInstallInfo)), GameHostingUpdateInstallInfo))

            ' Get the service
            gameService = New Service(installInfo.ServiceId)
            ' Runs before any state is written, so a failed check leaves the service untouched
            ' apart from the Finally save.
            CheckServiceSecurity(gameService)

            ' Track that we are installing an update (to prevent changes while this is happening)
            gameService.CustomFields("InstallInProgress") = True
            ' Stores the running task id next to the flag so the owner of the in-progress state
            ' can be identified.
            gameService.CustomFields("InstallProcessId") = Arguments.TaskId
            gameService.SaveAppDataColumn()

            WriteDebugLog("Saved installing state")
            CheckServiceVariables(gameService)

            WriteLog(Resources.AutomationProcesses.Message_GameServiceUpdateStartedFormat(gameService.ConnectionInfo))

            ' Get the service status
            statusInfo = gameService.Status

            ' Get the updated game
            Dim templateGame = New Game(gameService.GameId)
            ' Example: UpdatesTemplate 15 makes updates come from game 15; a value of 0 falls back
            ' to the service's own GameId.
            Dim gameId As Integer = CInt(IIf(templateGame.UpdatesTemplate > 0, templateGame.UpdatesTemplate, templateGame.GameId))
            Dim targetGame = New Game(gameId)

            ' Get the game update
            Dim update = New GameUpdate(gameId, installInfo.UpdateId)

            ' Get the service owner
            Dim owner As User = New User(gameService.UserId)

            ' Get a temporary directory to store game updates
            Dim extractDirectory As String = Path.Combine(_server.UserFilesPath, Guid.NewGuid().ToString().Split("-"c)(0))

            ' Stop the gameserver if it is running
            If statusInfo.ServiceStatus = ServiceStatus.Running Then

                ' The status was captured before this stop, so later steps can still tell that the
                ' server was running and restart it.
                WriteDebugLog("Stopping service for file installation")
                gameService.Stop(String.Format("Installing {0} via Control Panel", update.Name))
                WriteDebugLog("Stopped server for file installation")

            End If

            ' Set up the script helper
            ScriptHelper = New ScriptUtility(New ObjectList(New ObjectBase() {_server, templateGame, owner, _datacenter}))

            ' Add variables
            ScriptHelper.ScriptEngineManager.AddVariable(String.Concat("Current", installInfo.[GetType]().Name), installInfo)
            ' Names are built from runtime type names, so a GameUpdate becomes the script variable
            ' CurrentGameUpdate.
            ScriptHelper.ScriptEngineManager.AddVariable(String.Concat("Current", update.[GetType]().Name), update)
            ScriptHelper.ScriptEngineManager.AddVariable("ThisStep", Me)
            ScriptHelper.ScriptEngineManager.AddVariable("RootDirectory", gameService.RootDirectory)

            ' Add objects
            ScriptHelper.AddObject(gameService)

            _progress = 10S

            ' The 10 percent report is sent only for non-template installs.
            If Not templateInstall Then

                _progress = 10S
                UpdateProgress(_progress)

            End If

            ' Execute the update before begin scripts
            WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.BeforeUpdateInstall))
            ' Runs after the server is stopped and before any files are downloaded, so these
            ' scripts see the old files.
            GameScript.ExecuteEventScripts(ScriptHelper.ScriptEngineManager, ServiceEvent.BeforeUpdateInstall, update.Scripts)

            ' Install the update
            DownloadGameFiles(targetGame, update, gameService, extractDirectory, foldersToDelete, filesToDelete, ChildProcesses, CShort(IIf(templateInstall And Not templateMember, -1, 70)))

            ' For example, templateInstall True and templateMember False gives False, so no
            ' report; templateMember True always reports.
            If Not templateInstall Or templateMember Then

                _progress = 70S
                UpdateProgress(_progress)

            End If

            ' Only set in memory here; it is persisted by the Save call further down together with
            ' the cleared flag.
            gameService.InstalledUpdate = update.UniqueUpdateId

            ' Execute the update install complete scripts
            WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.AfterUpdateInstall))
            GameScript.ExecuteEventScripts(ScriptHelper.ScriptEngineManager, ServiceEvent.AfterUpdateInstall, update.Scripts)

            ' On Linux hosts this restores execute permission on the game executable if the
            ' installed files left it without it.
            If SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Linux AndAlso File.Exists(gameService.Executable) AndAlso Not Linux.IsExecutable(gameService.Executable) Then

                Linux.MakeExecutable(gameService.Executable)

            End If

            ' Set that we are done installing
            gameService.CustomFields("InstallInProgress") = False
            gameService.Save()

            WriteDebugLog("Saved finished installing state")

            ' Configure the server
            gameService.Configure()

            ' Sets up permissions, etc.
            If _server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux Then

                ApplyGamePermissions(gameService)

            End If

            ' Records the applied update by name; the service id is an integer and the name is
            ' passed through PrepareSqlValue before being placed in the SQL text.
            Dim dbManager As DatabaseManager = DirectCast(DatabaseManager.CreateDatabaseManager(), DatabaseManager)

            ' Log the update application in the database
            WriteDebugLog($"Recording game update application {update.Name}")
            Dim rowsUpdated = dbManager.ExecuteNonQuery($"insert into gh_appliedGameUpdates (serviceId, uidName) values ({gameService.ServiceId}, {dbManager.PrepareSqlValue(update.Name)})")
            WriteDebugLog($"Rows updated: {rowsUpdated}")

            ' Example: a RootDirectory of /srv/game on Linux gives
            ' /srv/game/RunAfterUpdateApplied.sh, and Windows uses the .bat extension instead.
            Dim executable = Path.Combine(gameService.RootDirectory, $"RunAfterUpdateApplied.{If(_server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows, "bat", "sh")}")

            If File.Exists(executable) Then

                If _server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux Then
                    Linux.MakeExecutable(executable)
                End If

                ' The script runs in the service's working directory and blocks until it exits;
                ' its exit code is not checked.
                Using p = New Process()

                    p.StartInfo.WorkingDirectory = gameService.WorkingDirectory
                    p.StartInfo.FileName = executable
                    p.Start()
                    p.WaitForExit()

                    ' Deleted after running, so the script runs once per update that supplies it.
                    File.Delete(executable)

                End Using

            End If

            If Not templateInstall Or templateMember Then

                _progress = 90S
                UpdateProgress(_progress)

            End If

            ' Start the server if it was originally started
            If statusInfo.ServiceStatus = ServiceStatus.Running And Not gameService.Startup = ServiceStartup.Disabled Then

                ' The server is started again only if it was running before the install and its
                ' startup type is not Disabled.
                gameService.Start($"Installing {update.Name} via Control Panel")

            End If

            If Not templateInstall Or templateMember Then

                _progress = 100S
                UpdateProgress(_progress)

            End If

            If Not templateInstall Then

                'Return the data
                Dim response = New XmlField()
                ' The response carries the service id plus refresh and back URLs; only the refresh
                ' URL depends on the MVC setting.
                response.SetValue("serviceId", gameService.ServiceId)

                If installInfo.MVC Then
                    response.SetValue("refreshUrl", $"mvc/gameHosting/gameService/details/serviceId/{gameService.ServiceId}")
                Else
                    response.SetValue("refreshUrl", $"GameHosting/GameServiceDetails/serviceId/{gameService.ServiceId}")
                End If

                response.SetValue("backUrl", $"mvc/gameHosting/gameService/details/serviceId/{gameService.ServiceId}")
                SetResponse(response.ToString())

            End If

            ' Reached only when every previous step succeeded, which turns off the failure cleanup
            ' in Finally.
            circuitBreaker = False
            WriteLog(Resources.AutomationProcesses.Message_GameServiceUpdateInstalled)

        Catch
            ' Rethrows the original exception unchanged; the Finally block still runs before it
            ' leaves the method.
            Throw
        Finally

            ' Failure-only cleanup: stop the download, kill helper processes, then remove files
            ' before folders.
            If circuitBreaker Then

                WriteDebugLog(Resources.AutomationProcesses.DebugMessage_ErrorOccurredFormat("installing service update"))

                ' Cancel the webclient if it is alive
                If _webClient IsNot Nothing AndAlso _webClient.IsBusy Then

                    _webClient.Abort()
                    _webClient = Nothing

                End If

                ' Try and kill all running child processes if we have any
                For Each p As Process In ChildProcesses
                    ' Errors are ignored per process so one process that cannot be killed does not
                    ' stop the rest of the cleanup.
                    Try
                        If Not p.HasExited Then
                            p.Kill()
                            p.WaitForExit()
                            p.Dispose()
                        End If
                    Catch

                    End Try
                Next

                ' Wait for all processes to exit
                If filesToDelete.Count > 0 Or foldersToDelete.Count > 0 Then

                    ' The one-second pause gives killed processes time to release file handles
                    ' before the files are deleted.
                    Threading.Thread.Sleep(1000)

                End If

                ' Delete any files we created
                For Each filePath As String In filesToDelete

                    Dim fi As New FileInfo(filePath)

                    If fi.Exists Then

                        WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingFileFormat(fi.FullName))
                        ' The read-only attribute is cleared first because deleting a read-only
                        ' file fails on Windows.
                        fi.IsReadOnly = False
                        fi.Delete()

                    End If

                Next

                ' Delete directories
                For Each folderPath As String In foldersToDelete

                    Dim di As New DirectoryInfo(folderPath)

                    If di.Exists Then

                        WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingDirectoryFormat(di.FullName))
                        _server.FileSystemService.DeleteDirectory(di.FullName)

                    End If

                Next

            End If

            'Make sure we clear the installing status
            Try

                ' Runs on success as well as failure; on success it repeats the save and Configure
                ' already done in the Try block.
                If gameService IsNot Nothing Then

                    gameService.CustomFields("InstallInProgress") = False
                    gameService.Save()

                    WriteDebugLog("Saved finished installing state")

                    gameService.Configure()

                    ' The restart happens only after a failure and only if the server was running
                    ' before the install began.
                    If circuitBreaker AndAlso statusInfo.ServiceStatus = ServiceStatus.Running Then gameService.Start("Started after error")

                End If

            Catch

            End Try

        End Try

    End Sub
#End Region

#Region "InstallMapPack"

    ''' <summary>
    ''' Unlike InstallGameUpdate, this always parses its info from the task arguments and always
    ''' reports progress and a response. There is no Catch block, so exceptions propagate after the
    ''' Finally block has run.
    ''' </summary>
    Private Sub InstallMapPack()

        Dim circuitBreaker = True
        Dim foldersToDelete As New List(Of String)
        Dim filesToDelete As New List(Of String)
        Dim gameService As Service = Nothing
        Dim startup As ServiceStartup = Nothing
        Dim statusInfo As ServiceStatusInfo = Nothing

        Try

            Dim installInfo As GameHostingMapPackInstallInfo = CType(ObjectXml.XmlToObject(Arguments.Arguments, GetType(GameHostingMapPackInstallInfo)), GameHostingMapPackInstallInfo)

            ' Get the service
            gameService = New Service(installInfo.ServiceId)
            CheckServiceSecurity(gameService)
            CheckServiceVariables(gameService)

            ' Get the updated game
            Dim templateGame = New Game(gameService.GameId)
            ' Same fallback as for updates: a positive MapPacksTemplate names the game whose map
            ' packs are used, otherwise the service's own game.
            Dim gameId As Integer = CInt(IIf(templateGame.MapPacksTemplate > 0, templateGame.MapPacksTemplate, templateGame.GameId))
            Dim targetGame = New Game(gameId)

            ' Get the map pack
            Dim mapPack = New GameMapPack(gameId, installInfo.MapPackId)

            ' Get the service owner
            Dim owner As User = New User(gameService.UserId)

            ' Save the startup type
            startup = gameService.Startup
            ' Both values are captured before anything is changed, so they can be restored after
            ' the install or in Finally.
            statusInfo = gameService.Status

            ' Get a temporary directory to store map pack contents
            Dim extractDirectory As String = Path.Combine(_server.UserFilesPath, Guid.NewGuid().ToString().Split("-"c)(0))

            ' Disable the service and stop it so we do not need force install
            If installInfo.Overwrite Then

                If statusInfo.ServiceStatus = ServiceStatus.Running Then
                    gameService.Stop($"Updating {mapPack.Name} map pack via Control Panel")
                End If

                ' Disabled is saved and applied before files are replaced; the original startup
                ' type is put back after the download or in the Finally block.
                gameService.Startup = ServiceStartup.Disabled
                gameService.Save()
                gameService.Configure()

            End If

            _progress = 10S
            UpdateProgress(_progress)

            ' Install the map pack
            If mapPack.MapPackType = MapPackType.CompressedMapFiles Then

                ' Compressed packs pass Nothing for the map selection; other pack types pass the
                ' MapFiles chosen in the install info. Both report progress up to 90.
                DownloadGameFiles(targetGame, mapPack, gameService, extractDirectory, Nothing, foldersToDelete, filesToDelete, ChildProcesses, 90S, installInfo.Overwrite)

            Else

                DownloadGameFiles(targetGame, mapPack, gameService, extractDirectory, installInfo.MapFiles, foldersToDelete, filesToDelete, ChildProcesses, 90S, installInfo.Overwrite)

            End If

            ' Reset startup type and reconfigure
            If installInfo.Overwrite Then

                ' Reset the startup type
                gameService.Startup = startup
                ' Restores the startup type saved earlier; the Finally block writes it a second
                ' time.
                gameService.Save()
                gameService.Configure()

                If _server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux Then

                    ApplyGamePermissions(gameService)

                End If

                ' If our service was previously running, start it again
                If statusInfo.ServiceStatus = ServiceStatus.Running Then
                    ' Restarted only on the overwrite path, because only that path stopped it.
                    gameService.Start($"Updating {mapPack.Name} map pack via Control Panel")
                End If

            ElseIf _server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux Then

                ' Without overwrite the service was never stopped or reconfigured, so on Linux
                ' only the permissions are reapplied.
                ApplyGamePermissions(gameService)

            End If

            _progress = 100S
            UpdateProgress(_progress)

            'Return the data
            Dim response = New XmlField()
            ' Unlike the update install, both URLs here always use the MVC route.
            response.SetValue("serviceId", gameService.ServiceId)
            response.SetValue("refreshUrl", $"mvc/gameHosting/gameService/details/serviceId/{gameService.ServiceId}")
            response.SetValue("backUrl", $"mvc/gameHosting/gameService/details/serviceId/{gameService.ServiceId}")
            SetResponse(response.ToString())

            circuitBreaker = False
            WriteLog(Resources.AutomationProcesses.Message_GameServiceMapPackInstalled)

        Finally

            ' Same failure-only cleanup as the update install: abort the download, kill processes,
            ' wait, then delete files before folders.
            If circuitBreaker Then

                WriteDebugLog(Resources.AutomationProcesses.DebugMessage_ErrorOccurredFormat("installing map pack"))

                ' Cancel the webclient if it is alive
                If _webClient IsNot Nothing AndAlso _webClient.IsBusy Then

                    _webClient.Abort()
                    _webClient = Nothing

                End If

                ' Try and kill all running child processes if we have any
                For Each p As Process In ChildProcesses
                    ' Errors are ignored per process so the remaining processes and files are
                    ' still cleaned up.
                    Try
                        If Not p.HasExited Then
                            p.Kill()
                            p.WaitForExit()
                            p.Dispose()
                        End If
                    Catch

                    End Try
                Next

                ' Wait for all processes to exit
                If filesToDelete.Count > 0 Or foldersToDelete.Count > 0 Then

                    ' The pause gives killed processes time to release file handles before
                    ' deletion.
                    Threading.Thread.Sleep(1000)

                End If

                ' Delete any files we created
                For Each filePath As String In filesToDelete

                    Dim fi As New FileInfo(filePath)

                    If fi.Exists Then

                        WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingFileFormat(fi.FullName))
                        fi.IsReadOnly = False
                        ' The read-only attribute is cleared first because deleting a read-only
                        ' file fails on Windows.
                        fi.Delete()

                    End If

                Next

                ' Delete directories
                For Each folderPath As String In foldersToDelete

                    Dim di As New DirectoryInfo(folderPath)

                    If di.Exists Then

                        WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingDirectoryFormat(di.FullName))
                        _server.FileSystemService.DeleteDirectory(di.FullName)

                    End If

                Next

            End If

            'Make sure we restore the startup type
            Try

                ' Runs on success as well as failure, once the startup type has been read (its
                ' values start at 2). On failure, it restarts the service if it was running
                ' before the install.
                If gameService IsNot Nothing AndAlso startup <> Nothing Then

                    ' Reset the startup type
                    gameService.Startup = startup
                    ' Configure applies the restored startup type to the service after it has been
                    ' saved.
                    gameService.Save()
                    gameService.Configure()

                    ' If our service was previously running, start it again
                    If circuitBreaker AndAlso statusInfo.ServiceStatus = ServiceStatus.Running Then
                        ' The restart happens only after a failure; on success the overwrite path
                        ' has already restarted it.
                        gameService.Start("Started after error")
                    End If

                End If

            Catch

            End Try

        End Try

    End Sub
#End Region

#End Region

End Class
