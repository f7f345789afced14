' Reinstalls an existing game service in place, and can also move it to a different game. The
' service is loaded twice: one copy is edited and the other is left as loaded. Submitted variables
' are merged with preserved ones, and paths are recomputed; when the new game's port layout
' differs, ports are reallocated under a lock. The method then stops the service, runs
' before-event scripts, uninstalls old files and installs new ones, either through Docker
' automation or a regular download. It then writes config files, runs optional PunkBuster and
' Steam installs, runs after-event scripts, reconfigures the service and restarts it if it had
' been running. Progress moves through fixed percentages, and the Finally block undoes created
' files, directories, processes and the reinstalling flag unless the last success line was
' reached.
Imports System.IO
Imports SolneZa.GameHosting.SDK
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.GameHosting.SDK.Steam
Imports SolneZa.GameHosting.SDK.Automation
Imports SolneZa.Interfaces.Database
Imports SolneZa.Interfaces.Server
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Mail
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Scripting
Imports SolneZa.SDK.Security
Imports SolneZa.TaskScheduler.ModuleApi

Partial Public Class AutomationProcesses
    Inherits StepBase

#Region " Methods for reinstalling game service "

    ''' <summary>
    ''' Reinstalls a game service.
    ''' </summary>
    Private Sub ReinstallGameService()
        ' Directory paths created while installing. The list is handed to the download helpers,
        ' and the rollback in Finally walks it and deletes each path that still exists.
        Dim serviceDirectories As New List(Of String)
        ' Despite its name, this flag means rollback is still pending. It stays True until the
        ' very last success step, so any exception thrown earlier leaves it True. The Finally
        ' block then undoes the work before the exception propagates, since there is no Catch.
        Dim serviceRestoreSuccess As Boolean = True

        ' Variables
        Dim createdFiles As New List(Of String)
        ' Assigned a random folder name under the server's user files path once the arguments are
        ' loaded. Scripts see it as tempDir until the script variable is later overwritten with
        ' the service root directory.
        Dim tempDir As String
        ' A second instance of the same service record that this method never edits. It is only
        ' handed to the Docker automation together with the edited service, so both the old and
        ' the new state reach it.
        Dim updateService As SolneZa.GameHosting.SDK.Objects.Service = Nothing
        Dim service As SolneZa.GameHosting.SDK.Objects.Service = Nothing
        Dim game As Game = Nothing
        ' Set just before a fast download sync starts, so the rollback knows whether fast download
        ' needs resetting.
        Dim fastDownloadStarted As Boolean = False

        ' There is no Catch clause, so errors reach the caller after the Finally rollback has run.
        Try
            Dim returnFields As New XmlField
            ' Used below as a custom-field key rather than as a format string. The field is
            ' blanked once config files have been written.
            Const debugMessage As String = "DebugMessage_ErrorOccurredFormat"

            ' Load the arguments to a structure.
            Dim arguments As GameHostingReinstallInfo
            ' Stays 0 unless switching games. In that case it holds the service's current game id,
            ' read before the id is changed. Scripts see it as gameServerId, while
            ' switchGameServerId carries the target game id.
            Dim switchGameServerId As Integer = 0
            Dim user As User

            ' Database
            Dim database As IDatabaseProvider = DatabaseManager.CreateDatabaseManager

            ' Deserialize arguments
            arguments = ObjectXml.XmlToObject(Me.Arguments.Arguments, GetType(GameHostingReinstallInfo))

            ' Load the services.
            service = New SolneZa.GameHosting.SDK.Objects.Service(arguments.ServiceId)
            ' Loaded separately from service so it keeps the pre-reinstall game id, paths and
            ' variables after service is edited below.
            updateService = New SolneZa.GameHosting.SDK.Objects.Service(arguments.ServiceId)

            ' Add event to added files.
            Me.AddAddedFileEvent(service)

            ' Check if we are switching games.
            If (arguments.SwitchGameTo > 0) Then
                ' Get the game associated with the service.
                switchGameServerId = service.GameId
                ' When switching, the target game drives scripts, paths, ports and files;
                ' otherwise the service's current game is reinstalled.
                game = New Game(arguments.SwitchGameTo)
            Else
                game = New Game(service.GameId)
            End If

            ' Load the user.
            user = New User(service.UserId)

            ' Temp directory
            tempDir = Path.Combine(Server.UserFilesPath, Guid.NewGuid().ToString().Split("-"c)(0))

            ' Get the server's status before doing an update.
            Dim status As ServiceStatusInfo = service.Status

            ' Initialize script utility.
            Me.ProcessEngine = New ScriptUtility(New ObjectList(Me.Server, game, user, Me.Operator))
            ' All script variables are registered before any event script runs. The arguments
            ' object is registered under its own type name, which here is
            ' GameHostingReinstallInfo.
            Me.ProcessEngine.ScriptEngineManager.AddVariable($"{arguments.GetType().Name}", arguments)
            Me.ProcessEngine.ScriptEngineManager.AddVariable("step", Me)
            Me.ProcessEngine.ScriptEngineManager.AddVariable("tempDir", tempDir)
            Me.ProcessEngine.ScriptEngineManager.AddVariable("gameServerId", switchGameServerId)
            Me.ProcessEngine.ScriptEngineManager.AddVariable("switchGameServerId", arguments.SwitchGameTo)
            Me.ProcessEngine.AddObject(service)

            ' Get the fields to create.
            Dim fields As New XmlField(arguments.Variables)

            ' Branded text
            If (fields.GetValue("BrandedText") Is Nothing) Then
                ' Missing BrandedText, AddSpaceToServiceName and ServiceName entries are stored as
                ' empty strings. Later lookups, and the final copy of all fields into
                ' service.Variables, then find a value instead of nothing.
                fields.SetValue("BrandedText", String.Empty)
            End If

            ' Add a space to the service name.
            If (fields.GetValue("AddSpaceToServiceName") Is Nothing) Then
                fields.SetValue("AddSpaceToServiceName", String.Empty)
            End If

            ' Service name
            If (fields.GetValue("ServiceName") Is Nothing) Then
                fields.SetValue("ServiceName", String.Empty)
            End If

            ' Are we adding the branded text to the end or start of the name?
            If (service.Branded) Then
                ' For branded services, the game config's branded text is combined with the
                ' submitted BrandedText field. Example: field "X", config text "Hosted",
                ' AddSpaceToBrandedText true. With the text at the end this gives "X Hosted"; at
                ' the start it gives "Hosted X". With the space flag false, the two parts are
                ' joined directly.
                If (game.GeneralConfig.BrandedTextAtEnd) Then
                    fields.SetValue("BrandedText", fields.GetValue("BrandedText", String.Empty).ToString() & _
                        IIf(game.GeneralConfig.AddSpaceToBrandedText, " ", String.Empty).ToString() & _
                        game.GeneralConfig.BrandedText)
                Else
                    fields.SetValue("BrandedText", game.GeneralConfig.BrandedText & _
                        IIf(game.GeneralConfig.AddSpaceToBrandedText, " ", String.Empty).ToString() & _
                        fields.GetValue("BrandedText", String.Empty).ToString())
                End If
            End If

            ' Load the variable names.
            Dim variableNames As New List(Of String)

            ' Add all the custom variables.
            For Each script As GameScript In game.AllScripts
                ' Only scripts that prompt for variables and are bound to the before- or
                ' after-reinstall event contribute names. Each such script is parsed against the
                ' game id to find its variables.
                If (script.PromptVariables And (script.ServiceEvent = ServiceEvent.AfterReinstall Or script.ServiceEvent = ServiceEvent.BeforeReinstall)) Then
                    Dim parser As New ScriptParser(script.ScriptContents, game.GameId)

                    ' Add default variables.
                    For Each defaultVariable As DefaultVariable In parser.DefaultVariables
                        ' A default variable is kept only if its config marks it as a script
                        ' parameter and its name is not already listed, so names stay unique
                        ' across all scripts.
                        If (Not SolneZa.GameHosting.SDK.Objects.Extensions.DefaultVariable.GetVariableConfig(defaultVariable, game.GameId).ScriptParameter OrElse variableNames.Contains(defaultVariable.Name)) Then Continue For

                        ' Add this field
                        variableNames.Add(defaultVariable.Name)
                    Next

                    ' Add custom variables
                    For Each customVariable As CustomVariable In parser.CustomVariables
                        ' Custom variables follow the same rule, but their config lookup takes no
                        ' game id.
                        If (Not SolneZa.GameHosting.SDK.Objects.Extensions.CustomVariable.GetVariableConfig(customVariable).ScriptParameter OrElse variableNames.Contains(customVariable.Name)) Then Continue For

                        ' Add this field
                        variableNames.Add(customVariable.Name)
                    Next
                End If
            Next

            ' Add each variable
            For Each fieldName In fields.Keys
                ' Only submitted fields matching a collected script parameter are written into
                ' service.Variables at this point. This lets the folder template used for the root
                ' directory below resolve them. Every other field arrives later, when
                ' service.Variables is replaced by the whole field set.
                If (Not variableNames.Contains(fieldName)) Then Continue For

                ' Add this field
                service.Variables(fieldName) = fields.Item(fieldName)
            Next

            ' Are we switching games?
            If (arguments.SwitchGameTo > 0) Then
                ' Get the current game.
                Dim previousGame As New Game(service.GameId)

                ' Determine whether we should simply update or really switch games.
                If (previousGame.Ports.GamePort = game.Ports.GamePort And _
                previousGame.Ports.QueryPort = game.Ports.QueryPort And _
                previousGame.Ports.RConPort = game.Ports.RConPort And _
                previousGame.Ports.CustomPort1 = game.Ports.CustomPort1 And _
                previousGame.Ports.CustomPort2 = game.Ports.CustomPort2 And _
                previousGame.Ports.CustomPort3 = game.Ports.CustomPort3 And _
                previousGame.Ports.CustomPort4 = game.Ports.CustomPort4 And _
                previousGame.Ports.CustomPort5 = game.Ports.CustomPort5 And _
                previousGame.Ports.CustomPort6 = game.Ports.CustomPort6 And _
                previousGame.Ports.CustomPort7 = game.Ports.CustomPort7 And _
                previousGame.Ports.CustomPort8 = game.Ports.CustomPort8 And _
                previousGame.Ports.CustomPort9 = game.Ports.CustomPort9 And _
                previousGame.Ports.CustomPort10 = game.Ports.CustomPort10 And _
                previousGame.Ports.CustomPort11 = game.Ports.CustomPort11 And _
                previousGame.Ports.CustomPort12 = game.Ports.CustomPort12 And _
                previousGame.Ports.CustomPort13 = game.Ports.CustomPort13 And _
                previousGame.Ports.CustomPort14 = game.Ports.CustomPort14 And _
                previousGame.Ports.CustomPort15 = game.Ports.CustomPort15 And _
                previousGame.Ports.CustomPort16 = game.Ports.CustomPort16 And _
                previousGame.Ports.CustomPort17 = game.Ports.CustomPort17 And _
                previousGame.Ports.CustomPort18 = game.Ports.CustomPort18 And _
                previousGame.Ports.CustomPort19 = game.Ports.CustomPort19 And _
                previousGame.Ports.CustomPort20 = game.Ports.CustomPort20 And _
                previousGame.Ports.CustomPort21 = game.Ports.CustomPort21 And _
                previousGame.Ports.CustomPort22 = game.Ports.CustomPort22 And _
                previousGame.Ports.CustomPort23 = game.Ports.CustomPort23 And _
                previousGame.Ports.CustomPort24 = game.Ports.CustomPort24 And _
                previousGame.Ports.CustomPort25 = game.Ports.CustomPort25 And _
                previousGame.Ports.CustomPort26 = game.Ports.CustomPort26 And _
                previousGame.Ports.CustomPort27 = game.Ports.CustomPort27 And _
                previousGame.Ports.CustomPort28 = game.Ports.CustomPort28 And _
                previousGame.Ports.CustomPort29 = game.Ports.CustomPort29 And _
                previousGame.Ports.CustomPort30 = game.Ports.CustomPort30 And _
                previousGame.Ports.CustomPort31 = game.Ports.CustomPort31 And _
                previousGame.Ports.CustomPort32 = game.Ports.CustomPort32 And _
                previousGame.Ports.CustomPort33 = game.Ports.CustomPort33 And _
                previousGame.Ports.CustomPort34 = game.Ports.CustomPort34 And _
                previousGame.Ports.CustomPort35 = game.Ports.CustomPort35 And _
                previousGame.Ports.CustomPort36 = game.Ports.CustomPort36 And _
                previousGame.Ports.CustomPort37 = game.Ports.CustomPort37 And _
                previousGame.Ports.CustomPort38 = game.Ports.CustomPort38 And _
                previousGame.Ports.CustomPort39 = game.Ports.CustomPort39 And _
                previousGame.Ports.CustomPort40 = game.Ports.CustomPort40 And _
                previousGame.Ports.CustomPort41 = game.Ports.CustomPort41 And _
                previousGame.Ports.CustomPort42 = game.Ports.CustomPort42 And _
                previousGame.Ports.CustomPort43 = game.Ports.CustomPort43 And _
                previousGame.Ports.CustomPort44 = game.Ports.CustomPort44 And _
                previousGame.Ports.CustomPort45 = game.Ports.CustomPort45 And _
                previousGame.Ports.CustomPort46 = game.Ports.CustomPort46 And _
                previousGame.Ports.CustomPort47 = game.Ports.CustomPort47 And _
                previousGame.Ports.CustomPort48 = game.Ports.CustomPort48 And _
                previousGame.Ports.CustomPort49 = game.Ports.CustomPort49 And _
                previousGame.Ports.CustomPort50 = game.Ports.CustomPort50 And _
                previousGame.Ports.QueryPortExpression = game.Ports.QueryPortExpression And _
                previousGame.Ports.RConPortExpression = game.Ports.RConPortExpression And _
                previousGame.Ports.CustomPort1Expression = game.Ports.CustomPort1Expression And _
                previousGame.Ports.CustomPort2Expression = game.Ports.CustomPort2Expression And _
                previousGame.Ports.CustomPort3Expression = game.Ports.CustomPort3Expression And _
                previousGame.Ports.CustomPort4Expression = game.Ports.CustomPort4Expression And _
                previousGame.Ports.CustomPort5Expression = game.Ports.CustomPort5Expression And _
                previousGame.Ports.CustomPort6Expression = game.Ports.CustomPort6Expression And _
                previousGame.Ports.CustomPort7Expression = game.Ports.CustomPort7Expression And _
                previousGame.Ports.CustomPort8Expression = game.Ports.CustomPort8Expression And _
                previousGame.Ports.CustomPort9Expression = game.Ports.CustomPort9Expression And _
                previousGame.Ports.CustomPort10Expression = game.Ports.CustomPort10Expression And _
                previousGame.Ports.CustomPort11Expression = game.Ports.CustomPort11Expression And _
                previousGame.Ports.CustomPort12Expression = game.Ports.CustomPort12Expression And _
                previousGame.Ports.CustomPort13Expression = game.Ports.CustomPort13Expression And _
                previousGame.Ports.CustomPort14Expression = game.Ports.CustomPort14Expression And _
                previousGame.Ports.CustomPort15Expression = game.Ports.CustomPort15Expression And _
                previousGame.Ports.CustomPort16Expression = game.Ports.CustomPort16Expression And _
                previousGame.Ports.CustomPort17Expression = game.Ports.CustomPort17Expression And _
                previousGame.Ports.CustomPort18Expression = game.Ports.CustomPort18Expression And _
                previousGame.Ports.CustomPort19Expression = game.Ports.CustomPort19Expression And _
                previousGame.Ports.CustomPort20Expression = game.Ports.CustomPort20Expression And _
                previousGame.Ports.CustomPort21Expression = game.Ports.CustomPort21Expression And _
                previousGame.Ports.CustomPort22Expression = game.Ports.CustomPort22Expression And _
                previousGame.Ports.CustomPort23Expression = game.Ports.CustomPort23Expression And _
                previousGame.Ports.CustomPort24Expression = game.Ports.CustomPort24Expression And _
                previousGame.Ports.CustomPort25Expression = game.Ports.CustomPort25Expression And _
                previousGame.Ports.CustomPort26Expression = game.Ports.CustomPort26Expression And _
                previousGame.Ports.CustomPort27Expression = game.Ports.CustomPort27Expression And _
                previousGame.Ports.CustomPort28Expression = game.Ports.CustomPort28Expression And _
                previousGame.Ports.CustomPort29Expression = game.Ports.CustomPort29Expression And _
                previousGame.Ports.CustomPort30Expression = game.Ports.CustomPort30Expression And _
                previousGame.Ports.CustomPort31Expression = game.Ports.CustomPort31Expression And _
                previousGame.Ports.CustomPort32Expression = game.Ports.CustomPort32Expression And _
                previousGame.Ports.CustomPort33Expression = game.Ports.CustomPort33Expression And _
                previousGame.Ports.CustomPort34Expression = game.Ports.CustomPort34Expression And _
                previousGame.Ports.CustomPort35Expression = game.Ports.CustomPort35Expression And _
                previousGame.Ports.CustomPort36Expression = game.Ports.CustomPort36Expression And _
                previousGame.Ports.CustomPort37Expression = game.Ports.CustomPort37Expression And _
                previousGame.Ports.CustomPort38Expression = game.Ports.CustomPort38Expression And _
                previousGame.Ports.CustomPort39Expression = game.Ports.CustomPort39Expression And _
                previousGame.Ports.CustomPort40Expression = game.Ports.CustomPort40Expression And _
                previousGame.Ports.CustomPort41Expression = game.Ports.CustomPort41Expression And _
                previousGame.Ports.CustomPort42Expression = game.Ports.CustomPort42Expression And _
                previousGame.Ports.CustomPort43Expression = game.Ports.CustomPort43Expression And _
                previousGame.Ports.CustomPort44Expression = game.Ports.CustomPort44Expression And _
                previousGame.Ports.CustomPort45Expression = game.Ports.CustomPort45Expression And _
                previousGame.Ports.CustomPort46Expression = game.Ports.CustomPort46Expression And _
                previousGame.Ports.CustomPort47Expression = game.Ports.CustomPort47Expression And _
                previousGame.Ports.CustomPort48Expression = game.Ports.CustomPort48Expression And _
                previousGame.Ports.CustomPort49Expression = game.Ports.CustomPort49Expression And _
                previousGame.Ports.CustomPort50Expression = game.Ports.CustomPort50Expression) Then
                    ' Update the service information with the new game id and name.
                    service.GameId = arguments.SwitchGameTo
                    ' This branch is taken when every compared fixed port and port expression of
                    ' the two games matches. Only the game id, name and paths change, and the
                    ' current port assignments stay. The name is rebuilt from the slot count and
                    ' the new game name, e.g. 16 slots and game "Arena" give "(16) Arena". The
                    ' plain-text name gets the same string.
                    service.Name = $"({service.Slots}) {game.Name}"
                    service.NameNoHtml = service.Name
                    ' The root directory is rebuilt by running the server's folder template
                    ' through the script engine. It uses the target game's custom variables and
                    ' the service's variables, and the result is placed under the server's user
                    ' files path.
                    service.RootDirectory = Path.Combine(Server.UserFilesPath, CStr(Me.ProcessEngine.ProcessDynamicValues(game.CustomVariables, service.Variables, Server.FolderTemplate, True)))
                    service.WorkingDirectory = Path.Combine(service.RootDirectory, game.Paths.RelativeWorkingDir)
                    service.Executable = Path.Combine(service.RootDirectory, game.Paths.RelativeExecutable)
                Else
                    ' The ports differ, so freeing and reassigning them happens while holding
                    ' LockReinstallObject. No other code that locks on the same object can do its
                    ' port work at the same time. Paths are updated before FindIpAndPorts so it
                    ' sees the new game's layout on the service.
                    SyncLock LockReinstallObject
                        If (previousGame.Ports.UniquePorts = UniquePorts.Universal) Then
                            ' Ports are freed when the previous game reserved per-service unique
                            ' ports, and reserved again below when the target game does.
                            DeallocatePorts()
                        End If

                        ' Update the service information with the new game id and name.
                        service.GameId = arguments.SwitchGameTo
                        service.Name = $"({service.Slots}) {game.Name}"
                        service.NameNoHtml = service.Name
                        service.RootDirectory = Path.Combine(Server.UserFilesPath, CStr(Me.ProcessEngine.ProcessDynamicValues(game.CustomVariables, service.Variables, Server.FolderTemplate, True)))
                        service.WorkingDirectory = Path.Combine(service.RootDirectory, game.Paths.RelativeWorkingDir)
                        service.Executable = Path.Combine(service.RootDirectory, game.Paths.RelativeExecutable)

                        ' Reallocate ports
                        Dim args_ As New SolneZa.GameHosting.SDK.Automation.GameHostingCreateInfo
                        ' A fresh create-info object requests automatic port selection on the
                        ' service's current IP address. The address is kept while ports are chosen
                        ' for the new game.
                        args_.AutomaticPort = True
                        args_.IpAddress = service.IpAddress
                        FindIpAndPorts(service, game, args_, False, CShort(Me.PercentComplete + 1), 20)

                        If (game.Ports.UniquePorts = UniquePorts.Universal) Then
                            AllocatePorts()
                        End If
                    End SyncLock
                End If
            Else
                ' Without a game switch, the root directory is kept, and only the working
                ' directory and executable are recomputed from it using the game's relative paths.
                service.WorkingDirectory = Path.Combine(service.RootDirectory, game.Paths.RelativeWorkingDir)
                service.Executable = Path.Combine(service.RootDirectory, game.Paths.RelativeExecutable)
            End If

            ' Update progress
            Me.PercentComplete = 1
            ' Progress begins at 1 here and then moves through 3, 10, 98, 99 and 100 in this
            ' method. The helpers in between receive their own progress targets (20, 90, 93, 94).
            Me.UpdateProgress(Me.PercentComplete)

            ' Stop the service if it is currently running.
            If (service.Status.ServiceStatus = ServiceStatus.Running) Then
                ' The status was read before this stop, so the end of the method still knows
                ' whether to restart the service.
                service.[Stop]("Reinstalling service.")
            End If

            ' Execute event scripts for reinstalling
            If (arguments.SwitchGameTo > 0) Then
                Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.BeforeGameSwitch))
                ' Before-scripts run after the service has been registered with the script engine,
                ' but before any files are removed. If a script call throws, the rollback in
                ' Finally runs.
                GameScript.ExecuteEventScripts(Me.ProcessEngine.ScriptEngineManager, ServiceEvent.BeforeGameSwitch, game.Scripts)
            Else
                Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.BeforeReinstall))
                GameScript.ExecuteEventScripts(Me.ProcessEngine.ScriptEngineManager, ServiceEvent.BeforeReinstall, game.Scripts)
            End If

            ' Iterate over any custom variables in the game that need to be preserved.
            For Each customVariable As CustomVariable In game.CustomVariables
                ' A game custom variable marked PreserveValue, which the service already holds,
                ' overwrites whatever was submitted. Preserved values therefore survive the
                ' reinstall.
                If Not (customVariable.PreserveValue And service.Variables.HasValue(customVariable.Name)) Then Continue For

                ' Get the stored value
                fields.Item(customVariable.Name) = service.Variables(customVariable.Name)
            Next

            ' Copy in the old value for all custom service default variables.
            For Each customVariable As DefaultVariable In DefaultVariable.GetDefaultVariables(New String() {GetType(SolneZa.GameHosting.SDK.Objects.Service).ToString()})
                ' Every custom default variable defined for the Service type is copied from the
                ' service into the fields, whatever was submitted for it.
                If Not customVariable.IsCustom Then Continue For

                ' Set the variable.
                fields.Item(customVariable.Name) = service.Variables(customVariable.Name)
            Next

            ' Copy other values over.
            service.Variables = fields
            ' service.Variables has just been replaced by the merged fields. Installed mods and
            ' update are cleared so they reflect only the game's defaults set below. With no
            ' default update the string stays empty, and with no default-install mods the array
            ' stays empty.
            service.InstalledMods = New String() {}
            service.InstalledUpdate = String.Empty

            ' Delete the workshop files.
            If Not arguments.KeepWorkshopFiles Then ServiceWorkshopFile.GetServiceFileIds(service.ServiceId).DeleteAll()

            ' Mark the default update as installed.
            Dim defaultUpdate As GameUpdate = GameUpdate.GetDefaultUpdate(game)

            If (defaultUpdate IsNot Nothing) Then
                service.InstalledUpdate = defaultUpdate.UniqueUpdateId
            End If

            ' Mark the default mods as installed.
            Dim installedMods As New List(Of String)

            ' Mods flagged DefaultInstall are recorded by unique id. For example, a game with
            ' three mods, only one of them default-install, ends with a one-element array.
            For Each mod_ As GameMod In game.Mods
                If Not mod_.DefaultInstall Then Continue For

                installedMods.Add(mod_.UniqueModId)
            Next

            ' Did we install any mods 
            If (installedMods.Count > 0) Then
                service.InstalledMods = installedMods.ToArray()
            End If

            ' Save the updates.
            service.Save()

            ' Update progress
            Me.PercentComplete = 3
            Me.UpdateProgress(Me.PercentComplete)

            Me.WriteLog(Resources.AutomationProcesses.Message_DeletingFiles)

            ' See if we can simply delete the roots dir.
            Dim serviceHasInstalledData As Boolean = False
            If Directory.Exists(service.RootDirectory) Then
                Dim serviceDir As New DirectoryInfo(service.RootDirectory)
                ' The root counts as holding data when it exists and contains at least one file or
                ' subdirectory. An absent or empty root gives False, and this value is the first
                ' argument to Uninstall.
                serviceHasInstalledData = serviceDir.GetFiles().Count > 0 Or _
                    serviceDir.GetDirectories().Count > 0
            End If

            ' Reset fast download.
            ResetFastDownload(service, game)

            ' The Reinstalling flag and this task's id are stored on the service and persisted
            ' before uninstalling, so they are on record while files are removed. The success path
            ' sets the flag back to False, and so does the rollback.
            service.CustomFields("Reinstalling") = True
            service.CustomFields("ReinstallTaskId") = Me.Arguments.TaskId
            service.SaveAppDataColumn()

            ' Uninstall the service.
            Me.WriteDebugLog("Uninstalling old files.")
            ' The saved record already describes the new install (variables, default update and
            ' mods) by the time the old files are removed. Fast download was reset just before
            ' this call.
            service.Uninstall(serviceHasInstalledData, False, False)

            ' Update progress
            Me.PercentComplete = 10
            Me.UpdateProgress(Me.PercentComplete)

            ' Get the root dir and variables for this game and determine
            ' the user to run as based on the current operating system.
            If Server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux AndAlso SolneZa.SDK.Misc.Linux.IsRoot() Then
                ' Runs only on Linux as root, and picks the account that will own the files; that
                ' choice decides the user files path and so the root directory. The virtual server
                ' user is disabled by either the key in the userconfig file or the server setting,
                ' and either one is enough.
                Dim disabledVirtualServerUser As Boolean = False
                If File.Exists("/etc/solneza/userconfig") Then
                    Dim config As New XmlField
                    config.LoadFromFile("/etc/solneza/userconfig")

                    ' The stored value is converted with CBool, and a missing key falls back to
                    ' False.
                    If CBool(config.GetValue("disableVirtualServerUser", False)) = True Then
                        disabledVirtualServerUser = True
                    End If
                End If

                If Server.DisableVirtualServerUser Then
                    disabledVirtualServerUser = True
                End If

                Dim userFilesPath = Server.UserFilesPath
                Dim username As String = Nothing

                ' On a virtual server whose virtual user is still enabled, the account name is the
                ' server id, e.g. server 7 runs as "7". Otherwise the game's RunAs setting picks
                ' the name.
                If Server.IsVirtual And Not disabledVirtualServerUser Then
                    username = $"{Server.ServerId}"
                Else
                    Select Case game.Identity.RunAs
                        Case RunAs.LocalSystem
                            ' LocalSystem uses the root user value from the database as is.
                            username = SolneZa.SDK.Utility.GetDatabaseValue("Server.RootUser")

                        Case RunAs.GameUser
                            username = game.Identity.UserName

                        Case RunAs.UserPerService
                            ' The per-service and per-user names extend the root user value. For
                            ' example, root user "gs" with service 42 gives "gs.42", and panel
                            ' user "Player" gives "gs.player". RunAs values not listed here leave
                            ' username Nothing.
                            username = $"{SolneZa.SDK.Utility.GetDatabaseValue("Server.RootUser")}.{service.ServiceId}"

                        Case RunAs.UserPerUser
                            username = $"{SolneZa.SDK.Utility.GetDatabaseValue("Server.RootUser")}.{user.UserName.ToLower()}"
                    End Select
                End If

                ' With no account name, the server's user files path is kept. Otherwise the
                ' account's home directory is used and also recorded in the Server.UserFilesPath
                ' custom field.
                If Not String.IsNullOrEmpty(username) Then
                    userFilesPath = SolneZa.SDK.Misc.Linux.GetUserHome(username)
                    service.CustomFields("Server.UserFilesPath") = userFilesPath
                End If

                ' Root, working directory and executable are recomputed from the chosen base path
                ' with the same folder template. They are saved before any files are placed into
                ' them.
                service.RootDirectory = Path.Combine(userFilesPath, CStr(Me.ProcessEngine.ProcessDynamicValues(game.CustomVariables, service.Variables, Server.FolderTemplate, True)))
                service.WorkingDirectory = Path.Combine(service.RootDirectory, game.Paths.RelativeWorkingDir)
                service.Executable = Path.Combine(service.RootDirectory, game.Paths.RelativeExecutable)
                service.Save()
            End If

            If (game.Identity.RunAs = RunAs.Docker) Then
                ' For Docker games, the automation type is resolved by name at run time. Passing
                ' True makes Type.GetType throw if the type cannot be found, which triggers the
                ' rollback.
                Dim dockerSdkAutomationType As Type = Type.GetType("SolneZa.GameHosting.SDK.Docker.DockerSdkAutomation", True)

                Dim dockerAutomationInstance As Object = Activator.CreateInstance(dockerSdkAutomationType)
                ' The Docker reinstall receives both the untouched service copy and the edited
                ' one. Every other RunAs mode downloads the game files instead, with 90 as the
                ' progress target. It is handed the serviceDirectories and createdFiles lists that
                ' the rollback walks.
                DirectCast(dockerAutomationInstance, IDockerAutomation).Reinstall(updateService, service, arguments, Me)
            Else
                ' Copy files.
                DownloadGameFiles(game, service, tempDir, serviceDirectories, createdFiles, Me.ChildProcesses, 90)
            End If

            ' Update the tempDir into game variable.
            Me.ProcessEngine.ScriptEngineManager.AddVariable("tempDir", service.RootDirectory)

            ' Download config files
            WriteConfigFiles(game.ConfigFiles, game.CustomVariables, service, 93)

            ' Configure the service.
            Me.WriteLog(Resources.AutomationProcesses.Message_ConfiguringService)
            ' The command-line override is cleared on the object. After the Save below, it is also
            ' zeroed directly in the gameserver table for this service id.
            service.OverrideCommandLine = False

            ' Make sure we clean up the restore flag
            If (service.CustomFields(debugMessage) IsNot Nothing) Then service.CustomFields(debugMessage) = String.Empty

            ' Save all changes.
            service.Save()

            ' Clear override start up command, Fixes Minecraft issue.
            database.ExecuteNonQuery($"UPDATE gameserver SET overrideStartupCmdLine = 0 WHERE serviceId = {service.ServiceId}")

            ' Set up the account the service runs as.
            ConfigureGameServerAccount(service.Identity, service, True)

            ' Check for punkbuster and install it.
            Try
                ' The PunkBuster update runs only when both its update flag and its after-create
                ' flag are on. Any exception is logged and swallowed, so the reinstall goes on.
                If (game.Punkbuster.EnablePunkbusterUpdate AndAlso game.Punkbuster.ExecuteAfterCreate) Then ExecutePunkBusterUpdate(game, service)
            Catch ex As Exception
                SolneZa.SDK.LogManager.WriteError(ex) ' Do not break the reinstall process
            End Try

            ' Check for steam and install it.
            Try
                ' The Steam install runs only when ExecuteAfterCreate is set, and SteamCMD is
                ' tried before the update tool. Any exception in this block, including the
                ' missing-account error, is logged and does not roll back the reinstall.
                If (game.Steam.ExecuteAfterCreate) Then
                    If (game.Steam.EnableSteamCmd) Then
                        Dim steamAccount As String = SolneZa.SDK.Utility.GetDatabaseValue("SteamAccount")
                        Dim steamPassword As String = SolneZa.SDK.Utility.GetDatabaseValue("SteamPassword")
                        If (Not String.IsNullOrEmpty(steamPassword)) Then
                            ' The stored password is decrypted only when one is present; an empty
                            ' value passes through unchanged.
                            steamPassword = Encryption.DecryptString128Bit(steamPassword)
                        End If

                        If (String.IsNullOrEmpty(steamAccount)) Then
                            Throw New Exception(Resources.AutomationProcesses.Message_SteamAccountRequired)
                        End If

                        ' Check for Steam install scripts.
                        Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.BeforeSteamUpdate))
                        ' The download is attempted up to SteamDownloadRetries times, and once
                        ' when that setting is zero or negative. It stops early once the service
                        ' executable exists. For example, a setting of 3 with the executable
                        ' appearing after the second run means two downloads.
                        GameScript.ExecuteEventScripts(Me.ProcessEngine.ScriptEngineManager, ServiceEvent.BeforeSteamUpdate, game.Scripts)

                        ' Install via Steam
                        For i As Integer = 1 To CInt(IIf(game.Steam.SteamDownloadRetries <= 0, 1, game.Steam.SteamDownloadRetries))
                            ' Download steam via Steam cmd.
                            If (service.Steam.RunAsServiceUser) Then
                                ' When SteamCMD should run as the service's account, the service
                                ' is configured first and passed in; otherwise Nothing goes in its
                                ' place.
                                service.Configure()
                                Me.DownloadSteamGameCmd(game, serviceDirectories, Me.ChildProcesses, 94, True, steamAccount, steamPassword, String.Empty, service.RootDirectory, service, True)
                            Else
                                Me.DownloadSteamGameCmd(game, serviceDirectories, Me.ChildProcesses, 94, True, steamAccount, steamPassword, String.Empty, service.RootDirectory, Nothing, True)
                            End If

                            ' Check if the executable exists before moving on
                            If (File.Exists(service.Executable)) Then Exit For
                        Next

                        ' Perform team fortress 2 tricks
                        If (Not game.Steam.GetDynamicSteamGameType(game, service).IndexOf("[tf2]") = -1) Then
                            ' When the dynamic Steam game type contains "[tf2]", the latest
                            ' version from the game schema is recorded as both the latest and the
                            ' current version. No update is flagged as available.
                            service.AppData("Steam.LatestGameVersion") = SteamApi.GetSchemaForGame(game, service).GameVersion
                            service.AppData("Steam.CurrentGameVersion") = service.AppData("Steam.LatestGameVersion")
                            service.AppData("Steam.UpdateAvailable") = False
                            service.SaveAppDataColumn()
                        ElseIf (game.Steam.SteamStoreGameId > 0 AndAlso Not String.IsNullOrEmpty(SolneZa.SDK.Utility.GetDatabaseValue("SteamStoreGameId"))) Then
                            ' Otherwise, a store game id above zero and a non-empty
                            ' SteamStoreGameId database value lead to a store schema lookup. Its
                            ' version is saved on the service. It is also saved on the game, with
                            ' the current UTC time, when missing there or different from the
                            ' game's recorded version.
                            Dim storeSchema As SchemaForGame = SteamApi.GetSchemaForGame(game.Steam.SteamStoreGameId)
                            service.AppData("Steam.LatestCommunityVersion") = storeSchema.GameVersion
                            service.SaveAppDataColumn()

                            ' Update the current version of the game if it changed.
                            If (Not String.IsNullOrEmpty(storeSchema.GameVersion)) Then
                                If (Not game.AppData.HasValue("Steam.LatestCommunityVersion") OrElse _
                                    Not CStr(game.AppData("Steam.LatestCommunityVersion")) = storeSchema.GameVersion) Then
                                    game.AppData("Steam.LatestCommunityVersion") = storeSchema.GameVersion
                                    game.AppData("Steam.LastCheckVersion") = Now.ToUniversalTime()
                                    game.SaveAppDataColumn()
                                End If
                            End If
                        End If

                        ' Check for Steam install scripts.
                        Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.AfterSteamUpdate))
                        GameScript.ExecuteEventScripts(Me.ProcessEngine.ScriptEngineManager, ServiceEvent.AfterSteamUpdate, game.Scripts)
                    ElseIf (game.Steam.EnableSteamUpdateTool) Then
                        ' Check for Steam install scripts.
                        Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.BeforeSteamUpdate))
                        GameScript.ExecuteEventScripts(Me.ProcessEngine.ScriptEngineManager, ServiceEvent.BeforeSteamUpdate, game.Scripts)

                        ' Install via Steam
                        Me.RunSteamUpdateTool(game, serviceDirectories, Me.ChildProcesses, 94, True, service.RootDirectory)

                        ' Check for Steam install scripts.
                        Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.AfterSteamUpdate))
                        GameScript.ExecuteEventScripts(Me.ProcessEngine.ScriptEngineManager, ServiceEvent.AfterSteamUpdate, game.Scripts)
                    End If
                End If
            Catch ex As Exception
                SolneZa.SDK.LogManager.WriteError(ex) ' Do not break the reinstall process
            End Try

            ' Start fast download
            If (game.FastDownload.EnableFastDownload And game.FastDownload.SyncWhenServiceCreated) Then
                ' The flag is set before StartSync, so the rollback resets fast download if the
                ' sync or any later step throws.
                fastDownloadStarted = True
                Me.WriteLog(Resources.AutomationProcesses.Message_ExecutingFastDownloadSync)
                Dim fastDownloadSync As New FastDownload(service)
                fastDownloadSync.StartSync()
            End If

            ' After-scripts mirror the before-scripts: game-switch events when switching,
            ' reinstall events otherwise.
            If (arguments.SwitchGameTo > 0) Then
                Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.AfterGameSwitch))
                GameScript.ExecuteEventScripts(Me.ProcessEngine.ScriptEngineManager, ServiceEvent.AfterGameSwitch, game.Scripts)
            Else
                Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.AfterReinstall))
                GameScript.ExecuteEventScripts(Me.ProcessEngine.ScriptEngineManager, ServiceEvent.AfterReinstall, game.Scripts)
            End If

            ' Chmod executable if on Unix
            If (SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Linux AndAlso File.Exists(service.Executable) AndAlso SolneZa.SDK.Misc.Linux.IsExecutable(service.Executable) = False) Then
                ' On Linux, an existing executable without execute permission is made executable
                ' before the service is configured again.
                SolneZa.SDK.Misc.Linux.MakeExecutable(service.Executable)
            End If

            ' Configure the service again.
            service.Configure()

            ' Have the monitor configure the service
            Me.ConfigureService(service)

            ' Get a list of mail that is scheduled to be sent.
            Dim mailList As List(Of MailMessage) = Me.GetEmailMessages(game, service, user, _
                CInt(IIf(game.IsVoiceServer, 12, 11)))

            ' Set mail list
            returnFields.SetObject("MailMessages", mailList)

            ' Update progress
            Me.PercentComplete = 98
            ' Mail messages built for this game, service and user are already stored in the return
            ' fields under MailMessages. A different numeric argument is used for voice servers.
            Me.UpdateProgress(Me.PercentComplete)


            ' A second permission check on Linux. Unlike the earlier check, it does not first test
            ' whether the executable exists.
            If (SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Linux AndAlso SolneZa.SDK.Misc.Linux.IsExecutable(service.Executable) = False) Then
                SolneZa.SDK.Misc.Linux.MakeExecutable(service.Executable)
            End If

            ' Update progress
            Me.PercentComplete = 99
            Me.UpdateProgress(Me.PercentComplete)

            ' Start the service if it was previously running.
            If (status.ServiceStatus = ServiceStatus.Running) Then
                ' Start the service.
                Try
                    ' The service is restarted only if it was running before the reinstall. A
                    ' failed start is ignored, so it cannot roll back a finished install.
                    service.[Start]("Reinstalling service.")
                Catch
                End Try
            End If

            ' Update progress
            Me.PercentComplete = 100
            Me.UpdateProgress(Me.PercentComplete)

            ' Reset variables
            service.CustomFields("CurrentPlayers") = 0
            ' Player counts are reset, the reinstalling flag is cleared and paths are recomputed
            ' from the final root before the last save.
            service.CustomFields("TotalPlayers") = 0
            service.CustomFields("Reinstalling") = False
            service.Executable = Path.Combine(service.RootDirectory, game.Paths.RelativeExecutable)
            service.WorkingDirectory = Path.Combine(service.RootDirectory, game.Paths.RelativeWorkingDir)

            ' Save the service.
            service.Save()

            ' Log a debug message.
            Me.WriteDebugLog("Saving gameserver.")

            ' Store the ServiceId in the return fields.
            returnFields.SetValue("ServiceId", service.ServiceId)

            ' Set the logon information URL.
            returnFields.SetValue("LogonInfoUrl", $"/index.php?Page=ServiceView&ServiceId={service.ServiceId}")

            ' Set the shared folder link.
            returnFields.SetValue("SharedFolderLink", $"/filemanager.php?serviceid={service.ServiceId}")

            ' Set the response fields.
            SetResponse(returnFields.ToString())

            ' Server was successfully reinstalled.
            serviceRestoreSuccess = False
            ' The flag was cleared on the previous line, so the rollback is skipped from here on.
            ' The response holds the service id, the service view and file manager links, and the
            ' mail list.
            Me.WriteLog(Resources.AutomationProcesses.Message_GameServiceReinstalled)
        Finally
            ' If we should rollback, do so.
            If (serviceRestoreSuccess) Then
                ' Rollback game service
                Me.WriteDebugLog(Resources.AutomationProcesses.DebugMessage_ErrorOccurredFormat("RestoreManager_ErrorUninstallingFiles"))

                ' Kill processes caused by this step.
                For Each process In Me.ChildProcesses
                    ' Each child process still running is killed, waited for and disposed. Errors
                    ' for one process are ignored, so cleanup goes on with the rest.
                    Try
                        If process.HasExited = False Then
                            process.Kill()
                            process.WaitForExit()
                            process.Dispose()
                        End If
                    Catch
                    End Try
                Next

                ' Delete any files that may have been stuck
                If (createdFiles.Count > 0 Or serviceDirectories.Count > 0) Then System.Threading.Thread.Sleep(1000)

                ' Delete all created files
                For Each fileName In createdFiles
                    ' After a one-second pause, taken only when there is something to delete, each
                    ' recorded file that still exists is removed. Its read-only attribute is
                    ' cleared first, because FileInfo.Delete fails on read-only files.
                    Dim service_ = New FileInfo(fileName)

                    ' Check if the file exists before deleting.
                    If (Not service_.Exists) Then Continue For

                    Me.WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingFileFormat(service_.FullName))
                    service_.IsReadOnly = False
                    service_.Delete()
                Next

                ' Delete all created directories.
                For Each directory In serviceDirectories
                    Dim service_ = New DirectoryInfo(directory)

                    ' Check if the directory exists before deleting.
                    If Not service_.Exists Then Continue For

                    Me.WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingDirectoryFormat(service_.FullName))
                    ' Recorded directories that still exist are removed through the server's file
                    ' system service.
                    Server.FileSystemService.DeleteDirectory(service_.FullName)
                Next

                ' Reset fast download
                If (fastDownloadStarted) Then
                    ' Fast download is reset only if a sync was started, and failures here are
                    ' ignored.
                    Try
                        ResetFastDownload(service, game)
                    Catch
                    End Try
                End If

                ' Mark it as finished
                If (Not service Is Nothing AndAlso service.RowStatus <> RowStatus.[New] AndAlso service.RowStatus <> RowStatus.NewModified) Then
                    ' Only a service already stored (not New or NewModified) gets its flag
                    ' cleared. Find is called on it before Reinstalling is set to False and saved.
                    ' If loading the service threw, service is Nothing and this is skipped.
                    service.Find()
                    service.CustomFields("Reinstalling") = False
                    service.Save()

                    ' Log a debug message.
                    WriteDebugLog("Saving gameserver.")
                End If
            End If
        End Try
    End Sub

#End Region

End Class
