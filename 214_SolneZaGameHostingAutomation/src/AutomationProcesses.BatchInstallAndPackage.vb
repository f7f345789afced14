' Runs batch work for one game server: installing a mod or an update on every service of one game,
' building an update package from the files a Steam download writes, and enforcing service
' ownership, disk quota and folder permissions. The batch methods deserialize their arguments from
' the step's Arguments XML, filter the server's services by game id, hand each service to
' InstallGameMod or InstallGameUpdate, and report progress as the share of targets processed. Each
' batch method ends by setting an empty XmlField as the response. CreateUpdatePackage shares
' _fileWatcher and _packagedFiles for one run and clears both in its Finally block.
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.Helper.Quotas
Imports SolneZa.SDK.Database
Imports SolneZa.TaskScheduler.ModuleApi
Imports GameHostingAutomation = SolneZa.GameHosting.SDK.Automation
Imports SdkMisc = SolneZa.SDK.Misc
Imports SdkObjects = SolneZa.SDK.Objects
Imports ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus
Imports Utility = SolneZa.SDK.Utility

Partial Public Class AutomationProcesses
    Inherits StepBase

#Region "Members"

    ''' <summary>
    ''' Server whose services, paths and operating system every method here reads; it is
    ''' dereferenced without a null check, so it must be set before any of them run.
    ''' </summary>
    Private _gameServer As Server

    ''' <summary>
    ''' Set to True only just before the single shared update install in InstallBatchUpdate; the
    ''' per-service mod and update loops set it to False first.
    ''' </summary>
    Private _updatingMods As Boolean

    ''' <summary>
    ''' Full paths that CreateUpdatePackage treats as the files the download touched; rewritten in
    ''' place to paths relative to the game files folder before compression, and reset to Nothing
    ''' when that method ends.
    ''' </summary>
    Private _packagedFiles As List(Of String)

#End Region

#Region "Methods"

    ''' <summary>
    ''' Recursive total of file lengths under the folder, where any file whose first 16 bytes are
    ''' all zero counts as 0. For example, a 1000-byte file beginning with 16 zero bytes plus a
    ''' 200-byte text file gives 200.
    ''' </summary>
    Private Function GetFolderSize(folderPath As String) As Long
        Dim folder As New DirectoryInfo(folderPath)
        Return folder.EnumerateFiles("", SearchOption.AllDirectories).Sum(Function(item As FileInfo) CLng(IIf(IsEmptyFile(item), 0, item.Length)))
    End Function

    ''' <summary>
    ''' Inspects at most the first 16 bytes and returns False at the first nonzero one. Bytes the
    ''' read did not fill stay zero, so an empty file or a short all-zero file counts as empty. An
    ''' IOException, such as a file that cannot be opened, also yields True; other exceptions
    ''' propagate.
    ''' </summary>
    Private Function IsEmptyFile(target As FileInfo) As Boolean
        Dim header As Byte()
        Try
            header = New Byte(15) {}
            ' FileShare.ReadWrite lets the check read files that another process still holds open
            ' for writing.
            Using input As Stream = File.Open(SdkMisc.Windows.AddSupportForLongPath(target.FullName), FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                input.Read(header, 0, header.Length)
                For index As Integer = 0 To header.Length - 1
                    If header(index) <> 0 Then
                        Return False
                    End If
                Next
                input.Close()
            End Using
        Catch ex As IOException
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Installs one mod on every service of the batch's game that lacks it. The mod is looked up
    ''' under the game's ModsTemplate when that is positive, otherwise under the game's own id:
    ''' ModsTemplate 7 gives GameMod(7, ModId), while 0 gives GameMod(GameId, ModId). Games with
    ''' CreateSymlink set are rejected before any service is touched.
    ''' </summary>
    Private Sub InstallBatchMod()
        Dim batchInfo As GameHostingAutomation.GameHostingBatchModInstallInfo = CType(SdkMisc.ObjectXml.XmlToObject(Arguments.Arguments, GetType(GameHostingAutomation.GameHostingBatchModInstallInfo)), GameHostingAutomation.GameHostingBatchModInstallInfo)
        Dim services As SdkObjects.ObjectList = Service.GetServicesByServerId(_gameServer.ServerId)
        Dim targets As New SdkObjects.ObjectList()
        Dim targetGame As New Game(batchInfo.GameId)
        Dim selectedMod As New GameMod(CInt(IIf(targetGame.ModsTemplate > 0, targetGame.ModsTemplate, targetGame.GameId)), batchInfo.ModId)
        If targetGame.CreateSymlink Then
            Throw New NotImplementedException("")
        End If

        For Each current As Service In services
            If current.GameId = batchInfo.GameId Then
                targets.Add(current)
            End If
        Next

        _updatingMods = False
        Dim count As Integer = 0
        For Each current As Service In targets
            ' Services that already have the mod are skipped but still counted, so the final
            ' progress still reaches 100. With 4 targets, the third one reports Math.Round(3 / 4 *
            ' 100) = 75 whichever branch it takes.
            If current.InstalledMods.Contains(selectedMod.UniqueModId) Then
                count += 1
                Dim progress As Short = CShort(Math.Round(count / targets.Count * 100, 0))
                WriteLog(Resources.AutomationProcesses.Message_ModAlreadyInstalledFormat(current.ConnectionInfo), progress)
            Else
                Dim modInfo As New GameHostingAutomation.GameHostingModInstallInfo()
                modInfo.ServiceId = current.ServiceId
                modInfo.ModId = batchInfo.ModId
                ' Each install gets an empty variables document; a failing InstallGameMod ends the
                ' batch, and services already handled keep their mod.
                modInfo.Variables = New XmlField().ToString()
                InstallGameMod(modInfo, True, False)
                count += 1
                Dim progress As Short = CShort(Math.Round(count / targets.Count * 100, 0))
                UpdateProgress(progress)
            End If
        Next

        Dim response As New XmlField()
        SetResponse(response.ToString())
    End Sub

    ''' <summary>
    ''' Picks one of two strategies from the game's CreateSymlink flag. With symlinks, every
    ''' matching service is stopped, the update is installed once on the first one (the master), the
    ''' others only get InstalledUpdate recorded, and services that were running are restarted.
    ''' Without symlinks, services are filtered by their current update and each one gets its own
    ''' install.
    ''' </summary>
    Private Sub InstallBatchUpdate()
        Dim failed As Boolean
        Dim batchInfo As GameHostingAutomation.GameHostingBatchUpdateInfo = CType(SdkMisc.ObjectXml.XmlToObject(Arguments.Arguments, GetType(GameHostingAutomation.GameHostingBatchUpdateInfo)), GameHostingAutomation.GameHostingBatchUpdateInfo)
        Dim services As SdkObjects.ObjectList = Service.GetServicesByServerId(_gameServer.ServerId)
        Dim targets As New SdkObjects.ObjectList()
        Dim targetGame As New Game(batchInfo.GameId)

        If targetGame.CreateSymlink Then
            For Each current As Service In services
                If current.GameId = batchInfo.GameId Then
                    targets.Add(current)
                End If
            Next

            Dim selectedUpdate As New GameUpdate(targetGame.GameId, batchInfo.UpdateId)
            WriteLog("")
            ' Keyed by ServiceId, this records each service's status before it is stopped, so the
            ' restart loop can bring back only services that were running.
            Dim statuses As New Dictionary(Of Integer, ServiceStatus)()
            Dim master As Service = Nothing
            For index As Integer = 1 To targets.Count
                Dim current As Service = CType(targets(index - 1), Service)
                If master Is Nothing Then
                    master = current
                End If
                Dim previousStatus As ServiceStatus = current.Status.ServiceStatus
                statuses.Add(current.ServiceId, previousStatus)
                If previousStatus = ServiceStatus.Running Then
                    current.Stop(String.Format("", selectedUpdate.Name))
                End If
                UpdateProgress(CShort(Math.Round(index / targets.Count * 100, 0)))
            Next
            WriteLog("")
            ' Progress goes back to 0 so the install phase reports from the start after the stop
            ' phase reached 100.
            UpdateProgress(0)

            Try
                ' master stays Nothing when no service matches the game; then nothing is installed
                ' and the restart loop has no targets.
                If master IsNot Nothing Then
                    _updatingMods = True
                    Dim updateInfo As New GameHostingAutomation.GameHostingUpdateInstallInfo()
                    updateInfo.ServiceId = master.ServiceId
                    updateInfo.UpdateId = batchInfo.UpdateId
                    InstallGameUpdate(updateInfo, True, True)
                End If
            Catch ex As Exception
                ' The flag is set before rethrowing so the Finally block skips recording the
                ' update and reporting progress but still restarts the stopped services.
                failed = True
                Throw
            Finally
                If Not failed Then
                    WriteLog("", 0)
                End If
                For index As Integer = 1 To targets.Count
                    Dim current As Service = CType(targets(index - 1), Service)
                    ' Only non-master services are written here, and only after a successful
                    ' install; the master was the service passed to InstallGameUpdate.
                    If Not failed And current IsNot master Then
                        current.InstalledUpdate = selectedUpdate.UniqueUpdateId
                        current.SaveAppDataColumn()
                    End If
                    ' Every target has an entry in statuses because the stop loop added one for
                    ' each. A service is started again only if it was Running before and its
                    ' startup mode is not Disabled.
                    If statuses(current.ServiceId) = ServiceStatus.Running And current.Startup <> SdkObjects.ServiceStartup.Disabled Then
                        current.Start(String.Format("", selectedUpdate.Name))
                    End If
                    If Not failed Then
                        UpdateProgress(CShort(Math.Round(index / targets.Count * 100, 0)))
                    End If
                Next
                If Not failed Then
                    WriteLog("")
                End If
            End Try
        Else
            ' Chooses targets by their current update. NoUpdate selects services with no update,
            ' AnyUpdate selects services that have any update, and otherwise a service is selected
            ' when its update id is listed in CurrentUpdates. For example, with CurrentUpdates
            ' {"a","b"} and both flags off, a service on "b" is chosen, while services on "c" or
            ' with no update are not.
            For Each current As Service In services
                If current.GameId = batchInfo.GameId Then
                    If batchInfo.NoUpdate And String.IsNullOrEmpty(current.InstalledUpdate) Then
                        targets.Add(current)
                    ElseIf batchInfo.AnyUpdate And Not String.IsNullOrEmpty(current.InstalledUpdate) Then
                        targets.Add(current)
                    ElseIf Not String.IsNullOrEmpty(current.InstalledUpdate) AndAlso Array.IndexOf(batchInfo.CurrentUpdates, current.InstalledUpdate) <> -1 Then
                        targets.Add(current)
                    End If
                End If
            Next

            _updatingMods = False
            Dim count As Integer = 0
            For Each current As Service In targets
                Dim updateInfo As New GameHostingAutomation.GameHostingUpdateInstallInfo()
                updateInfo.ServiceId = current.ServiceId
                updateInfo.UpdateId = batchInfo.UpdateId
                ' Each target gets its own install, and the first failure ends the batch with
                ' earlier services already updated.
                InstallGameUpdate(updateInfo, True, False)
                count += 1
                Dim progress As Short = CShort(Math.Round(count / targets.Count * 100, 0))
                UpdateProgress(progress)
            Next
        End If

        Dim response As New XmlField()
        SetResponse(response.ToString())
    End Sub

    ''' <summary>
    ''' Runs a Steam download of the game into the server's game files folder. When packaging is
    ''' requested, it compresses the files touched during the download into a timestamped archive in
    ''' a packages folder under that folder and saves a new GameUpdate pointing to it. The download
    ''' gets 50 as its progress argument when a package follows and 100 otherwise.
    ''' </summary>
    Private Sub CreateUpdatePackage()
        ' Cleared only after the response is set, so any exception leaves it True and the Finally
        ' block kills the child processes the download started.
        Dim killProcesses As Boolean = True
        Try
            Dim settings As New XmlField()
            settings.LoadXml(Arguments.Arguments)
            Dim createPackage As Boolean = CBool(settings(""))
            Dim targetGame As New Game(CInt(settings("")))
            Dim filesPath As String = SdkMisc.FileSystem.FixAbsolutePath(Path.Combine(_gameServer.GameFilesPath, targetGame.Paths.FilesFolderName), _gameServer.OperatingSystem)
            Dim packagesPath As String = Path.Combine(filesPath, String.Format("", Utility.GetDatabaseValue("", "")))
            Dim packageFile As String = Path.Combine(packagesPath, String.Format("", Now.ToString("", CultureInfo.InvariantCulture), IIf(_gameServer.OperatingSystem = SdkObjects.OperatingSystem.Windows, "", "")))
            ' The packages folder lies inside the watched tree, so it is created before the
            ' watcher starts and cannot show up as a download change.
            If Not Directory.Exists(packagesPath) Then
                Directory.CreateDirectory(packagesPath)
            End If

            _packagedFiles = New List(Of String)()
            _fileWatcher = New FileSystemWatcher(filesPath, "")
            ' 32768 bytes is four times the default watcher buffer, which gives more room before
            ' events are lost when a download writes many files quickly.
            _fileWatcher.InternalBufferSize = 32768
            _fileWatcher.IncludeSubdirectories = True
            If createPackage Then
                _fileWatcher.EnableRaisingEvents = True
            End If

            If targetGame.Steam.EnableSteamUpdateTool Then
                DownloadSteamGame(targetGame, New List(Of String)(), ChildProcesses, CShort(IIf(createPackage, 50, 100)), True)
            Else
                DownloadSteamGameCmd(targetGame, New List(Of String)(), ChildProcesses, CShort(IIf(createPackage, 50, 100)), True, CStr(settings("")), CStr(settings("")), CStr(settings("")), Nothing, False)
            End If
            ' Events stop before compression, so the archive written into the packages folder is
            ' never added to the list.
            _fileWatcher.EnableRaisingEvents = False

            If createPackage Then
                If _packagedFiles.Count = 0 Then
                    Throw New Exception(Resources.AutomationProcesses.Message_SteamUpdateNoFiles)
                End If
                ' A single recorded file whose name matches the configured name is treated the
                ' same as no files at all.
                If _packagedFiles.Count = 1 AndAlso Path.GetFileName(_packagedFiles(0)).Equals("", _gameServer.FileSystemComparison) Then
                    Throw New Exception(Resources.AutomationProcesses.Message_SteamUpdateNoFiles)
                End If
            End If

            For index As Integer = 0 To _packagedFiles.Count - 1
                ' Removes the files folder prefix, ignoring case, so entries are relative to the
                ' archive root: with filesPath C:\games\x, C:\games\x\bin\a.dll becomes
                ' \bin\a.dll.
                _packagedFiles(index) = SdkMisc.Strings.ReplaceCaseInsensitive(_packagedFiles(index), filesPath, String.Empty)
            Next

            If createPackage Then
                _compressor.ThrowException = True
                _compressor.Compress(filesPath, _packagedFiles.ToArray(), packageFile)

                Dim newUpdate As New GameUpdate()
                ' The update belongs to the game's UpdatesTemplate when that is positive, matching
                ' how InstallBatchMod picks ModsTemplate.
                If targetGame.UpdatesTemplate > 0 Then
                    newUpdate.GameId = targetGame.UpdatesTemplate
                Else
                    newUpdate.GameId = targetGame.GameId
                End If
                newUpdate.Name = "" & Now.ToString("", CultureInfo.InvariantCulture)
                newUpdate.Comments = ""
                newUpdate.ExtractPath = String.Empty
                newUpdate.ViewOrder = 0
                newUpdate.UserAccess = False
                newUpdate.ResellerAccess = False
                newUpdate.SubAdminAccess = False
                newUpdate.UniqueUpdateId = Guid.NewGuid().ToString()
                ' Only the file name for the server's own operating system is filled in; the other
                ' one is left empty.
                Select Case _gameServer.OperatingSystem
                    Case SdkObjects.OperatingSystem.Windows
                        newUpdate.WindowsFileName = Path.GetFileName(packageFile)
                        newUpdate.LinuxFileName = String.Empty
                    Case SdkObjects.OperatingSystem.Linux
                        newUpdate.WindowsFileName = String.Empty
                        newUpdate.LinuxFileName = Path.GetFileName(packageFile)
                    Case Else
                        Throw New NotImplementedException(_gameServer.OperatingSystem.ToString())
                End Select
                ' The key is generated before Save so the stored record includes it.
                newUpdate.GenerateKey()
                newUpdate.Save()
            End If

            Dim response As New XmlField()
            SetResponse(response.ToString())
            killProcesses = False
        Finally
            ' Runs whether or not the method succeeded, so a later run never sees an old watcher
            ' or a stale file list.
            If _fileWatcher IsNot Nothing Then
                _fileWatcher.EnableRaisingEvents = False
                _fileWatcher.Dispose()
                _fileWatcher = Nothing
                _packagedFiles = Nothing
            End If
            If killProcesses Then
                ' Each child process is killed and waited on separately, and errors are swallowed
                ' per process so one failure does not leave the rest running.
                For Each childProcess As Process In ChildProcesses
                    Try
                        If Not childProcess.HasExited Then
                            childProcess.Kill()
                            childProcess.WaitForExit()
                            childProcess.Dispose()
                        End If
                    Catch ex As Exception
                    End Try
                Next
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Gives the game account ownership of the service root, using the account named in the
    ''' service's info file. On Windows the utilities service configures permissions; on Linux the
    ''' directory is chowned recursively, but only when running as root. Disk quota is checked
    ''' afterwards, and nothing happens when the info file is missing.
    ''' </summary>
    Private Sub SetServiceOwner(gameService As Service)
        Dim info As XmlField
        Dim infoFile As String
        Dim invalidOperation As InvalidOperationException
        Try
            WriteDebugLog(Resources.AutomationProcesses.Message_Chown)
            infoFile = String.Format("", gameService.ServiceId)
            If File.Exists(infoFile) Then
                info = New XmlField()
                info.LoadFromFile(infoFile)
                Select Case _gameServer.OperatingSystem
                    Case SdkObjects.OperatingSystem.Windows
                        _gameServer.GameHostingUtilitiesService.ConfigureGameAccountPermissions(CStr(info("")), gameService.RootDirectory)
                    Case SdkObjects.OperatingSystem.Linux
                        If SdkMisc.Linux.IsRoot() Then
                            SdkMisc.Linux.SetDirectoryOwner(gameService.RootDirectory, CStr(info("")), True)
                        End If
                    Case Else
                        Throw New NotImplementedException(_gameServer.OperatingSystem.ToString())
                End Select
                WriteDebugLog("")
                CheckDiskQuota(gameService)
                WriteDebugLog("")
            End If
        Catch ex As InvalidOperationException
            invalidOperation = ex
            ' An InvalidOperationException with a matching message is turned into the same Win32
            ' error code that CheckDiskQuota raises when a quota is exceeded; any other one is
            ' rethrown.
            If invalidOperation.Message.IndexOf("") <> -1 Then
                Throw New Win32Exception(112)
            End If
            Throw invalidOperation
        End Try
    End Sub

    ''' <summary>
    ''' Checks quota only on virtual servers unless a config flag or DisableVirtualServerUser forces
    ''' it. It throws when a quota exists and available space is below zero: HasQuota with
    ''' AvailableKB -10 throws, while a service with no quota never does. The quota API is chosen by
    ''' the operating system of the current process, not by _gameServer.OperatingSystem.
    ''' </summary>
    Private Sub CheckDiskQuota(gameService As Service)
        Dim forceCheck As Boolean = False
        If File.Exists("") Then
            Dim config As New XmlField()
            config.LoadFromFile("")
            If CBool(config.GetValue("", False)) Then
                forceCheck = True
            End If
        End If
        If _gameServer.DisableVirtualServerUser Then
            forceCheck = True
        End If
        If Not _gameServer.IsVirtual And Not forceCheck Then
            Exit Sub
        End If

        Dim infoFile As String = String.Format("", gameService.ServiceId)
        If File.Exists(infoFile) Then
            Dim info As New XmlField()
            info.LoadFromFile(infoFile)
            Dim quota As QuotaInfo
            Select Case SdkMisc.Server.GetCurrentOperatingSystem()
                Case SdkObjects.OperatingSystem.Windows
                    quota = WindowsQuota.getQuota(gameService.RootDirectory, SdkMisc.Server.GetDomain(), CStr(info("")))
                Case SdkObjects.OperatingSystem.Linux
                    quota = LinuxCuota.getQuota(LinuxCuota.getMountPoint(gameService.RootDirectory), CStr(info("")))
                Case Else
                    Throw New NotImplementedException(SdkMisc.Server.GetCurrentOperatingSystem().ToString())
            End Select
            If quota.HasQuota AndAlso quota.AvailableKB < 0 Then
                Throw New Win32Exception(112)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Throws when the config file exists and its flag is True; a missing file or a False flag lets
    ''' the caller continue.
    ''' </summary>
    Private Sub VerifyNotLocked()
        If File.Exists("") Then
            Dim config As New XmlField()
            config.LoadFromFile("")
            If CBool(config.GetValue("", False)) Then
                Throw New Exception("")
            End If
        End If
    End Sub

#Region "FileSystem"

    ''' <summary>
    ''' On Windows, replaces a directory's ACL with full control for the panel account,
    ''' Administrators and LocalSystem. Each principal gets one rule for the directory itself and
    ''' one InheritOnly rule for its subfolders and files. Directories whose inheritance is already
    ''' turned off are left untouched, and other operating systems do nothing.
    ''' </summary>
    Private Sub ConfigurePermissions(fullPath As String, gameService As Service)
        If SdkMisc.Server.GetCurrentOperatingSystem = SdkObjects.OperatingSystem.Windows Then

            ' NOTICE: Not supported with removed / turned off inheritance.
            Dim di = New DirectoryInfo(fullPath)
            Dim ds = di.GetAccessControl()
            If ds.AreAccessRulesProtected Then
                Exit Sub
            End If

            ' A fresh descriptor is built instead of editing the existing one, so the rules below
            ' replace the directory's current entries.
            ds = New DirectorySecurity()

            Dim domainSid As SecurityIdentifier = SdkMisc.Windows.GetDomainSid
            Dim administrators As NTAccount = New SecurityIdentifier(WellKnownSidType.BuiltinAdministratorsSid, domainSid).Translate(GetType(NTAccount))
            Dim localSystem As NTAccount = New SecurityIdentifier(WellKnownSidType.LocalSystemSid, domainSid).Translate(GetType(NTAccount))

            Dim domain As String = SdkMisc.Server.GetDomain()
            Dim panel As String = Utility.GetDatabaseValue("PanelAccount")
            ' Marking the descriptor protected stops rules inherited from parent folders from
            ' applying to this directory.
            ds.SetAccessRuleProtection(True, True)

            Dim fsar0 As New FileSystemAccessRule(String.Format("{0}\{1}", domain, panel), FileSystemRights.FullControl, AccessControlType.Allow)
            Dim fsar02 As New FileSystemAccessRule(String.Format("{0}\{1}", domain, panel), FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)

            Dim fsar1 As New FileSystemAccessRule(administrators.Value, FileSystemRights.FullControl, AccessControlType.Allow)
            Dim fsar12 As New FileSystemAccessRule(administrators.Value, FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)

            Dim fsar2 As New FileSystemAccessRule(localSystem.Value, FileSystemRights.FullControl, AccessControlType.Allow)
            Dim fsar22 As New FileSystemAccessRule(localSystem.Value, FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)

            ds.AddAccessRule(fsar0)
            ds.AddAccessRule(fsar02)

            ds.AddAccessRule(fsar1)
            ds.AddAccessRule(fsar12)

            ds.AddAccessRule(fsar2)
            ds.AddAccessRule(fsar22)

            di.SetAccessControl(ds)
        End If
    End Sub

#End Region

#End Region

End Class
