' Installs and uninstalls game mods on a hosted game service as scheduler automation steps. Both
' methods follow the same order: read the request, claim the service record by setting the
' automation-task flag and task id, stop the service if it is running and the mod allows restarts,
' register the server, game, user, datacenter, service and mod with the script engine, run event
' scripts around the file and config work, then clear the flag, save, reconfigure and restart. A
' Boolean that is cleared only after the last step drives each Finally block, which on any
' exception removes tracked paths and releases the record. Progress goes through _progress and
' UpdateProgress, and a result XML is returned with SetResponse.
Imports System.IO
Imports SolneZa.GameHosting.SDK.Automation
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Scripting
Imports SolneZa.TaskScheduler.ModuleApi
Imports Service = SolneZa.GameHosting.SDK.Objects.Service

Partial Public Class AutomationProcesses
    Inherits StepBase

#Region " Privates "

    ''' <summary>
    ''' Checked only in the install failure path: if it is set and still busy, the transfer is
    ''' aborted and the reference is dropped.
    ''' </summary>
    Private _wc As WebClient

#End Region

#Region " Methods "

    ''' <summary>
    ''' When either flag is set, the caller's installInfo is used as is and the 10/70/80/90/100
    ''' progress updates and the SetResponse result are skipped. Otherwise the request is read from
    ''' the task arguments XML and installInfo is ignored. There is no Catch, so an exception still
    ''' propagates to the caller after the Finally cleanup.
    ''' </summary>
    Private Sub InstallGameMod(ByVal installInfo As GameHostingModInstallInfo, ByVal requireScripting As Boolean, ByVal requireVariableProcessing As Boolean)

        Dim service As Service, gameMod As GameMod, gameInfo As Game, installData As GameHostingModInstallInfo
        Dim variables As XmlField, details As XmlField, result As Integer
        Dim filesToDelete, directoriesToDelete As New List(Of String)
        Dim fileInfo As FileInfo, folderInfo As DirectoryInfo
        Dim serviceStatus As ServiceStatusInfo
        ' Starts True and is set False only after every step has succeeded, so any exception
        ' leaves it True and the Finally block runs the failure cleanup.
        Dim exceptionThrown As Boolean = True

        ' Set to Nothing before the Try so the Finally block can tell whether this task ever took
        ' ownership of the record.
        service = Nothing
        Try
            ' load install data from instarg if install is being made nativly
            If (requireScripting Or requireVariableProcessing) Then
                installData = installInfo
            Else
                ' The arguments XML is deserialized into GameHostingModInstallInfo, which supplies
                ' ServiceId, ModId, Variables, Update and MVC for the rest of the method.
                installData = ObjectXml.XmlToObject(Arguments.Arguments, GetType(GameHostingModInstallInfo))
            End If

            ' load service
            Dim loadedService As New Service(installData.ServiceId)

            ' validate service is not in use by another task
            ValidateService(loadedService)
            ' Assigned only after ValidateService returns. If validation throws, service stays
            ' Nothing and the Finally block leaves the record, which may belong to another task,
            ' untouched.
            service = loadedService

            ' snag mem locking on app data
            service.CustomFields(CustomField.ERROR_CHECKING._CUSTOM_AUTOMATION_TASK) = True
            ' The owning task id is stored next to the flag, and both are persisted before any
            ' other work so the record shows it is in use.
            service.CustomFields(CustomField.TASK_UPDATEID) = Arguments.TaskId
            service.SaveAppDataColumn()

            Me.WriteDebugLog("Service record updated to reflect ownership by this task.")
            ' Called after ownership is saved and before the status is read, so the status
            ' captured below is the one this task works from.
            WaitForExit(service)

            ' The status captured here decides later whether to stop the service, restart it on
            ' success, and restart it in the failure path.
            serviceStatus = service.Status
            result = 0
            gameInfo = New Game(service.GameId)

            ' IIf picks the mod template when one is set. For example, ModsTemplate 5 gives
            ' template id 5, while ModsTemplate 0 falls back to the game's own GameId. The mod and
            ' its files come from this template, not from the game itself.
            Dim variableTemplateId As Integer = IIf(gameInfo.ModsTemplate > 0, gameInfo.ModsTemplate, gameInfo.GameId)
            Dim templateInfo As New Game(variableTemplateId)
            ' load GameMod object
            gameMod = New GameMod(variableTemplateId, installData.ModId)

            Dim gameUser As New User(service.UserId)
            ' The scratch folder is named after the first group of a new GUID, which is 8 hex
            ' digits, under the server's user files path.
            Dim tempDirectory As String = IO.Path.Combine(_server.UserFilesPath, Guid.NewGuid.ToString.Split("-"c)(0))
            ' The service is stopped only when it was running and the mod does not disable
            ' restarts. The same test later decides whether to start it again on success.
            If Not gameMod.DisableRestart AndAlso serviceStatus.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                service.Stop(String.Format("Installing '{0}' mod", gameMod.Name))
            End If

            ' Scripts can reach the server, game, user and datacenter objects, plus the named
            ' variables and the service registered below.
            ScriptManager = New ScriptUtility(New ObjectList(New ObjectBase() {_server, gameInfo, gameUser, _datacenter}))
            ScriptManager.ScriptEngineManager.AddVariable("install" & installData.GetType().Name, installData)
            ScriptManager.ScriptEngineManager.AddVariable("automationProcess", Me)
            ScriptManager.ScriptEngineManager.AddVariable("installDirectory", service.RootDirectory)
            ScriptManager.ScriptEngineManager.AddVariable("mod", gameMod)
            ScriptManager.AddObject(service)

            variables = New XmlField()
            If Not String.IsNullOrEmpty(installData.Variables) Then variables.LoadXml(installData.Variables)
            ' Each branded-text key that is missing from the request variables is created empty,
            ' so the concatenation below always has a string to work with.
            If variables.GetValue("BrandedText") Is Nothing Then
                variables.SetValue("BrandedText", String.Empty)
            End If
            If variables.GetValue("BrandedTextRestart") Is Nothing Then
                variables.SetValue("BrandedTextRestart", String.Empty)
            End If
            If variables.GetValue("BrandedTextCrashed") Is Nothing Then
                variables.SetValue("BrandedTextCrashed", String.Empty)
            End If
            If service.Branded Then

                If gameInfo.GeneralConfig.BrandedTextAtEnd Then
                    ' For example, request text "abc", game text "XYZ" and AddSpace True give "abc
                    ' XYZ" with BrandedTextAtEnd and "XYZ abc" without it.
                    variables.SetValue("BrandedText", variables.GetValue("BrandedText", String.Empty).ToString & IIf(gameInfo.GeneralConfig.AddSpaceToBrandedText, " ", String.Empty).ToString & gameInfo.GeneralConfig.BrandedText)
                Else
                    variables.SetValue("BrandedText", gameInfo.GeneralConfig.BrandedText & IIf(gameInfo.GeneralConfig.AddSpaceToBrandedText, " ", String.Empty).ToString() & variables.GetValue("BrandedText", String.Empty).ToString())
                End If
            End If

            ' update progress flag (10%)
            If Not requireScripting Then
                _progress = 10
                UpdateProgress(_progress)
            End If

            ' execute event scripts (Update / Install)
            If installData.Update Then
                Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.BeforeModUpdate))
                result = GameScript.ExecuteEventScripts(ScriptManager.ScriptEngineManager, ServiceEvent.BeforeModUpdate, gameMod.Scripts)
            Else
                Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.BeforeModInstall))
                result = GameScript.ExecuteEventScripts(ScriptManager.ScriptEngineManager, ServiceEvent.BeforeModInstall, gameMod.Scripts)
            End If

            ' Both deletion lists and ChildProcesses are passed in, so the failure path can remove
            ' whatever paths the lists hold and kill whatever processes are queued.
            DownloadGameFiles(templateInfo, gameMod, service, tempDirectory, directoriesToDelete, filesToDelete, ChildProcesses, 70S)

            Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.AfterModExtractFiles))
            ' Results are added, so result stays 0 only if every event script returned 0.
            result += GameScript.ExecuteEventScripts(ScriptManager.ScriptEngineManager, ServiceEvent.AfterModExtractFiles, gameMod.Scripts)

            If Not requireScripting Then
                ' update progress flag (70%)
                _progress = 70
                UpdateProgress(_progress)
            End If

            WriteConfigFiles(gameMod.ConfigFiles, gameInfo.CustomVariables, service, 75)

            ' only sort add lines if not an update
            If Not installData.Update _
                AndAlso ((gameMod.AddLines.Length > 0) Or (gameMod.RemoveLines.Length > 0)) Then
                UpdateLines(gameMod, service, gameInfo.CustomVariables, AddLineEvent.Install)
            End If

            ' Unlike the Before scripts, the After scripts are skipped entirely when the mod has
            ' no scripts.
            If gameMod.Scripts.Count > 0 Then
                If installData.Update Then
                    Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.AfterModUpdate))
                    result += GameScript.ExecuteEventScripts(ScriptManager.ScriptEngineManager, ServiceEvent.AfterModUpdate, gameMod.Scripts)
                Else
                    Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.AfterModInstall))
                    result += GameScript.ExecuteEventScripts(ScriptManager.ScriptEngineManager, ServiceEvent.AfterModInstall, gameMod.Scripts)
                End If
            End If

            ' The check uses the OS of the machine running this code, while the permission step
            ' below uses the server record's OperatingSystem.
            If SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Linux AndAlso
           File.Exists(service.Executable) AndAlso
           Not Linux.IsExecutable(service.Executable) Then
                Linux.MakeExecutable(service.Executable)
            End If

            ' On Linux the Windows test is false, so this reduces to: apply permissions unless
            ' result is 0 and LinuxFileName is "GameFile.exe" in any case. For example, one script
            ' returning 1 makes result 1, so permissions are applied.
            If Not (result = 0 _
                And ((_server.OperatingSystem = Objects.OperatingSystem.Windows _
                And gameMod.WindowsFileName.Equals("GameFile.exe", StringComparison.InvariantCultureIgnoreCase)) _
                Or (_server.OperatingSystem = Objects.OperatingSystem.Linux _
                And gameMod.LinuxFileName.Equals("GameFile.exe", StringComparison.InvariantCultureIgnoreCase)))) _
                AndAlso _server.OperatingSystem = Objects.OperatingSystem.Linux Then
                ApplyGamePermissions(service)
            End If

            If Not requireScripting Then
                ' update progress flag (80%)
                _progress = 80
                UpdateProgress(_progress)
            End If

            'Save info into database 
            service.AddToInstalledMods(gameMod)
            If Not String.IsNullOrEmpty(gameMod.CommandLine) Then
                ' The key is the installed-mods prefix followed by ":CommandLine". Its value names
                ' the mod that owns the override, and UnInstallGameMod compares against the same
                ' value before clearing it.
                Dim commandLineKey As String = String.Format("{0}:CommandLine", CustomField.INSTALLED_MODS._CUSTOM)

                service.CustomFields(commandLineKey) =
                    String.Format(CustomField.GAMEMOD_CUSTOM & "{0}", gameMod.UniqueModId)
                service.OverrideCommandLine = True
                ' Custom template variables in the mod's command line are replaced here before it
                ' is stored as the service's command line.
                service.UnparsedCommandLine =
                    GameVariableConfig.ReplaceVariablesWithCustomTemplates(gameInfo.CustomVariables, gameMod.CommandLine)
            End If
            ' The flag is cleared before Save so the saved record no longer shows this task as the
            ' owner.
            service.CustomFields(CustomField.ERROR_CHECKING._CUSTOM_AUTOMATION_TASK) = False

            service.Save()
            ' The record now lists the mod, so its files are kept even if a later step fails.
            filesToDelete.Clear()
            ' After the clear, the failure path has no paths left to delete.
            directoriesToDelete.Clear()

            Me.WriteDebugLog("Service record updated to reflect that the automation task has completed.")
            ' Configure runs after Save, so it works from the saved record that lists the mod.
            service.Configure()

            If Not requireScripting Then
                ' update progress flag (90%)
                _progress = 90
                UpdateProgress(_progress)
            End If

            ' This is the same test as the stop, so only a service this method stopped is started
            ' again.
            If Not gameMod.DisableRestart AndAlso serviceStatus.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                Me.WriteDebugLog("Restarting service")
                service.Start(String.Format("Installing '{0}' mod", gameMod.Name))
                Me.WriteDebugLog("Restart command SENT to service")
            End If

            If Not requireScripting Then
                ' update progress flag (100%)
                _progress = 100
                UpdateProgress(_progress)
            End If

            If Not requireScripting Then
                'data that will be returned to the portal when code is adapted to version 2.0
                details = New XmlField
                ' The response XML carries ServiceId, Msg and Script. Msg takes the MVC or the
                ' older form depending on the request.
                details.SetValue("ServiceId", service.ServiceId)
                If installData.MVC Then
                    details.SetValue("Msg", String.Format("<script>updateCtrlModal('modinstall',{{'Result':0,'ResultString':'Mod has been installed successfully','ServiceId':{0},'ModId':{1}}},true);</script>", service.ServiceId, gameMod.ModId))
                Else
                    ' This template uses only {0}, so the extra ModId argument is ignored by
                    ' String.Format.
                    details.SetValue("Msg", String.Format("<script>formModalValidation('modinstall',0,'Mod has been installed successfully','{0}');</script>", service.ServiceId, gameMod.ModId))
                End If
                ' Doubled braces become literal ones. For example, ServiceId 12 and ModId 3 give
                ' "...'ServiceId':12,'ModId':3}".
                details.SetValue("Script", String.Format("<script>updateCtrlModal('modinstall',{{'Result':0,'ResultString':'Mod has been installed successfully','ServiceId':{0},'ModId':{1}}},true);</script>", service.ServiceId, gameMod.ModId))
                SetResponse(details.ToString())
            End If

            ' Everything after this line is a plain log write, so success is fixed here.
            exceptionThrown = False
            WriteLog(Resources.AutomationProcesses.Message_GameServiceModInstalled)
        Finally
            If exceptionThrown Then
                WriteDebugLog(Resources.AutomationProcesses.DebugMessage_ErrorOccurredFormat("An error occurred while trying to install the mod"))

                If Not _wc Is Nothing AndAlso _wc.IsBusy Then
                    _wc.Abort()
                    _wc = Nothing
                End If

                ' kill any child processes queued up
                For Each childProcess As Process In ChildProcesses
                    ' Each process has its own Try, so a process that cannot be killed does not
                    ' stop the rest of the loop or the cleanup after it.
                    Try
                        If Not childProcess.HasExited Then
                            childProcess.Kill()
                            childProcess.WaitForExit()
                            childProcess.Dispose()
                        End If
                    Catch
                    End Try
                Next

                ' The one-second pause happens only when there is something to delete.
                If (filesToDelete.Count > 0 Or directoriesToDelete.Count > 0) Then
                    ' Something was written to disk, let's give the OS sleep to release any locks on the file or directory
                    Threading.Thread.Sleep(1000)
                End If

                ' delete files written to disk
                For Each fileName As String In filesToDelete
                    fileInfo = New FileInfo(fileName)
                    If fileInfo.Exists Then
                        WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingFileFormat(fileInfo.FullName))
                        ' The read-only attribute is cleared first so Delete does not fail on
                        ' read-only files.
                        fileInfo.IsReadOnly = False
                        fileInfo.Delete()
                    End If
                Next

                ' delete no longer needed folders
                For Each directoryName As String In directoriesToDelete
                    folderInfo = New DirectoryInfo(directoryName)
                    If folderInfo.Exists Then
                        WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingDirectoryFormat(folderInfo.FullName))
                        _server.FileSystemService.DeleteDirectory(folderInfo.FullName)
                    End If
                Next

                ' A failure while resetting the record is logged rather than thrown, so the
                ' original exception still propagates. If the failure came before the status was
                ' read, serviceStatus is Nothing and the resulting exception is caught here too.
                Try
                    ' do cleanup in case ERROR CHECK was triggered
                    If Not service Is Nothing Then
                        ' inform the engine
                        service.CustomFields(CustomField.ERROR_CHECKING._CUSTOM_AUTOMATION_TASK) = False
                        service.Save()

                        Me.WriteDebugLog("Service record updated to reflect that the automation task has completed.")
                        service.Configure()

                        ' restart if the service was running originally
                        If serviceStatus.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                            ' gameMod may still be Nothing if the failure came before the mod was
                            ' loaded, so an empty name is used in that case.
                            service.Start(String.Format("Finished uninstalling '{0}' mod", If(gameMod Is Nothing, String.Empty, gameMod.Name)))
                        End If
                    End If
                Catch ex As Exception
                    LogManager.WriteError(ex)
                End Try
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Always reads its request from the task arguments and always reports progress at 30, 60, 90
    ''' and 100. The mod's lines and command-line override are undone, the mod is removed from the
    ''' installed list, and only then are the After scripts run.
    ''' </summary>
    Private Sub UnInstallGameMod()
        Dim service As Service, gameMod As GameMod
        Dim variables As XmlField, details As XmlField, result As Integer

        Dim filesToDelete, directoriesToDelete As New List(Of String)
        Dim fileInfo As FileInfo, folderInfo As DirectoryInfo
        Dim serviceStatus As ServiceStatusInfo
        ' Stays True unless every step completes, so the Finally block runs its cleanup on any
        ' exception.
        Dim exceptionThrown As Boolean = True
        service = Nothing
        Try
            ' load install data from instarg
            Dim installData As GameHostingModInstallInfo =
ObjectXml.XmlToObject(Arguments.Arguments, GetType(GameHostingModInstallInfo))

            ' load service
            Dim loadedService As New Service(installData.ServiceId)

            ' validate service is not in use by another task
            ValidateService(loadedService)
            ' As in the install, the record is claimed only after validation succeeds, so a failed
            ' validation leaves another task's ownership untouched.
            service = loadedService

            ' snag mem locking on app data
            service.CustomFields(CustomField.ERROR_CHECKING._CUSTOM_AUTOMATION_TASK) = True
            service.CustomFields(CustomField.TASK_UPDATEID) = Arguments.TaskId
            service.SaveAppDataColumn()

            Me.WriteDebugLog("Service record updated to reflect ownership by this task.")

            ' Unlike the install, there is no wait between claiming the record and reading the
            ' status.
            serviceStatus = service.Status
            result = 0
            Dim gameInfo = New Game(service.GameId)

            ' The same template selection as the install, so the mod is loaded from the template
            ' it was installed from.
            Dim variableTemplateId As Integer = IIf(gameInfo.ModsTemplate > 0, gameInfo.ModsTemplate, gameInfo.GameId)
            gameMod = New GameMod(variableTemplateId, installData.ModId)

            Dim gameUser = New User(service.UserId)
            ' The service is stopped only if it is running and the mod allows restarts. The
            ' restart near the end uses the same test.
            If Not gameMod.DisableRestart AndAlso serviceStatus.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                service.Stop(String.Format("Uninstalling '{0}' mod", gameMod.Name))
            End If

            ScriptManager = New ScriptUtility(New ObjectList(New ObjectBase() {_server, gameInfo, gameUser, _datacenter}))
            ScriptManager.ScriptEngineManager.AddVariable("install" & installData.GetType().Name, installData)
            ScriptManager.ScriptEngineManager.AddVariable("automationProcess", Me)
            ScriptManager.ScriptEngineManager.AddVariable("installDirectory", service.RootDirectory)
            ScriptManager.ScriptEngineManager.AddVariable("mod", gameMod)
            ScriptManager.AddObject(service)

            variables = New XmlField()
            If Not String.IsNullOrEmpty(installData.Variables) Then variables.LoadXml(installData.Variables)
            If variables.GetValue("BrandedText") Is Nothing Then
                variables.SetValue("BrandedText", String.Empty)
            End If
            If variables.GetValue("BrandedTextRestart") Is Nothing Then
                variables.SetValue("BrandedTextRestart", String.Empty)
            End If
            If variables.GetValue("BrandedTextCrashed") Is Nothing Then
                variables.SetValue("BrandedTextCrashed", String.Empty)
            End If
            ' Branded text is built the same way as in the install, with the game text placed
            ' before or after the request text.
            If service.Branded Then
                If gameInfo.GeneralConfig.BrandedTextAtEnd Then
                    variables.SetValue("BrandedText", variables.GetValue("BrandedText", String.Empty).ToString & IIf(gameInfo.GeneralConfig.AddSpaceToBrandedText, " ", String.Empty).ToString & gameInfo.GeneralConfig.BrandedText)
                Else
                    variables.SetValue("BrandedText", gameInfo.GeneralConfig.BrandedText & IIf(gameInfo.GeneralConfig.AddSpaceToBrandedText, " ", String.Empty).ToString() & variables.GetValue("BrandedText", String.Empty).ToString())
                End If
            End If

            ' update progress flag (30%)
            _progress = 30
            UpdateProgress(_progress)

            ' execute event scripts
            Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.BeforeModUninstall))
            ' Before-uninstall scripts always run, and their return value starts the result total.
            result = GameScript.ExecuteEventScripts(ScriptManager.ScriptEngineManager, ServiceEvent.BeforeModUninstall, gameMod.Scripts)

            ' Unlike the install, lines are processed on every uninstall that has add or remove
            ' lines, using the Uninstall event.
            If gameMod.AddLines.Length > 0 Or gameMod.RemoveLines.Length > 0 Then
                UpdateLines(gameMod, service, gameInfo.CustomVariables, AddLineEvent.Uninstall)
            End If

            ' update progress flag (60%)
            _progress = 60
            UpdateProgress(_progress)

            If Not String.IsNullOrEmpty(gameMod.CommandLine) Then
                Dim commandLineKey As String = String.Format("{0}:CommandLine", CustomField.INSTALLED_MODS._CUSTOM)
                ' The override is cleared only if this mod owns it, for example when the stored
                ' value is GAMEMOD_CUSTOM followed by this mod's UniqueModId. An override set by
                ' another mod is left in place.
                If CStr(service.CustomFields(commandLineKey)) = String.Format(CustomField.GAMEMOD_CUSTOM & "{0}",
                                                                        gameMod.UniqueModId) Then
                    service.CustomFields(commandLineKey) = String.Empty
                    service.OverrideCommandLine = False
                End If
            End If

            ' The mod is dropped from the installed list before the After scripts run, so those
            ' scripts see the record without it.
            service.RemoveFromInstallMods(gameMod)

            If gameMod.Scripts.Count > 0 Then
                Me.WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.AfterModUninstall))
                result += GameScript.ExecuteEventScripts(ScriptManager.ScriptEngineManager, ServiceEvent.AfterModUninstall, gameMod.Scripts)
            End If

            If SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Linux AndAlso
               File.Exists(service.Executable) AndAlso
               Not Linux.IsExecutable(service.Executable) Then
                Linux.MakeExecutable(service.Executable)
            End If

            ' The flag is cleared before Save so the saved record is released, and Configure then
            ' works from that saved state.
            service.CustomFields(CustomField.ERROR_CHECKING._CUSTOM_AUTOMATION_TASK) = False
            service.Save()

            Me.WriteDebugLog("Service record updated to reflect that the automation task has completed.")
            service.Configure()

            ' As in the install: on a Linux server, permissions are applied unless every script
            ' returned 0 and LinuxFileName is "GameFile.exe".
            If Not (result = 0 _
                And ((_server.OperatingSystem = Objects.OperatingSystem.Windows _
                And gameMod.WindowsFileName.Equals("GameFile.exe", StringComparison.InvariantCultureIgnoreCase)) _
                Or (_server.OperatingSystem = Objects.OperatingSystem.Linux _
                And gameMod.LinuxFileName.Equals("GameFile.exe", StringComparison.InvariantCultureIgnoreCase)))) _
                AndAlso _server.OperatingSystem = Objects.OperatingSystem.Linux Then
                ApplyGamePermissions(service)
            End If

            ' update progress flag (90%)
            _progress = 90
            UpdateProgress(_progress)

            ' Only a service that this method stopped is started again.
            If Not gameMod.DisableRestart AndAlso serviceStatus.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                Me.WriteDebugLog("Restarting service")
                service.Start(String.Format("Uninstalling '{0}' mod",
                                                     gameMod.Name))
                Me.WriteDebugLog("Restart command SENT to service")
            End If

            ' update progress flag (100%)
            _progress = 100
            UpdateProgress(_progress)

            details = New XmlField()
            details.SetValue("ServiceId", service.ServiceId)
            ' The MVC form of Msg carries ServiceId and ModId. The older form passes only the
            ' ServiceId.
            If installData.MVC Then
                details.SetValue("Msg",
                                            String.Format(
                                                "<script>updateCtrlModal('modinstall',{{'Result':0,'ResultString':'Mod has been uninstalled successfully','ServiceId':{0},'ModId':{1}}},true);</script>",
                                                service.ServiceId, gameMod.ModId))
            Else
                details.SetValue("Msg",
                                            String.Format(
                                                "<script>formModalValidation('modinstall',0,'Mod has been uninstalled successfully','{0}');</script>",
                                                service.ServiceId))
            End If
            details.SetValue("Script",
                                    String.Format(
                                        "<script>updateCtrlModal('modinstall',{{'Result':0,'ResultString':'Mod has been uninstalled successfully','ServiceId':{0},'ModId':{1}}},true);</script>",
                                        service.ServiceId, gameMod.ModId))
            SetResponse(details.ToString())
            ' Cleared only after the response is set, so any earlier exception sends control to
            ' the failure cleanup.
            exceptionThrown = False
            WriteLog(Resources.AutomationProcesses.Message_GameServiceModUninstalled)
        Finally
            If exceptionThrown Then
                WriteDebugLog(Resources.AutomationProcesses.DebugMessage_ErrorOccurredFormat(
"An error occurred while trying to uninstall the mod"))
                If (directoriesToDelete.Count > 0 Or filesToDelete.Count > 0) Then
                    ' Something was written to disk, let's give the OS sleep to release any locks on the file or directory
                    Threading.Thread.Sleep(1000)
                End If

                ' delete files written to disk
                For Each fileName As String In directoriesToDelete
                    fileInfo = New FileInfo(fileName)
                    If fileInfo.Exists Then
                        WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingFileFormat(fileInfo.FullName))
                        fileInfo.IsReadOnly = False
                        fileInfo.Delete()
                    End If
                Next

                ' delete no longer needed folders
                For Each directoryName As String In filesToDelete
                    folderInfo = New DirectoryInfo(directoryName)
                    If folderInfo.Exists Then
                        WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingDirectoryFormat(folderInfo.FullName))
                        _server.FileSystemService.DeleteDirectory(folderInfo.FullName)
                    End If
                Next

                ' A failure while resetting the record is logged rather than thrown, so the
                ' original exception still propagates.
                Try
                    ' do cleanup in case ERROR CHECK was triggered
                    If Not service Is Nothing Then
                        ' inform the engine
                        service.CustomFields(CustomField.ERROR_CHECKING._CUSTOM_AUTOMATION_TASK) = False
                        ' The record is released even when the failure happened partway through,
                        ' so the service is not left marked as owned by this task.
                        service.Save()

                        Me.WriteDebugLog("Service record updated to reflect that the automation task has completed.")
                        service.Configure()

                        ' restart if the service was running originally
                        If serviceStatus.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                            service.Start("Finished uninstalling '{0}' mod")
                        End If
                    End If
                Catch ex As Exception
                    ' Errors here are only logged, so the exception that triggered the cleanup is
                    ' the one the caller sees.
                    LogManager.WriteError(ex)
                End Try
            End If
        End Try
    End Sub

#End Region

End Class
