' Reinstalls or wipes game-server services on a host as a scheduled step, and builds the
' notification mails for install and reinstall events. ReinstallServer reads the task arguments
' and picks one service or all services on a server. For each service that has a configuration
' directory, it does the firewall, account, directory and identity work at once, then queues a
' deferred install, wipe or restart action; the queued actions run together through
' Parallel.Invoke after the loop. The watcher handlers keep the shared knownFiles list in step
' with file-system events under a lock. GetEmailMessages renders templates through the shared
' CurrentScriptUtility, trying the user package owner's templates first, then system defaults,
' then the customer's owner.
Imports System.IO
Imports System.Security.Principal
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Mail
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Scripting
Imports SolneZa.TaskScheduler.ModuleApi
Imports Service = SolneZa.GameHosting.SDK.Objects.Service

Partial Public Class AutomationProcesses
    Inherits StepBase

    ''' <summary>
    ''' Server whose OperatingSystem, UserFilesPath, FileSystemComparison and services drive account
    ''' migration and identity checks; ReinstallServer dereferences it, so it must hold a value
    ''' before that method runs.
    ''' </summary>
    Private _currentServer As SolneZa.GameHosting.SDK.Objects.Server

    ''' <summary>
    ''' Added to the ScriptUtility object list so the folder template can resolve datacenter values
    ''' when a Linux service's root directory is rebuilt.
    ''' </summary>
    Private _serverInfo As Datacenter

    ''' <summary>
    ''' Paths collected by the file-watcher handlers. Each handler locks on the list itself because
    ''' watcher events can arrive on other threads, so the list must be created before any handler
    ''' fires (SyncLock on Nothing throws).
    ''' </summary>
    Private knownFiles As List(Of String)

