' Creates one game server as a scheduled automation step: it reads the XML creation request,
' checks the server's slot and service limits, and builds the service record with branding, ports,
' paths, keys and resource limits. It then installs the files, writes the config files, optionally
' schedules a deletion task, and runs the Steam and other after-create steps. The service is
' configured, optionally started, and its IDs are returned in an XML response. Every resource it
' creates (service row, key assignment, child processes, temp files and folders) is recorded in
' locals so the Finally block can undo them when inProgress is still True.
Imports System.IO
Imports System.Threading
Imports SolneZa.GameHosting.SDK
Imports SolneZa.GameHosting.SDK.Automation
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.GameHosting.SDK.Steam
Imports SolneZa.Interfaces
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Scripting
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.VirtualFileSystem
Imports SolneZa.TaskScheduler.SDK.Objects
Imports User = SolneZa.SDK.Objects.User
Imports Service = SolneZa.GameHosting.SDK.Objects.Service

Partial Public Class AutomationProcesses
    Inherits SolneZa.TaskScheduler.ModuleApi.StepBase

#Region "Create Game Server"
    ''' <summary>
    ''' Runs as the body of the "create game server" process. Progress is reported through
    ''' UpdateProgress and CurrentProcessId, from 1 through 100. Any exception leaves inProgress
    ''' True, so the Finally block rolls the work back before the exception continues upward.
    ''' </summary>
    Private Sub CreateGameServer()
        ' The previous timestamp is kept so a failed creation can restore it at the end of the
        ' Finally block. The new value is saved at once, before any other work.
        Dim lastServiceCreation As Date = Server.LastServiceCreationUtc
        Server.LastServiceCreationUtc = Now.ToUniversalTime()
        Server.SaveAppDataColumn()
        ' Stays True until the response is set near the end. Every early exception therefore
        ' triggers cleanup, while the GameId = 0 exit clears it first and skips cleanup.
        Dim inProgress As Boolean = True

        Dim createInfo As New GameHostingCreateInfo
        ' Set only once a service row exists in the database, either adopted or inserted. The
        ' cleanup deletes that service only when this is greater than zero.
        Dim serviceId As Integer = 0
        Dim assignedKey As GameKey = Nothing
        ' Folders and files registered here are deleted on failure. DownloadGameFiles and
        ' DownloadSteamGameCmd receive these lists, so they can add their own entries.
        Dim tempDirectories As New List(Of String)
        Dim tempFiles As New List(Of String)
        ' Set only when a FastDownload sync was started; the cleanup then calls ResetFastDownload
        ' before it deletes the service.
        Dim legacyNagSent As Boolean = False

        Try
            ' Get create info
            createInfo = CType(ObjectXml.XmlToObject(Arguments.Arguments, GetType(GameHostingCreateInfo)), GameHostingCreateInfo)

            ' A request with no game is not an error. Progress is cleared,
            ' NotifyLegacyCustomerIfNeeded handles it, and the method returns; Finally then runs
            ' only its billing loop.
            If createInfo.GameId = 0 Then
                inProgress = False
                NotifyLegacyCustomerIfNeeded(createInfo)
                Return
            End If

            ' Get the Game
            Dim gameInfo As New Game(createInfo.GameId)

            ' Check limits
            If Server.OwnerId > 0 Then
                ' A maximum of zero or less means no limit. Example: max 100 slots, 80 already
                ' used, 24 requested gives 104 > 100, which throws. Limits are checked only for
                ' servers with an owner.
                If Server.GetMaxSlotsForGameOrVoice(gameInfo) > 0 Then
                    If Server.GetNumberOfSlotsForGameOrVoice(gameInfo) + createInfo.Slots > Server.GetMaxSlotsForGameOrVoice(gameInfo) Then
                        Throw New Exception(Resources.AutomationProcesses.Message_SlotLimitReached)
                    End If
                End If
                If Server.GetMaxServicesForGameOrVoice(gameInfo) > 0 Then
                    ' The service check uses >= because the new service would be one more. With
                    ' max 3 and 3 existing, creation is refused.
                    If Server.GetNumberOfServicesForGameOrVoice(gameInfo) >= Server.GetMaxServicesForGameOrVoice(gameInfo) Then
                        Throw New Exception(Resources.AutomationProcesses.Message_ServiceLimitReached)
                    End If
                End If
            End If

            ' Create temp directory
            Dim tempDirectory = Path.Combine(Server.UserFilesPath, Guid.NewGuid().ToString.Split("-"c)(0))
            ' The folder name is the first dash-separated segment of a new GUID, which is 8 hex
            ' characters, placed under UserFilesPath. It is registered at once so a failure
            ' anywhere after this point removes it.
            Directory.CreateDirectory(tempDirectory)
            tempDirectories.Add(tempDirectory)

            ' Get the User
            Dim owner As New User
            ' Runs before the user lookup and before any service exists, so any game account setup
            ' happens on every creation attempt.
            Server.GameHostingUtilitiesService.ConfigureGameAccount()

            ' Update Progress
            UpdateProgress(1)
            CurrentProcessId = 1

            ' Create response
            Dim response As New XmlField

            ' Get the User
            If createInfo.UserId = 0 Then
                ' When the request has no user, the user created by the previous task step is read
                ' from that step's XML response. The ID is copied into createInfo and into this
                ' step's response, so later steps and the script variable see the same user.
                Dim uid As New XmlField(Arguments.PreviousStepResponse)
                owner.UserId = CType(uid.GetValue("userId"), Integer)
                createInfo.UserId = owner.UserId
                response.SetValue("userId", owner.UserId)
            Else
                owner.UserId = createInfo.UserId
            End If
            ' The owner must exist in the database; otherwise creation stops here and is rolled
            ' back.
            If Not owner.Find() Then
                Throw New NotImplementedException(SolneZa.SDK.Resources.Objects.User.Message_NotFoundFormat(owner.UserId))
            End If

            ' Update Progress
            WriteLog(Resources.AutomationProcesses.Message_CreatingGameServerFormat(gameInfo.ShortName, owner.UserName, Server.Name), 2)
            CurrentProcessId = 2

            ' Branding
            Dim variables As New XmlField(createInfo.Variables)
            ' Missing branding and command-line variables default to empty strings, so the
            ' concatenation below and the later templates always find a value.
            If variables.GetValue("prefix") Is Nothing Then variables.SetValue("prefix", String.Empty)
            If variables.GetValue("suffix") Is Nothing Then variables.SetValue("suffix", String.Empty)
            If variables.GetValue("cmdargs") Is Nothing Then variables.SetValue("cmdargs", String.Empty)

            ' With BrandedTextAtEnd the brand is appended to the prefix, otherwise it is put in
            ' front. Example: prefix "My", brand "X", space enabled gives "My X" or "X My". Both
            ' cases change only "prefix"; "suffix" is left as it is.
            If createInfo.Branded Then
                If gameInfo.GeneralConfig.BrandedTextAtEnd Then
                    variables.SetValue("prefix", variables.GetValue("prefix", String.Empty).ToString() & IIf(gameInfo.GeneralConfig.AddSpaceToBrandedText, " ", String.Empty).ToString() & gameInfo.GeneralConfig.BrandedText)
                Else
                    variables.SetValue("prefix", gameInfo.GeneralConfig.BrandedText & IIf(gameInfo.GeneralConfig.AddSpaceToBrandedText, " ", String.Empty).ToString() & variables.GetValue("prefix", String.Empty).ToString())
                End If
            End If

            ' Update Progress
            UpdateProgress(3)
            CurrentProcessId = 3

            ' DSL manager initialization
            DynamicServiceLanguageService = New ScriptUtility(New ObjectList(Server, gameInfo, owner, CurrentTaskStep))
            ' The request object is exposed under its runtime type name (for example
            ' "GameHostingCreateInfo"), next to the step itself and the temp folder path.
            DynamicServiceLanguageService.ScriptEngineManager.AddVariable($"{createInfo.GetType().Name}", createInfo)
            DynamicServiceLanguageService.ScriptEngineManager.AddVariable("task", Me)
            DynamicServiceLanguageService.ScriptEngineManager.AddVariable("tempDirectory", tempDirectory)

            ' Update Progress
            UpdateProgress(5)
            CurrentProcessId = 5

            ' Makes sure the base folder exists. The temp folder created above under this path
            ' would already have created it, so this only runs if that path was missing then.
            If Not Directory.Exists(Server.UserFilesPath) Then
                WriteDebugLog(Resources.AutomationProcesses.DebugMessage_CreatingUserFilesDirFormat(Server.UserFilesPath))
                Directory.CreateDirectory(Server.UserFilesPath)
            End If

            ' Create a new service object
            Dim gameService As New Service

            'Is this a recurrent task running for the same billing id
            If Not String.IsNullOrEmpty(createInfo.BillingId) Then
                For Each existingService As Service In Service.GetServicesByBillingId(createInfo.BillingId)
                    If existingService.Notes = String.Format("Created by Task {0}", Arguments.TaskId) Then
                        serviceId = existingService.ServiceId
                        gameService = existingService
                        ' Notes is cleared both in the raw data row and in the property before
                        ' saving. Otherwise the billing loop in Finally, which deletes services
                        ' still carrying this note, would remove the adopted service.
                        gameService.ObjectData.Rows(0)("Notes") = String.Empty
                        existingService.Notes = String.Empty
                        gameService.UserId = owner.UserId
                        gameService.CustomFields("FromTask") = True
                        gameService.CustomFields("CreatedByTask") = Arguments.TaskId
                        gameService.Save()
                        WriteDebugLog($"Billing id checked service with id {gameService.ServiceId} found in database")
                        Exit For
                    End If
                Next
            End If

            ' Add the Object
            DynamicServiceLanguageService.AddObject(gameService)

            Debug.Print(Now.ToLongTimeString())

            ' Configure the Service
            gameService.Variables = variables
            gameService.ServerId = Server.ServerId
            gameService.GameId = gameInfo.GameId
            gameService.UserId = owner.UserId
            gameService.Slots = createInfo.Slots
            gameService.Branded = createInfo.Branded
            gameService.[Private] = createInfo.[Private]
            gameService.Startup = createInfo.StartUp
            gameService.Priority = createInfo.Priority
            gameService.Affinity = createInfo.Affinity
            gameService.NumaNode = createInfo.NumaNode

            ' Only billed requests get a billing ID; they start with Active billing status.
            If Not String.IsNullOrEmpty(createInfo.BillingId) Then
                gameService.BillingId = createInfo.BillingId
                gameService.BillingStatus = BillingStatus.Active
            End If

            ' Game switching is turned on only when at least one allowed game is listed; a null or
            ' empty list leaves the service's defaults untouched.
            If (Not (createInfo.GameSwitchingAllowedGames Is Nothing)) AndAlso createInfo.GameSwitchingAllowedGames.Length > 0 Then
                gameService.EnableGameSwitching = True
                gameService.GameSwitchingAllowedGames = createInfo.GameSwitchingAllowedGames
            End If

            ' Update Progress
            UpdateProgress(6)
            CurrentProcessId = 6
            ' The package check, IP and port allocation, the insert and the root-folder check run
            ' under one lock. Threads that lock the same object cannot pick the same ports or
            ' folder between the check and the save.
            SyncLock CreateServiceLocker
                ' A package ID of zero means no package; any other package must be Active, or
                ' creation fails.
                If createInfo.UserPackageId > 0 Then
                    Dim pack As New UserPackage(createInfo.UserPackageId)
                    If pack.Status <> PackageStatus.Active Then
                        Throw New Exception(Resources.AutomationProcesses.Message_PackageIsNotActive)
                    End If
                End If
                gameService.UserPackageId = createInfo.UserPackageId

                ' For games whose ports must be unique per server, the used IP list is loaded
                ' before allocation. AddNewIPs records the new ones after the insert.
                If gameInfo.Ports.UniquePorts = UniquePorts.Server Then
                    GetUsedIPs()
                End If

                ' Find IP and Ports
                FindIpAndPorts(gameService, gameInfo, createInfo, False, CShort(CurrentProcessId + 1), 20)

                ' Default display name, for example 24 slots of a game named "Foo" gives "24 Slots
                ' Foo". The HTML-free copy is the same text.
                gameService.Name = String.Format("{0} Slots {1}", gameService.Slots, gameInfo.Name)
                gameService.NameNoHtml = gameService.Name

                ' Cleared here and filled further down only when a Linux user home folder is found
                ' for the service.
                gameService.CustomFields("OwnerUsername") = String.Empty

                ' Build paths
                gameService.RootDirectory = Path.Combine(Server.UserFilesPath, CStr(DynamicServiceLanguageService.ProcessDynamicValues(gameInfo.CustomVariables, gameService.Variables, Server.FolderTemplate, True)))
                gameService.WorkingDirectory = Path.Combine(gameService.RootDirectory, gameInfo.Paths.RelativeWorkingDir)
                gameService.Executable = Path.Combine(gameService.RootDirectory, gameInfo.Paths.RelativeExecutable)

                ' Set the default update and become installed
                Dim gu = GameUpdate.GetDefaultUpdate(gameInfo)
                ' A game without a default update records an empty installed-update ID, not
                ' Nothing.
                If gu IsNot Nothing Then
                    gameService.InstalledUpdate = gu.UniqueUpdateId
                Else
                    gameService.InstalledUpdate = String.Empty
                End If

                ' Set the default mods
                Dim defaultMods As List(Of String) = New List(Of String)()
                ' Only mods flagged DefaultInstall are pre-installed. If no mod is flagged,
                ' InstalledMods is left as the object's default.
                For Each gm As GameMod In gameInfo.Mods
                    If gm.DefaultInstall Then
                        defaultMods.Add(gm.UniqueModId)
                    End If
                Next
                If defaultMods.Count > 0 Then
                    gameService.InstalledMods = defaultMods.ToArray()
                End If

                ' Only a new row is inserted; an adopted billing service skips this block and
                ' keeps its existing ID.
                If gameService.RowStatus = RowStatus.[New] Then
                    ' Insert
                    For i As Integer = 1 To 5
                        Try
                            gameService.GenerateKey()

                            gameService.CustomFields("FromTask") = True
                            gameService.CustomFields("CreatedByTask") = Arguments.TaskId
                            gameService.Save()
                            WriteDebugLog("Save emulate trigger finished successfully." & vbCrLf & $"New Service: ServiceId = {gameService.ServiceId}")
                            ' Reloads the saved row so ServiceId and any values set by the
                            ' database are current. From here on a failure deletes this service.
                            gameService.Find()
                            serviceId = gameService.ServiceId
                            Exit For
                        Catch
                            If i = 5 Then
                                Throw
                            End If

                            Thread.Sleep(1000)
                            gameService.ServiceId = -1
                        End Try
                    Next
                End If

                ' Stores the service owner on the running task as ParentUserId.
                Dim taskObj As New TaskScheduler.SDK.Objects.Task(Arguments.TaskId)
                taskObj.CustomFields("ParentUserId") = gameService.UserId
                taskObj.Save()

                If gameInfo.Ports.UniquePorts = UniquePorts.Server Then
                    AddNewIPs()
                End If

                Dim newBaseFolder = Server.UserFilesPath
                Dim enableContainer = False

                ' Container mode is on when the local config file at this fixed path sets
                ' enableContainer. DisableVirtualServerUser on the server turns it on as well.
                If File.Exists("c:\tcmgrconfig.dat") Then
                    Dim cfg = New XmlField
                    cfg.LoadFromFile("c:\tcmgrconfig.dat")

                    If CType(cfg.GetValue("enableContainer", False), Boolean) Then
                        enableContainer = True
                    End If
                End If

                If Server.DisableVirtualServerUser Then
                    enableContainer = True
                End If

                ' On a Linux host running as root, the service's files go under the home folder of
                ' the account it will run as. That account is chosen below.
                If Server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux Then
                    If SolneZa.SDK.Misc.Linux.IsRoot() Then
                        Dim myuser As String = Nothing
                        ' A virtual server without container mode uses one account per server, for
                        ' example ServerId 7 gives "user_vsid7". Otherwise the game's RunAs
                        ' setting decides.
                        If Server.IsVirtual And Not enableContainer Then
                            myuser = String.Format("user_vsid{0}", Server.ServerId)
                        Else
                            Select Case gameInfo.Identity.RunAs
                                Case RunAs.LocalSystem
                                    myuser = Utility.GetDatabaseValue("Game.Servers.LinuxUsername")
                                Case RunAs.GameUser
                                    myuser = gameInfo.Identity.UserName
                                Case RunAs.UserPerService
                                    ' With base name "gs", per-service gives "gs42" for service 42
                                    ' and per-user gives "gsubob" for owner "Bob". This runs after
                                    ' the insert, so the service ID is the saved one.
                                    myuser = String.Format("{0}{1}", Utility.GetDatabaseValue("Game.Servers.LinuxUsername"), gameService.ServiceId)
                                Case RunAs.UserPerUser
                                    myuser = String.Format("{0}u{1}", Utility.GetDatabaseValue("Game.Servers.LinuxUsername"), owner.UserName.ToLower())
                            End Select
                        End If

                        ' When no account name results, for example from another RunAs value or an
                        ' empty setting, the base folder stays UserFilesPath and OwnerUsername
                        ' stays empty.
                        If Not String.IsNullOrEmpty(myuser) Then
                            newBaseFolder = SolneZa.SDK.Misc.Linux.GetUserHome(myuser)
                            gameService.CustomFields("OwnerUsername") = newBaseFolder
                        End If
                    End If
                End If

                ' Build paths
                gameService.RootDirectory = Path.Combine(newBaseFolder, CStr(DynamicServiceLanguageService.ProcessDynamicValues(gameInfo.CustomVariables, gameService.Variables, Server.FolderTemplate, True)))
                gameService.WorkingDirectory = Path.Combine(gameService.RootDirectory, gameInfo.Paths.RelativeWorkingDir)
                gameService.Executable = Path.Combine(gameService.RootDirectory, gameInfo.Paths.RelativeExecutable)

                ' An existing but empty root folder is accepted. One holding any file or subfolder
                ' stops creation, so an existing server's files are never reused.
                If Directory.Exists(gameService.RootDirectory) Then
                    Dim di As New DirectoryInfo(gameService.RootDirectory)
                    If di.GetFiles().Count > 0 Or di.GetDirectories().Count > 0 Then
                        Throw New Exception(Resources.AutomationProcesses.Message_RootDirectoryExistsFormat(gameService.RootDirectory))
                    End If
                End If

                ' Resources limits
                gameService.CpuLimit = createInfo.CpuLimit
                gameService.MemoryLimitMB = createInfo.MemoryLimitMB
                gameService.VirtualMemoryLimitMB = createInfo.VirtualMemoryLimitMB

                ' Saves the final paths and resource limits, then reloads the row before the lock
                ' is released.
                WriteLog(Resources.AutomationProcesses.Message_BuildingCommanLine & $"New Service: ServiceId = {gameService.ServiceId}")
                gameService.Save()

                gameService.Find()
            End SyncLock

            ' Execute create service event script
            WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.BeforeCreate) & $"New Service: ServiceId = {gameService.ServiceId}")
            ' BeforeCreate scripts run after the row exists and before any files are installed.
            GameScript.ExecuteEventScripts(DynamicServiceLanguageService.ScriptEngineManager, ServiceEvent.BeforeCreate, gameInfo.Scripts)

            ' Update Progress
            UpdateProgress(7)
            CurrentProcessId = 7

            Dim msgsToSend As List(Of SolneZa.SDK.Mail.MailMessage)

            ' Key handling is skipped entirely for games without keys. Otherwise a key must be
            ' found, or creation fails.
            Dim gameKeys As ObjectList = gameInfo.Keys
            If gameKeys.Count > 0 Then
                ' With ReuseKeysOnIp, a key already used on this server, IP and game is copied
                ' into a new row for this service. Its KeyId is the negated service ID (service 42
                ' gives -42) and it is marked non-reusable.
                If gameInfo.GeneralConfig.ReuseKeysOnIp Then
                    ' Find a game key to reuse
                    Dim dt As DataTable = DatabaseManager.CreateDatabaseManager().Execute(
                        $"SELECT TOP(1) serviceId, keyId 
                                FROM Game_Servers_Services_Keys
                                WHERE serverId={gameService.ServerId}
                                AND ipAddress='{If(gameService.IpAddress, String.Empty).Replace("'", "''")}'
                                AND gameId={gameService.GameId}")

                    If dt.Rows.Count > 0 Then
                        assignedKey = New GameKey(CInt(dt.Rows(0)(0)), CInt(dt.Rows(0)(1)))
                        assignedKey.ServiceId = gameService.ServiceId
                        assignedKey.KeyId = -1 * gameService.ServiceId
                        assignedKey.Reusable = False
                        assignedKey.RowStatus = RowStatus.[New]
                        assignedKey.Save()
                    End If
                End If

                ' Free keys (ServiceId 0) are then tried from most to least specific: same server
                ' and IP, then same server, then keys bound to no server (ServerId 0). The first
                ' match is claimed and saved.
                If assignedKey Is Nothing Then
                    For Each key As GameKey In gameKeys
                        If key.ServiceId = 0 And key.ServerId = Server.ServerId And key.IpAddress = gameService.IpAddress Then
                            key.ServiceId = gameService.ServiceId
                            key.Save()
                            assignedKey = key
                            Exit For
                        End If
                    Next
                End If

                If assignedKey Is Nothing Then
                    For Each key As GameKey In gameKeys
                        If key.ServiceId = 0 And key.ServerId = Server.ServerId Then
                            key.ServiceId = gameService.ServiceId
                            key.Save()
                            assignedKey = key
                            Exit For
                        End If
                    Next
                End If

                If assignedKey Is Nothing Then
                    For Each key As GameKey In gameKeys
                        If key.ServiceId = 0 And key.ServerId = 0 Then
                            key.ServiceId = gameService.ServiceId
                            key.Save()
                            assignedKey = key
                            Exit For
                        End If
                    Next
                End If

                ' GameKey is saved in the app data column, where the install process reads it to
                ' use this key.
                If assignedKey Is Nothing Then
                    Throw New Exception(Resources.AutomationProcesses.Message_KeyNotAvailable)
                Else
                    ' This will tell the install process to reuse a game key
                    gameService.GameKey = assignedKey.Key
                    gameService.SaveAppDataColumn()
                End If
            End If

            ' Perform the installation
            If gameInfo.Identity.RunAs = RunAs.Docker Then
                CType(Activator.CreateInstance(Type.GetType("SolneZa.GameHosting.Automation.DockerAutomationTasks", True)), IDockerAutomation).Create(gameService, createInfo, Me)
            Else
                DownloadGameFiles(gameInfo, gameService, tempDirectory, tempDirectories, tempFiles, ChildProcesses, 86)
            End If

            ' From here on the scripts' tempDirectory variable points at the service root, so
            ' config files and later scripts work on the installed files.
            DynamicServiceLanguageService.ScriptEngineManager.AddVariable("tempDirectory", gameService.RootDirectory)

            ' Create configs files
            WriteConfigFiles(gameInfo.ConfigFiles, gameInfo.CustomVariables, gameService, 87)

            ' Schedule service to deleted if requested
            If createInfo.ScheduleDelete Then
                Dim createTask As Boolean = True

                ' When the previous step ran the same command and returned a deletion taskId, that
                ' task is reused if it has not run yet. The new service ID is appended to its
                ' deletion step, which has ProcessId 2 in this module.
                If Not IsNothing(Arguments.PreviousCommand) Then
                    ' Check if the task already exist
                    If Not IsNothing(Arguments.PreviousStepResponse) Then
                        If Arguments.PreviousCommand.Equals(Arguments.Command) Then
                            Dim prevData = New XmlField(Arguments.PreviousStepResponse)
                            ' Get the taskId
                            Dim taskid As Integer = CType(prevData.GetValue("taskId", 0), Integer)
                            ' Load the task
                            If taskid > 0 Then
                                Dim deleteTask As New TaskScheduler.SDK.Objects.Task(taskid)
                                If deleteTask.Status = TaskScheduler.ModuleApi.TaskStatus.Scheduled Or deleteTask.Status = TaskScheduler.ModuleApi.TaskStatus.NotExecuted Then
                                    Dim steps As ObjectList = TaskScheduler.SDK.Objects.TaskStep.GetTaskSteps(taskid)
                                    For Each dts As TaskScheduler.SDK.Objects.TaskStep In steps
                                        If dts.ModuleId = Arguments.ModuleId And dts.ProcessId.Equals(2) Then
                                            Dim sdi As GameHostingDeletionInfo = CType(ObjectXml.XmlToObject(dts.Arguments, GetType(GameHostingDeletionInfo)), GameHostingDeletionInfo)
                                            ' Grows the ID array by one: Nothing becomes length 1,
                                            ' and length 2 becomes length 3 with the old IDs kept.
                                            ' The new ID goes in the last slot.
                                            If sdi.ServiceIds Is Nothing Then ReDim sdi.ServiceIds(0) Else ReDim Preserve sdi.ServiceIds(sdi.ServiceIds.Length)
                                            sdi.ServiceIds(sdi.ServiceIds.Length - 1) = gameService.ServiceId
                                            dts.Arguments = ObjectXml.ObjectToXml(sdi)
                                            ' If saving the updated step fails, the loop ends with
                                            ' createTask still True, so a separate deletion task
                                            ' is created below.
                                            If dts.Save() Then
                                                gameService.CustomFields("CreatedByTaskId") = taskid
                                                gameService.CustomFields("CreatedByTaskStepId") = dts.StepId
                                                gameService.Save()
                                                WriteLog(Resources.AutomationProcesses.Message_UpdatedDeleteTaskFormat(deleteTask.TaskId) & $"New Service: ServiceId = {gameService.ServiceId}")
                                                response.SetValue("taskId", deleteTask.TaskId)
                                                createTask = False
                                                Exit For
                                            Else
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If
                            End If
                        End If
                    End If
                End If

                ' Otherwise a new one-step task is scheduled for DeleteTimeUtc, attached to the
                ' owner as its source. If DeleteOwner is set, it also removes the owner.
                If createTask Then
                    WriteDebugLog(Resources.AutomationProcesses.DebugMessage_CreatingDeletionTask & $"New Service: ServiceId = {gameService.ServiceId}")
                    Dim da As New GameHostingDeletionInfo()
                    ReDim da.ServiceIds(0)
                    da.ServiceIds(0) = gameService.ServiceId
                    da.DeleteOwner = createInfo.DeleteOwner
                    If da.DeleteOwner Then da.UserId = gameService.UserId
                    Dim deleteTask As TaskScheduler.ModuleApi.TaskInfo = New TaskScheduler.ModuleApi.TaskInfo()
                    deleteTask.Source = GetType(User).ToString()
                    deleteTask.SourceId = gameService.UserId
                    If createInfo.DeleteOwner Then
                        deleteTask.DisplayName = Resources.AutomationProcesses.Message_GameAndUserDeleteTaskFormat(gameService.ConnectionInfo, owner.UserName)
                    Else
                        deleteTask.DisplayName = Resources.AutomationProcesses.Message_GameDeleteTaskFormat(gameService.ConnectionInfo, owner.UserName)
                    End If
                    deleteTask.CreatedBy = createInfo.CreatedBy
                    deleteTask.RunOnceAt = createInfo.DeleteTimeUtc
                    deleteTask.AddStep(New TaskScheduler.ModuleApi.StepInfo() With {.ModuleId = Arguments.ModuleId, .ProcessId = 2, .ServerId = Server.ServerId, .Arguments = ObjectXml.ObjectToXml(da)})
                    Dim context As New TaskScheduler.SDK.Objects.ModuleCommands()
                    deleteTask = deleteTask.CreateTask(Server)
                    gameService.CustomFields("CreatedByTaskId") = deleteTask.TaskId
                    ' A new task has exactly one step, so the step ID recorded on the service is
                    ' 1.
                    gameService.CustomFields("CreatedByTaskStepId") = 1
                    gameService.Save()
                    response.SetValue("taskId", deleteTask.TaskId)
                    If createInfo.DeleteOwner Then
                        WriteLog(Resources.AutomationProcesses.Message_CreatedDeleteTaskDeleteUserFormat(deleteTask.TaskId, owner.UserName) & $"New Service: ServiceId = {gameService.ServiceId}", 90)
                    Else
                        WriteLog(Resources.AutomationProcesses.Message_CreatedDeleteTaskFormat(deleteTask.TaskId) & $"New Service: ServiceId = {gameService.ServiceId}", 90)
                    End If
                End If
            End If

            ' Update Progress
            UpdateProgress(90)
            CurrentProcessId = 90

            ' Set up the account the service runs as
            ConfigureGameServerAccount(gameInfo.Identity, gameService, True)

            ' Failures in the update step below are only logged; they do not stop creation.
            Try
                ' Execute PunkBuster Update
                If (gameInfo.Punkbuster.EnablePunkbusterUpdate AndAlso gameInfo.Punkbuster.ExecuteAfterCreate) Then
                    ExecutePunkBusterUpdate(gameInfo, gameService)
                End If
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try

            ' Steam update failures, including a missing Steam account, are caught and logged.
            ' Creation continues, and the executable check further down is what fails if files are
            ' missing.
            Try
                ' Execute Steam updates
                If gameInfo.Steam.ExecuteAfterCreate Then
                    If gameInfo.Steam.EnableSteamCmd Then
                        Dim steamUsername As String = Utility.GetDatabaseValue("Game.Servers.SteamUsername")
                        Dim steamPassword As String = Utility.GetDatabaseValue("Game.Servers.SteamPassword")

                        ' The stored password is decrypted only when one is set; an empty password
                        ' is passed on as it is.
                        If Not (String.IsNullOrEmpty(steamPassword)) Then
                            steamPassword = Encryption.DecryptString128Bit(steamPassword)
                        End If

                        If String.IsNullOrEmpty(steamUsername) Then
                            Throw New Exception(Resources.AutomationProcesses.Message_SteamAccountRequired)
                        End If

                        WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.BeforeUpdateInstall) & $"New Service: ServiceId = {gameService.ServiceId}")
                        GameScript.ExecuteEventScripts(DynamicServiceLanguageService.ScriptEngineManager, ServiceEvent.BeforeUpdateInstall, gameInfo.Scripts)

                        ' At least one attempt is always made: a retry count of zero or less
                        ' becomes 1. Retries stop as soon as the service executable exists.
                        For retry As Integer = 1 To If(gameInfo.Steam.SteamDownloadRetries <= 0, 1, gameInfo.Steam.SteamDownloadRetries)
                            ' With RunAsServiceUser the service is configured first and passed in,
                            ' so the download runs as the service account; otherwise Nothing is
                            ' passed.
                            If gameInfo.Steam.RunAsServiceUser Then
                                gameService.Configure()
                                DownloadSteamGameCmd(gameInfo, tempDirectories, ChildProcesses, 94, True, steamUsername, steamPassword, String.Empty, gameService.RootDirectory, gameService, True)
                            Else
                                DownloadSteamGameCmd(gameInfo, tempDirectories, ChildProcesses, 94, True, steamUsername, steamPassword, String.Empty, gameService.RootDirectory, Nothing, True)
                            End If
                            If File.Exists(gameService.Executable) Then Exit For
                        Next

                        ' Games whose dynamic Steam game type contains {GameVersion} store the
                        ' schema version on the service. Otherwise, if the game has a Steam store
                        ' ID and AutoUpdateGameVersion is set, the version is read from the Steam
                        ' API for that app.
                        If (gameInfo.Steam.GetDynamicSteamGameType(gameInfo, gameService).IndexOf("{GameVersion}") <> -1) Then
                            Dim schema = SteamApi.GetSchemaForGame(gameInfo, gameService)

                            gameService.AppData("ServiceGameVersion") = schema.GameVersion
                            gameService.AppData("ServiceGameVersionPrevious") = gameService.AppData("ServiceGameVersion")
                            gameService.AppData("DeleteServiceOnNextInstalled") = False
                            gameService.SaveAppDataColumn()
                        ElseIf (gameInfo.Steam.SteamStoreGameId > 0 AndAlso Not String.IsNullOrEmpty(Utility.GetDatabaseValue("AutoUpdateGameVersion"))) Then
                            WriteDebugLog("Game is using Steam App ID, the version will be grabbed from Steam APIs" & vbCrLf & $"New Service: ServiceId = {gameService.ServiceId}")
                            Dim schema = SteamApi.GetSchemaForGame(gameInfo.Steam.SteamStoreGameId)

                            gameService.AppData("GameVersion") = schema.GameVersion
                            gameService.SaveAppDataColumn()

                            If Not String.IsNullOrEmpty(schema.GameVersion) Then
                                ' The game-level version is written, with a check time, only when
                                ' it is new or changed. An empty version from the API changes
                                ' nothing at game level.
                                If Not (gameInfo.AppData.HasValue("GameVersion") AndAlso CStr(gameInfo.AppData("GameVersion")) = schema.GameVersion) Then
                                    gameInfo.AppData("GameVersion") = schema.GameVersion
                                    gameInfo.AppData("GameVersionLastChecked") = Now.ToUniversalTime
                                    gameInfo.SaveAppDataColumn()
                                End If
                            End If

                            If String.IsNullOrEmpty(schema.GameVersion) Then
                                WriteDebugLog("Steam API did not return a version number" & vbCrLf & $"New Service: ServiceId = {gameService.ServiceId}")
                            Else
                                WriteDebugLog($"Attempting to update game files to version {schema.GameVersion}" & $"New Service: ServiceId = {gameService.ServiceId}")
                            End If
                        End If

                        WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.AfterUpdateInstall) & $"New Service: ServiceId = {gameService.ServiceId}")
                        GameScript.ExecuteEventScripts(DynamicServiceLanguageService.ScriptEngineManager, ServiceEvent.AfterUpdateInstall, gameInfo.Scripts)
                    ElseIf gameInfo.Steam.EnableSteamUpdateTool Then
                        WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.BeforeUpdateInstall) & $"New Service: ServiceId = {gameService.ServiceId}")
                        GameScript.ExecuteEventScripts(DynamicServiceLanguageService.ScriptEngineManager, ServiceEvent.BeforeUpdateInstall, gameInfo.Scripts)
                        RunSteamUpdateTool(gameInfo, tempDirectories, ChildProcesses, 94, True, gameService.RootDirectory)
                        WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.AfterUpdateInstall) & $"New Service: ServiceId = {gameService.ServiceId}")
                        GameScript.ExecuteEventScripts(DynamicServiceLanguageService.ScriptEngineManager, ServiceEvent.AfterUpdateInstall, gameInfo.Scripts)
                    End If
                End If
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try

            ' When a FastDownload sync starts at creation, legacyNagSent is set, so a later
            ' failure resets FastDownload before the service is deleted.
            If gameInfo.FastDownload.EnableFastDownload And gameInfo.FastDownload.SyncWhenServiceCreated Then
                legacyNagSent = True

                ' Start FastDownload
                WriteLog(Resources.AutomationProcesses.Message_ExecutingFastDownloadSync & $"New Service: ServiceId = {gameService.ServiceId}")
                Dim fastDownloadSync As New FastDownload(gameService)
                fastDownloadSync.NotifyEachFile = False
                fastDownloadSync.StartSync()
            End If

            ' Execute after install event script
            WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.AfterCreate) & $"New Service: ServiceId = {gameService.ServiceId}")
            GameScript.ExecuteEventScripts(DynamicServiceLanguageService.ScriptEngineManager, ServiceEvent.AfterCreate, gameInfo.Scripts)

            UpdateProgress(95)
            CurrentProcessId = 95

            ' Configure Game File
            WriteLog(Resources.AutomationProcesses.Message_ConfiguringService & $"New Service: ServiceId = {gameService.ServiceId}")
            ' A missing executable is fatal, unless the game is Docker-based or SkipExeError is
            ' set.
            If gameInfo.Identity.RunAs <> RunAs.Docker AndAlso Not gameInfo.Paths.SkipExeError AndAlso Not File.Exists(gameService.Executable) Then
                Throw New FileNotFoundException(Resources.AutomationProcesses.Message_FileNotFoundFormat(gameService.Executable), gameService.Executable)
            End If

            ' Make sure executable is enabled (only for Linux based hosts)
            If SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Linux AndAlso File.Exists(gameService.Executable) AndAlso Not SolneZa.SDK.Misc.Linux.IsExecutable(gameService.Executable) Then
                SolneZa.SDK.Misc.Linux.MakeExecutable(gameService.Executable)
            End If

            gameService.Configure()

            ' Configure the service
            ConfigureService(gameService)

            ' Create service appdata
            msgsToSend = GetEmailMessages(gameInfo, gameService, owner, IIf(gameInfo.IsVoiceServer, 2, 1))

            ' Clears the task marker now that creation is complete.
            gameService.CustomFields("FromTask") = False
            gameService.Save()
            WriteDebugLog("Save emulate trigger finished successfully." & vbCrLf & $"New Service: ServiceId = {gameService.ServiceId}")

            ' Set response message
            response.SetObject("MailMessage", msgsToSend)

            WriteLog(Resources.AutomationProcesses.Message_ServiceConfigured & $"New Service: ServiceId = {gameService.ServiceId}", 98)
            CurrentProcessId = 98

            ' A failed start is ignored; the service still counts as created.
            Try
                ' Start Service After Created
                If createInfo.StartAfterCreated Then
                    gameService.Start(String.Empty)
                End If
            Catch
            End Try

            ' Setup response
            UpdateProgress(100)
            CurrentProcessId = 100
            ' serviceId, the replacement values and, when set, userId, taskId and MailMessage form
            ' the step's XML response for later steps.
            response.SetValue("serviceId", gameService.ServiceId)
            response.SetValue("replacement1", $"ServiceId = {gameService.ServiceId}")
            response.SetValue("replacement2", $"ServiceId = {gameService.ServiceId}")

            ' Set the Response
            SetResponse(response.ToString())

            ' From this point a failure no longer triggers cleanup, so the final reload and log
            ' cannot roll back a finished service.
            inProgress = False

            gameService.Find()
            WriteLog(Resources.AutomationProcesses.Message_GameServiceCreated & $"New Service: ServiceId = {gameService.ServiceId} ({gameService.RootDirectory})")
        Finally
            ' Runs on success and on failure: any service for this billing ID still noted "Created
            ' by Task <TaskId>" is deleted. A service adopted above had its note cleared and is
            ' kept.
            If Not String.IsNullOrEmpty(createInfo.BillingId) Then
                For Each billedService As Service In Service.GetServicesByBillingId(createInfo.BillingId)
                    If billedService.Notes = String.Format("Created by Task {0}", Arguments.TaskId) Then
                        billedService.Delete()
                    End If
                Next
            End If

            If inProgress Then
                WriteDebugLog(Resources.AutomationProcesses.DebugMessage_ErrorOccurredFormat("Error occurred, performing cleanup code."))

                ' Frees the claimed key so another service can use it. A copied reuse row keeps
                ' its row and only loses its service ID.
                If assignedKey IsNot Nothing Then
                    ' Reset key
                    assignedKey.ServiceId = 0
                    assignedKey.Save()
                End If

                ' Make sure the process is terminated
                If Not (AutomationProcess Is Nothing) Then
                    If AutomationProcess.IsBusy Then
                        AutomationProcess.Abort()
                        AutomationProcess = Nothing
                    End If
                End If

                ' Delete service if it exist
                If serviceId > 0 Then
                    Dim createdService As New Service
                    createdService.ServiceId = serviceId
                    If createdService.Find() Then
                        If legacyNagSent Then
                            Try
                                ResetFastDownload(createdService, New Game(createdService.GameId))
                            Catch
                            End Try
                        End If

                        ' Delete the service
                        WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingServiceFromDatabaseFormat(createdService.ServiceId))
                        Try
                            createdService.Uninstall(True, True, False)
                        Catch ex As Exception
                            LogManager.WriteError(ex)
                        End Try
                        createdService.Delete()
                    End If
                End If

                ' Make sure the process is terminated
                For Each p In ChildProcesses
                    Try
                        If Not p.HasExited Then
                            p.Kill()
                            p.WaitForExit()
                            p.Dispose()
                        End If
                    Catch
                    End Try
                Next

                ' The one-second pause comes after killing child processes and before their temp
                ' files and folders are removed.
                If tempFiles.Count > 0 Or tempDirectories.Count > 0 Then
                    ' Wait a little
                    Thread.Sleep(1000)
                End If

                ' Delete any configs created manually for the user
                For Each item In tempFiles
                    Dim fi As New FileInfo(item)
                    If Not fi.Exists() Then Continue For
                    WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingFileFormat(fi.FullName))
                    fi.IsReadOnly = False
                    fi.Delete()
                Next

                ' Delete temp directory
                For Each item In tempDirectories
                    Dim di As New DirectoryInfo(item)
                    If Not di.Exists Then Continue For
                    WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingDirectoryFormat(di.FullName))
                    Server.FileSystemService.DeleteDirectory(di.FullName)
                Next

                ' Restores the last service creation time, so a failed attempt does not count as a
                ' creation.
                Server.LastServiceCreationUtc = lastServiceCreation
                Server.SaveAppDataColumn()
            End If
        End Try
    End Sub

#End Region

End Class