#Region "Reinstall Server"

    ''' <summary>
    ''' Works in two phases. Firewall, account, directory and identity changes happen serially
    ''' inside the loop, and only the final install, wipe and restart for each service is deferred
    ''' into installSteps. Because the deferred steps start only after the loop, an exception thrown
    ''' in the loop (service manager down, unsupported OS) aborts the run before any install or wipe
    ''' has begun.
    ''' </summary>
    Private Sub ReinstallServer()
        Dim installLock As New Object
        Dim failedCount As Integer = 0

        ' Checked first so that no account, directory or firewall change is made when services
        ' cannot be controlled.
        If Not SolneZa.SDK.Utility.IsServiceManagerRunning Then
            Throw New InvalidOperationException(Resources.AutomationProcesses.Message_ServiceManagerIsNotRunning)
        End If

        If System.IO.File.Exists("conf.xml") Then
            '获取文件中的数据
            Dim xf As New SolneZa.SDK.Database.XmlField
            ' Reads conf.xml relative to the process working directory; a missing key yields the
            ' False default.
            xf.LoadFromFile("conf.xml")
            Dim disableVirtualServerUser As Boolean = CBool(xf.GetValue("DisableVirtualServerUser", False))
        End If
        If _currentServer.DisableVirtualServerUser Then
        End If
        ' The task arguments are an XML field set; ServerId is used only when no ServiceId
        ' argument is given.
        Dim xField As New SolneZa.SDK.Database.XmlField(Arguments.Arguments)
        Dim serverId As Integer = CInt(xField("ServerId"))
        Dim switchAccount As Boolean = CBool(xField("SwitchAccount"))
        ' Firewall rules are honoured only when this host runs Windows, whatever the argument
        ' says.
        Dim configureFirewall As Boolean = CBool(xField("ConfigureFirewall")) And SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows
        ' Counts services skipped because they have no configuration directory, and drives the
        ' progress percentage.
        Dim aall As Integer = 0
        Dim installSteps As New List(Of Action)
        Dim serviceList As ObjectList
        ' A ServiceId argument narrows the run to that one service; otherwise every service on
        ' ServerId is processed and the count is printed.
        If xField.HasValue("ServiceId") Then
            serviceList = New ObjectList
            serviceList.Add(New Service(CInt(xField("ServiceId"))))
        Else
            serviceList = Service.GetServicesByServerId(serverId)
            Console.WriteLine(Resources.AutomationProcesses.Message_FoundServicesOnServerFormat, serviceList.Count, serverId)
        End If
        For Each svc As Service In serviceList
            WriteLog(Resources.AutomationProcesses.Message_VerifyingServiceFormat(svc.ConnectionInfo))

            ' With OnlyRestoreIfOffline, a service marked Running is queried through its game's
            ' query protocol. If the query confirms it is running, the service is skipped
            ' entirely: no firewall, account or install step. Query exceptions are swallowed, so a
            ' failed query falls through to normal processing, and games without a query protocol
            ' are never skipped.
            If CBool(xField.GetValue("OnlyRestoreIfOffline", False)) AndAlso svc.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                Dim queryGame As New Game(svc.GameId)
                Try
                    If Not String.IsNullOrEmpty(queryGame.QueryProtocol) Then
                        Dim existingProcessResults = SolneZa.GameHosting.SDK.GameMonitor.ServerQuery.GetQueryResults(SolneZa.SDK.Objects.Server.GetServerFromCache(svc.ServerId), queryGame, svc)
                        If existingProcessResults.Running Then
                            WriteLog(String.Format(Resources.AutomationProcesses.ServiceAlreadyRunningFormat, svc.ConnectionInfo))
                            Continue For
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If

            ' Need to make sure to add a windows firewall rule for the current Service
            If configureFirewall Then
                Dim firewallServer As SolneZa.SDK.Objects.Server = SolneZa.SDK.Objects.Server.GetServerFromCache(svc.ServerId)
                ' The rule is added only when the service's own server has the Windows firewall
                ' enabled, and it covers the executable, the IP address and all of the service's
                ' ports.
                If firewallServer.WindowsFirewallEnabled Then SolneZa.SDK.Misc.WindowsFirewall.AddAllowedProgramAndPorts(svc.Executable, svc.IpAddress, svc.GetAllPorts(), svc.ConnectionInfo)
            End If

            ' Configure the current Service if the Service's Status is set to '-1'
            If svc.Status.ServiceStatus = -1 Then svc.Configure()

            ' Builds the per-service configuration directory from a resource format and the
            ' ServiceId. Whether it exists decides between full processing and merely counting the
            ' service as skipped.
            Dim serviceDir As String = String.Format(Resources.AutomationProcesses.CurrentDir_GameServerConfigurationDir_VirtualServerId, svc.ServiceId)

            If Directory.Exists(serviceDir) Then
                ' This file's Username is read up to three times: before the account switch, after
                ' it, and again to restore the runtime identity.
                Dim gameServerConfXMLFile As String = Path.Combine(serviceDir, "service.conf.xml")
                ' Handle User account stuff
                If switchAccount Then
                    ' Read the username that was configured before switching the account.
                    Dim oldUsername As String = String.Empty
                    ' Stays empty when the file is absent, so any non-empty new name then counts
                    ' as a change.
                    If System.IO.File.Exists(gameServerConfXMLFile) Then
                        Dim xf As New SolneZa.SDK.Database.XmlField
                        xf.LoadFromFile(gameServerConfXMLFile)
                        oldUsername = CStr(xf("Username"))
                    End If

                    ConfigureGameServerAccount(svc.Identity, svc, False)
                    svc.Configure()

                    ' At this point the service application data file will have switched to the new account when we re-ran "ConfigureGameServerAccount" above.
                    ' Therefore it will not be possible to read the correct old admin name from the application data file.
                    ' 此时顺序，在上面的 ConfigureGameServerAccount 函数执行后，新的应用程序已经读入。
                    Dim newUsername As String = String.Empty
                    If System.IO.File.Exists(gameServerConfXMLFile) Then
                        Dim xf As New SolneZa.SDK.Database.XmlField
                        xf.LoadFromFile(gameServerConfXMLFile)
                        newUsername = CStr(xf("Username"))
                    End If

                    ' Migration and old-account cleanup run only when the configured username
                    ' actually changed.
                    If newUsername <> oldUsername Then

                        Select Case _currentServer.OperatingSystem
                            Case SolneZa.SDK.Objects.OperatingSystem.Windows
                                ' Moving to the configured admin account clears the run-as
                                ' credentials and persists them at once with SaveAppDataColumn.
                                If newUsername = SolneZa.SDK.Utility.GetDatabaseValue("User_AdministratorUsername") Then
                                    ' Switching from a dynamic account to the default Windows admin account.
                                    svc.RunAsUserName = String.Empty
                                    svc.RunAsUserPassword = String.Empty
                                    ' The old account is deleted only when its name equals the
                                    ' per-service name built from the admin username and
                                    ' ServiceId, compared with the server's file-system
                                    ' comparison, and only when the account still exists. Shared
                                    ' or custom accounts therefore survive.
                                    svc.SaveAppDataColumn()
                                ElseIf (String.Format(Resources.AutomationProcesses.Template_AdministratorUsername, SolneZa.SDK.Utility.GetDatabaseValue("User_AdministratorUsername"), svc.ServiceId).Equals(oldUsername, _currentServer.FileSystemComparison)) AndAlso (SolneZa.SDK.Misc.Windows.AccountExists(oldUsername)) Then
                                    ' Deleting the old account if the current OperatingSystem = Windows
                                    SolneZa.SDK.Misc.Windows.DeleteAccount(oldUsername, String.Format("Removing user {0} for service: {1}", oldUsername, svc.ServiceId))
                                    ' Using net.exe to delete the profile from when the account was created.
                                    Using proc As New Process
                                        proc.StartInfo.FileName = "net.exe"
                                        proc.StartInfo.Arguments = String.Format("user {0} /del", oldUsername)
                                        proc.Start()
                                        ' Blocks until net.exe finishes, so later steps do not
                                        ' overlap the account removal; its exit code is not
                                        ' checked.
                                        proc.WaitForExit()
                                    End Using
                                End If

                            Case SolneZa.SDK.Objects.OperatingSystem.Linux
                                ' Credentials cleared here are persisted by the svc.Save below,
                                ' which runs whenever newUsername is non-empty, as it is in this
                                ' case.
                                If newUsername = SolneZa.SDK.Utility.GetDatabaseValue("User_RootOrUsername") Then
                                    'Switching from a dynamic account to the default root account or a static Admin account (if using same account).
                                    svc.RunAsUserName = String.Empty
                                    svc.RunAsUserPassword = String.Empty
                                End If

                                ' Make sure that the Linux name is defined for root accounts since we need it to fix the home directory path.
                                If String.IsNullOrEmpty(newUsername) AndAlso SolneZa.SDK.Misc.Linux.IsRoot Then
                                    ' Without this, a root process with no configured name would
                                    ' skip the path migration below.
                                    newUsername = Resources.AutomationProcesses.Name_RootAccount
                                End If

                                If Not String.IsNullOrEmpty(newUsername) Then
                                    ' Store away old DataCenter information.
                                    Dim oldRootDirectory As String = svc.RootDirectory
                                    ' The previous user files path is taken from the
                                    ' DCUserFilesPath custom field with trailing slashes removed,
                                    ' for example "/home/gs1/" becomes "/home/gs1". When that
                                    ' field is empty, the server's UserFilesPath is used instead.
                                    Dim oldUserFilesPath As String = CStr(svc.CustomFields("DCUserFilesPath")).TrimEnd("/"c)
                                    If String.IsNullOrEmpty(oldUserFilesPath) Then
                                        oldUserFilesPath = _currentServer.UserFilesPath.TrimEnd("/"c)
                                    End If
                                    ' Get the new correct DataCenter information based on the new admin Linux name 寻找新的数据中心信息基于新的linux主目录 
                                    Dim newUserFilesPath As String
                                    ' The root account keeps the server's UserFilesPath; any other
                                    ' account moves to its Linux home directory.
                                    If newUsername = Resources.AutomationProcesses.Name_RootAccount Then
                                        newUserFilesPath = _currentServer.UserFilesPath
                                    Else
                                        newUserFilesPath = SolneZa.SDK.Misc.Linux.GetUserHome(newUsername)
                                        WriteDebugLog(String.Format(Resources.AutomationProcesses.GetUserHome_UsernameHome, newUsername, newUserFilesPath))
                                    End If
                                    ' Recreate the service paths based on the new user files path
                                    Dim serviceGame As New Game(svc.GameId)
                                    Dim serviceUser As New SolneZa.SDK.Objects.User(svc.UserId)
                                    ' Replaces the shared CurrentScriptUtility with one holding
                                    ' the server, game, user, datacenter, this task and the new
                                    ' UserFilesPath, so the folder template resolves against the
                                    ' new home. GetEmailMessages later renders mails through the
                                    ' same shared instance.
                                    CurrentScriptUtility = New ScriptUtility(New ObjectList(New ObjectBase() {_currentServer, serviceGame, serviceUser, _serverInfo}))
                                    CurrentScriptUtility.ScriptEngineManager.AddVariable(Resources.ScriptVariables.CurrentTask, Me)
                                    CurrentScriptUtility.ScriptEngineManager.AddVariable(Resources.ScriptVariables.UserFilesPath, newUserFilesPath)
                                    CurrentScriptUtility.AddObject(svc)
                                    ' Root is the new user files path joined with the evaluated
                                    ' folder template, for example "/home/gs2" plus "games/42"
                                    ' gives "/home/gs2/games/42". The working directory and
                                    ' executable are rebuilt relative to it.
                                    svc.RootDirectory = System.IO.Path.Combine(newUserFilesPath, CStr(CurrentScriptUtility.ProcessDynamicValues(serviceGame.CustomVariables, svc.Variables, _currentServer.FolderTemplate, True)))
                                    svc.WorkingDirectory = System.IO.Path.Combine(svc.RootDirectory, serviceGame.Paths.RelativeWorkingDir)
                                    svc.Executable = System.IO.Path.Combine(svc.RootDirectory, serviceGame.Paths.RelativeExecutable)
                                    ' Make sure that the new root directory exists. 确保新的目录已经创建
                                    If Not Directory.Exists(svc.RootDirectory) Then
                                        Directory.CreateDirectory(svc.RootDirectory)
                                        ' Only a newly created directory gets the new owner; an
                                        ' existing one keeps its owner.
                                        SolneZa.SDK.Misc.Linux.SetDirectoryOwner(svc.RootDirectory, newUsername, False)
                                    End If
                                    ' Moving files to the new directory if the old and new directory isn't the same.
                                    If oldRootDirectory <> svc.RootDirectory Then
                                        WriteDebugLog(String.Format(Resources.AutomationProcesses.OldNewDirectory_Copy_OldNewDirectory, oldRootDirectory, svc.RootDirectory))
                                        ' Files are moved before Save and Configure, so the
                                        ' reconfiguration finds them in the new location.
                                        MoveAndOverwriteDirectory(oldRootDirectory, svc.RootDirectory, False)
                                    End If

                                    ' Storing away the user files path in the service custom fields 保存最重要的信息到服务的自定义字段
                                    svc.CustomFields("DCUserFilesPath") = newUserFilesPath
                                    ' Persists the new paths, DCUserFilesPath and any cleared
                                    ' credentials before the service is configured again.
                                    svc.Save()

                                    ' Re-run the configuration of this service after its Linux name and home directory have changed.
                                    svc.Configure()

                                    ' Delete the empty directories left over below the old user files path.
                                    If Not String.IsNullOrEmpty(oldUserFilesPath) Then
                                        Dim oldParent As String = Path.GetDirectoryName(oldRootDirectory.TrimEnd("/"c))
                                        ' Cleanup happens only when the old parent lies below the
                                        ' old user files path and is not that path itself. For
                                        ' example, old root "/home/gs1/games/42" has parent
                                        ' "/home/gs1/games", and empty directories are then
                                        ' removed from there up to "/home/gs1".
                                        If oldParent.StartsWith(oldUserFilesPath) And oldUserFilesPath <> oldParent Then
                                            _currentServer.FileSystemService.DeleteEmptyDirectoryStructure(oldParent, oldUserFilesPath)
                                        End If
                                    End If

                                End If

                                ' Same deletion rule as on Windows, built from the
                                ' root-or-username setting; no separate profile removal step runs
                                ' here.
                                If String.Format(Resources.AutomationProcesses.Template_AdministratorUsername, SolneZa.SDK.Utility.GetDatabaseValue("User_RootOrUsername"), svc.ServiceId).Equals(oldUsername, _currentServer.FileSystemComparison) AndAlso SolneZa.SDK.Misc.Linux.AccountExists(oldUsername) Then
                                    ' Deleting the old account if the current OperatingSystem = Linux
                                    SolneZa.SDK.Misc.Linux.DeleteAccount(oldUsername, String.Format("Removing user {0} for service: {1}", oldUsername, svc.ServiceId))
                                End If

                            Case Else
                                ' Thrown inside the loop, so services already processed keep their
                                ' account changes while no queued install step ever runs.
                                Throw New NotImplementedException(_currentServer.OperatingSystem.ToString)
                        End Select
                    End If
                End If

                ' The service may be running, so we will need to take note and start it later
                Dim stopped As Boolean = (svc.Status.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running)

                ' Only a service that was running is stopped here, and only that service is
                ' restarted by its queued step.
                If stopped Then
                    svc.Stop("Reinstall.")
                End If

                ' Retrieve the current runtime identity of the service
                Dim identity As String = Nothing
                ' Both values stay Nothing when service.conf.xml is missing.
                Dim credPwd As String = Nothing
                If System.IO.File.Exists(gameServerConfXMLFile) Then
                    Dim xf As New SolneZa.SDK.Database.XmlField
                    xf.LoadFromFile(gameServerConfXMLFile)
                    identity = CStr(xf("Username"))
                    ' A per-identity app<name>.tca file in the working directory takes precedence;
                    ' its password key is "User_" plus the OS name, such as "User_Linux".
                    ' Otherwise the service's Password is used, where an empty value yields an
                    ' empty string, so credPwd is no longer Nothing.
                    If System.IO.File.Exists(String.Format("app{0}.tca", identity)) Then
                        Dim xfx As New SolneZa.SDK.Database.XmlField
                        xfx.LoadFromFile(String.Format("app{0}.tca", identity))
                        credPwd = SolneZa.SDK.Security.Encryption.DecryptString128Bit(CStr(xfx.GetValue("User_" & _currentServer.OperatingSystem.ToString)))
                    ElseIf String.IsNullOrEmpty(CStr(xf.GetValue("Password"))) Then
                        credPwd = String.Empty
                    Else
                        credPwd = SolneZa.SDK.Security.Encryption.DecryptString128Bit(CStr(xf.GetValue("Password")))
                    End If
                End If

                If String.IsNullOrEmpty(identity) Then
                    Select Case _currentServer.OperatingSystem
                        Case SolneZa.SDK.Objects.OperatingSystem.Windows
                            ' Falls back to the process account with any domain prefix removed,
                            ' for example "HOST\gsuser" becomes "gsuser". On Linux, only a root
                            ' process gets a fallback name.
                            identity = WindowsIdentity.GetCurrent.Name
                            If identity.IndexOf("\") <> -1 Then
                                identity = identity.Split("\"c)(1)
                            End If
                        Case SolneZa.SDK.Objects.OperatingSystem.Linux
                            ' Make sure that name is defined for root accounts.
                            If SolneZa.SDK.Misc.Linux.IsRoot Then identity = Resources.AutomationProcesses.Name_RootAccount
                    End Select
                End If

                Dim identityExists As Boolean
                ' Needs both values. Without service.conf.xml, credPwd stays Nothing even when a
                ' fallback identity was found, so identityExists remains False.
                If identity IsNot Nothing And credPwd IsNot Nothing Then
                    Select Case _currentServer.OperatingSystem
                        Case SolneZa.SDK.Objects.OperatingSystem.Windows
                            SolneZa.SDK.Misc.Windows.AccountExists(identity)
                            ' True only when the identity equals the configured default admin or
                            ' root name under the server's file-system comparison.
                            identityExists = SolneZa.SDK.Utility.GetDatabaseValue("User_AdministratorUsername").Equals(identity, _currentServer.FileSystemComparison)
                        Case SolneZa.SDK.Objects.OperatingSystem.Linux
                            SolneZa.SDK.Misc.Linux.AccountExists(identity)
                            identityExists = SolneZa.SDK.Utility.GetDatabaseValue("User_RootOrUsername").Equals(identity, _currentServer.FileSystemComparison)
                        Case Else
                            Throw New NotImplementedException(_currentServer.OperatingSystem.ToString)
                    End Select
                End If

                If identityExists Then
                    ' The default account is configured through ConfigureGameAccount; any other
                    ' non-empty identity is configured as a custom account with its password.
                    _currentServer.GameHostingUtilitiesService.ConfigureGameAccount()
                Else
                    If Not String.IsNullOrEmpty(identity) Then
                        ' Don't configure the account if the account is set to Administrator, this would set the dynamic password
                        If identity <> "Administrator" Then
                            _currentServer.GameHostingUtilitiesService.ConfigureCustomGameAccount(identity, credPwd, String.Empty)
                        End If
                    End If
                End If

                ' The closure captures xField, svc and stopped; stopped is declared inside the
                ' loop body, so each queued step keeps its own value.
                installSteps.Add(Sub()
                                     ' Priority order: Reinstall installs and saves; otherwise
                                     ' Clean wipes; otherwise a BeforeArguments value containing
                                     ' CLEANSERVER wipes. When none match, the step only restarts
                                     ' a previously running service.
                                     If xField.GetValue("Reinstall", False) Then
                                         svc.Install()
                                         svc.Save()
                                     ElseIf xField.GetValue("Clean", False) = True Then
                                         svc.Wipe(xField)
                                     ElseIf xField.GetValue("BeforeArguments", String.Empty).Contains("CLEANSERVER") Then
                                         svc.Wipe(xField)
                                     End If
                                     If stopped Then
                                         svc.Start("Reinstall.")
                                     End If
                                 End Sub)
            Else
                aall += 1
                ' Progress counts only skipped services. For example, 1 skipped service out of 4
                ' reports 25.
                UpdateProgress(Math.Round((aall / serviceList.Count) * 100, 0))
            End If
        Next

        ' Concurrency is read from MaxInstallStepThreads, forced to 1 on Windows so steps run one
        ' after another, and defaults to 3 when unset. A non-numeric setting makes CInt throw.
        Dim installThreads As String = SolneZa.SDK.Utility.AppSettings.Get("MaxInstallStepThreads")
        If SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows Then
            installThreads = "1"
        End If

        If String.IsNullOrEmpty(installThreads) Then
            installThreads = "3"
        End If

        ' Waits for every step; exceptions thrown by steps surface together as an
        ' AggregateException after all steps have finished.
        Parallel.Invoke(New ParallelOptions() With {.MaxDegreeOfParallelism = CInt(installThreads)}, installSteps.ToArray)
        If failedCount > 0 Then
            Throw New Exception("Failed to Reinstall")
        End If
    End Sub

#End Region

#Region "File Watchers"

    Private Sub FileChangeWatch()
    End Sub

    ''' <summary>
    ''' Routes messages to the base class's WriteLog.
    ''' </summary>
    Private Sub LogMessage(message As String)
        MyBase.WriteLog(message)
    End Sub

    Private Sub FileCreated(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs)
        ' A new file is created. Add to knownFiles if not already there.
        SyncLock knownFiles
            ' Records the path only if the file still exists when the event is handled and is not
            ' already listed, so a file created and then removed quickly is never recorded.
            If File.Exists(e.FullPath) And Not knownFiles.Contains(e.FullPath) Then
                knownFiles.Add(e.FullPath)
            End If
        End SyncLock
    End Sub

    Private Sub FileChanged(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs)
        ' Deletions are left to FileDeleted; a change to a file created before watching began
        ' still gets it listed.
        If e.ChangeType <> System.IO.WatcherChangeTypes.Deleted Then
            ' A file has changed: Add to knownFiles if not existing
            SyncLock knownFiles
                If File.Exists(e.FullPath) And Not knownFiles.Contains(e.FullPath) Then
                    knownFiles.Add(e.FullPath)
                End If
            End SyncLock
        End If
    End Sub

    Private Sub FileDeleted(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs)
        ' Remove from knownFiles if involved
        SyncLock knownFiles
            ' Removing a path that was never listed is a no-op.
            If knownFiles.Contains(e.FullPath) Then
                knownFiles.Remove(e.FullPath)
            End If
        End SyncLock
    End Sub

    Private Sub FileRenamed(ByVal sender As Object, ByVal e As System.IO.RenamedEventArgs)
        ' Handle renames - Remove the old name and add the new name to knownFiles
        SyncLock knownFiles
            ' Remove from knownFiles if involved
            If knownFiles.Contains(e.OldFullPath) Then
                ' A rename drops the old path and adds the new one only if the renamed file still
                ' exists.
                knownFiles.Remove(e.OldFullPath)
            End If

            ' Add new name to knownFiles
            If File.Exists(e.FullPath) And Not knownFiles.Contains(e.FullPath) Then
                knownFiles.Add(e.FullPath)
            End If

        End SyncLock
    End Sub

#End Region

    ''' <summary>
    ''' Returns zero or more rendered messages for an event: user messages are addressed to the
    ''' customer, while the admin message gets no recipient here. Event types 1 and 2 use the
    ''' install template keys, 11 and 12 use the reinstall keys, 13 and 14 have no keys, and any
    ''' other value throws.
    ''' </summary>
    Private Function GetEmailMessages(targetGame As Game, targetService As SolneZa.GameHosting.SDK.Objects.Service, customer As SolneZa.SDK.Objects.User, eventType As Integer) As List(Of SolneZa.SDK.Mail.MailMessage)
        Dim emailCollection As New List(Of SolneZa.SDK.Mail.MailMessage)
        Dim emailTemplateSent As Boolean = False
        Dim userPackage As SolneZa.SDK.Objects.UserPackage = Nothing
        Dim adminUserId As Integer = 0

        ' The package owner becomes the admin whose templates are searched first; without a
        ' package, adminUserId stays 0.
        If targetService.UserPackageId > 0 Then
            userPackage = New SolneZa.SDK.Objects.UserPackage(targetService.UserPackageId)
            adminUserId = userPackage.UserId
        End If

        Dim userTemplateKey As String = String.Empty
        Dim adminTemplateKey As String = String.Empty
        Select Case eventType
            Case 1, 2
                userTemplateKey = targetGame.MailTemplates.InstallUserTemplateId
                adminTemplateKey = targetGame.MailTemplates.InstallAdminTemplateId
            Case 11, 12
                userTemplateKey = targetGame.MailTemplates.ReinstallUserTemplateId
                adminTemplateKey = targetGame.MailTemplates.ReinstallAdminTemplateId
            Case 13, 14
                ' No template in xml file.
            Case Else
                Throw New NotImplementedException(String.Format(Resources.AutomationProcesses.MessageFormat_EventTypeNotSupported, eventType))
        End Select

        Dim mailTemplates As ObjectList = Nothing
        ' Templates load only when at least one key is set. The admin's templates come first and
        ' the system defaults are appended. When both keys are empty, mailTemplates stays Nothing,
        ' and the lookups below are never reached.
        If Not String.IsNullOrEmpty(userTemplateKey) Or Not String.IsNullOrEmpty(adminTemplateKey) Then
            If adminUserId > 0 Then
                mailTemplates = CustomMailTemplate.GetCustomMailTemplatesBasedOnId(adminUserId, Resources.AutomationProcesses.MailModuleId, eventType)
                Dim defaults As ObjectList = CustomMailTemplate.GetCustomMailTemplatesBasedOnId(SolneZa.SDK.Security.SecurityManager.SystemUserId, Resources.AutomationProcesses.MailModuleId, eventType)
                For Each tmpl As CustomMailTemplate In defaults
                    mailTemplates.Add(tmpl)
                Next
            Else
                mailTemplates = CustomMailTemplate.GetCustomMailTemplatesBasedOnId(SolneZa.SDK.Security.SecurityManager.SystemUserId, Resources.AutomationProcesses.MailModuleId, eventType)
            End If
        End If

        If Not String.IsNullOrEmpty(userTemplateKey) Then
            ' Set as soon as a key exists, even if no message results, so the owner fallbacks
            ' below run only when the game defines neither key.
            emailTemplateSent = True
            Dim userTemplate As CustomMailTemplate = Nothing
            If userPackage IsNot Nothing Then
                ' Try searching for a template in the user package first.
                Dim keyParts As String() = userTemplateKey.Split("#"c)
                ' Keys are '#'-separated with a user id in the third field, which is replaced by
                ' the package owner's id. For example, "a#b#7#c" becomes "a#b#12#c" for owner 12.
                ' A key with fewer than three fields throws here.
                keyParts(2) = CStr(userPackage.UserId) ' Override the user id to the user package current user id.
                Dim userKey As String = String.Join("#", keyParts)
                userTemplate = mailTemplates.FindByUniqueKey(userKey)
            End If

            If userTemplate Is Nothing Then
                ' If it is not found on the user packages user then search for the defaults.
                userTemplate = mailTemplates.FindByUniqueKey(userTemplateKey)
            End If

            ' A message is built only from an enabled template whose MailTemplate is valid, using
            ' the company info of the template's owner.
            If userTemplate IsNot Nothing AndAlso userTemplate.Enabled Then
                Dim mt As SolneZa.SDK.Mail.MailTemplate = userTemplate.Template
                If mt.IsValid Then
                    Dim company As New CompanyInfo(userTemplate.UserId)
                    Dim mailMessage1 As SolneZa.SDK.Mail.MailMessage = CurrentScriptUtility.ProcessDynamicMailTemplate(company, targetGame.CustomVariables, targetService.Variables, mt, True)
                    ' User-facing mails go to the customer.
                    mailMessage1.AddTo(customer)
                    emailCollection.Add(mailMessage1)
                End If
            End If
        End If

        If Not String.IsNullOrEmpty(adminTemplateKey) Then
            emailTemplateSent = True

            Dim adminTemplate As CustomMailTemplate = Nothing
            If userPackage IsNot Nothing Then
                ' Try searching for an admin template in the user package first.
                Dim keyParts As String() = adminTemplateKey.Split("#"c)
                keyParts(2) = CStr(userPackage.UserId) ' Override the user id to the user package current user id.
                Dim userKey As String = String.Join("#", keyParts)
                adminTemplate = mailTemplates.FindByUniqueKey(userKey)
            End If

            ' This block executes when the user has no user package or has a package but with no configured admin template.
            If adminTemplate Is Nothing Then
                adminTemplate = mailTemplates.FindByUniqueKey(adminTemplateKey)
            End If

            ' Same rule as the user template; the rendered admin message has no recipient added
            ' here.
            If adminTemplate IsNot Nothing AndAlso adminTemplate.Enabled Then
                Dim mt As SolneZa.SDK.Mail.MailTemplate = adminTemplate.Template
                If mt.IsValid Then
                    Dim company As New CompanyInfo(adminTemplate.UserId)
                    Dim mailMessage2 As SolneZa.SDK.Mail.MailMessage = CurrentScriptUtility.ProcessDynamicMailTemplate(company, targetGame.CustomVariables, targetService.Variables, mt, True)
                    emailCollection.Add(mailMessage2)
                End If
            End If
        End If

        ' Both fallbacks look up the template of the customer's owner by module id and event type.
        ' Only the package-less branch sets emailTemplateSent and passes True to the renderer; the
        ' package branch passes False.
        If targetService.UserPackageId = 0 Then
            ' Since the virtual user's owner is root, the templates configured under root are the default ones.
            ' When a root template is not found for the installation/reinstallation scenario then the default is returned.
            If Not emailTemplateSent Then
                Dim cmt As New CustomMailTemplate(Resources.AutomationProcesses.MailModuleId, eventType, customer.OwnerId)
                Dim mt As SolneZa.SDK.Mail.MailTemplate = cmt.Template
                ' Uses non-short-circuit And, so mt.IsValid is evaluated even for a disabled
                ' template.
                If cmt.Enabled And mt.IsValid Then
                    emailTemplateSent = True
                    Dim company As New CompanyInfo(cmt.UserId)
                    Dim mailMessage3 As SolneZa.SDK.Mail.MailMessage = CurrentScriptUtility.ProcessDynamicMailTemplate(company, targetGame.CustomVariables, targetService.Variables, mt, True)
                    mailMessage3.AddTo(customer)
                    emailCollection.Add(mailMessage3)
                End If
            End If
        Else
            ' This code below executes when a template was not found for the allocated user package.
            ' Fallback is on the template of the customer's owner.
            If Not emailTemplateSent Then
                Dim cmt As New CustomMailTemplate(Resources.AutomationProcesses.MailModuleId, eventType, customer.OwnerId)
                Dim mt As SolneZa.SDK.Mail.MailTemplate = cmt.Template
                If cmt.Enabled And mt.IsValid Then
                    Dim company As New CompanyInfo(cmt.UserId)
                    Dim mailMessage4 As SolneZa.SDK.Mail.MailMessage = CurrentScriptUtility.ProcessDynamicMailTemplate(company, targetGame.CustomVariables, targetService.Variables, mt, False)
                    mailMessage4.AddTo(customer)
                    emailCollection.Add(mailMessage4)
                End If
            End If
        End If

        ' May be empty when no template matches or every match is disabled or invalid.
        Return emailCollection
    End Function

End Class
