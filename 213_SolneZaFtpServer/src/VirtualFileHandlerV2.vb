' Maps FTP server events onto a per-session virtual file system. Each handler looks up the
' connection's VirtualDirectories in the service's SessionInfos, keyed by the connection's hash
' code. It turns the client path into a physical path with FixFilePath, asks the matching
' VirtualDirectory for permission, then does the file operation and sets e.Success and
' e.ErrorMessage. Write operations first call CanWriteToFile, which stops them while the service
' is in read-only status. Successful deletes and finished uploads queue a FileEventInfo on a
' shared thread pool, whose worker hands it to the integration manager unless file logging is
' disabled.
Imports System.IO
Imports CleverComponents.InetSuite
Imports SolneZa.Helper
Imports SolneZa.Helper.ThreadPool
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.VirtualFileSystem

''' <summary>
''' The constructor subscribes every handler to the service's FtpServer, so the handlers live as
''' long as those subscriptions.
''' </summary>
Public Class VirtualFileHandlerV2
    Private FtpService As ServiceV2
    ''' <summary>
    ''' Prefix a client path must carry to reach the virtual directories; FixFilePath cuts it off,
    ''' and ReplaceFilePath removes it from messages sent back to clients.
    ''' </summary>
    Public VirtualRoot As String
    ''' <summary>
    ''' Reply text used for every permission refusal and for the read-only notice sent by
    ''' CanWriteToFile.
    ''' </summary>
    Private ReadOnlyMsg As String
    ''' <summary>
    ''' Specifies if file event notifications are disabled
    ''' </summary>
    ''' <remarks></remarks>
    Dim DisableLogging As Boolean = False

    ''' <summary>
    ''' Shared by all instances; each constructor replaces it with a new pool, so the last
    ''' constructed handler decides which pool every instance uses.
    ''' </summary>
    Private Shared Pool As CustomThreadPool = Nothing

    Public Sub New(ftpService As ServiceV2)
        ' The format string is chosen by platform; on Unix it begins with a slash. {0} is filled
        ' with the directory separator, and the result is normalised the same way FixFilePath
        ' normalises incoming paths, so the two compare equal.
        VirtualRoot = Misc.FileSystem.FixAbsoluteFilePath(String.Format(IIf(Environment.OSVersion.Platform = PlatformID.Unix, "/.b43vDjhppWuvqr8p8ApdP8XWqqYNFvOUVPy99s8AEtQSZ6kgvxDJstDAKURym2SJ/{0}.b43vDjhppWuvqr8p8ApdP8XWqqYNFvOUVPy99s8AEtQSZ6kgvxDJstDAKURym2SJ{0}", ".b43vDjhppWuvqr8p8ApdP8XWqqYNFvOUVPy99s8AEtQSZ6kgvxDJstDAKURym2SJ{0}.b43vDjhppWuvqr8p8ApdP8XWqqYNFvOUVPy99s8AEtQSZ6kgvxDJstDAKURym2SJ{0}").ToString, IO.Path.DirectorySeparatorChar), SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem)
        ReadOnlyMsg = "b43vDjhppWuvqr8p8ApdP8XWqqYNFvOUVPy99s8AEtQSZ6kgvxDJstDAKURym2SJ"
        Me.FtpService = ftpService

        AddHandler ftpService.FtpServer.CreateDir, AddressOf OnCreateDir
        AddHandler ftpService.FtpServer.Delete, AddressOf OnDelete
        AddHandler ftpService.FtpServer.Rename, AddressOf OnRename
        AddHandler ftpService.FtpServer.PutFile, AddressOf OnPutFile
        AddHandler ftpService.FtpServer.PutFileDone, AddressOf OnPutFileDone
        AddHandler ftpService.FtpServer.GetFile, AddressOf OnGetFile
        AddHandler ftpService.FtpServer.GetFileList, AddressOf OnGetFileList
        AddHandler ftpService.FtpServer.CommandReceived, AddressOf OnCommand

        ' Only the value "yes" in any letter case turns event queuing off; a missing or empty
        ' setting leaves it on.
        If Not String.IsNullOrEmpty(Utility.AppSettings("DisableFileLogging")) Then
            DisableLogging = Utility.AppSettings("DisableFileLogging").ToLower.Equals("yes")
        End If

        Pool = New CustomThreadPool
        ' At most ten FileEventWorker calls run at once.
        Pool.MaxThreads = 10
    End Sub

    ''' <summary>
    ''' Creates a directory inside a virtual directory, including any missing parent levels, and
    ''' gives the new levels the owner of the nearest existing ancestor.
    ''' </summary>
    Private Sub OnCreateDir(sender As Object, e As FtpNameEventArgs)
        Dim virtualDirs As VirtualFileSystem.VirtualDirectories = FtpService.SessionInfos(e.Connection.GetHashCode).VirtualDirs
        Dim virtualDirectory As VirtualFileSystem.VirtualDirectory = Nothing

        ' A True result means the service is read-only and the client has already been told;
        ' e.Success is left as the event supplied it.
        If (CanWriteToFile(e.Connection)) Then Exit Sub


        If virtualDirs Is Nothing Then
            e.Success = False
            Exit Sub
        End If

        ' FixFilePath returns Nothing for an unknown virtual directory name and an empty string
        ' for the virtual root itself; neither can hold a new directory. It also fills
        ' virtualDirectory by reference.
        Dim realPath As String = FixFilePath(virtualDirs, e.Name, virtualDirectory)
        If realPath Is Nothing OrElse realPath = String.Empty Then
            e.Success = False
            Exit Sub
        End If

        Try
            If virtualDirectory.CanCreateDirectory(realPath) Then
                If File.Exists(realPath) Then
                    e.Success = False
                Else
                    If Directory.Exists(realPath) Then
                        e.Success = False
                    Else
                        ' Find the topmost level that does not exist yet. This must happen before
                        ' CreateDirectory, which can create several levels at once and would make
                        ' realPath itself exist.
                        Dim startTempPath As New DirectoryInfo(realPath)
                        ' Climbs until the parent exists. Example: creating D:\v\a\b\c when only
                        ' D:\v exists leaves startTempPath at D:\v\a, the topmost level about to
                        ' be created.
                        While True
                            If startTempPath.Parent.Exists Then Exit While
                            startTempPath = startTempPath.Parent
                        End While

                        Directory.CreateDirectory(realPath)
                        Select Case Misc.Server.GetCurrentOperatingSystem
                            Case Objects.OperatingSystem.Windows
                                ' Ownership is applied recursively from that level, so every
                                ' newly created level is covered. The owner is taken from its
                                ' existing parent directory.
                                Misc.Windows.SetDirectoryOwner(startTempPath.FullName, Misc.Windows.GetOwner(IO.Path.GetDirectoryName(startTempPath.FullName)).ToString, True)
                            Case Objects.OperatingSystem.Linux
                                ' Ownership is changed only when the process runs as root;
                                ' otherwise the directory keeps the default owner.
                                If Not Misc.Linux.IsRoot() Then Exit Select

                                Misc.Linux.SetDirectoryOwnerAutoDetect(startTempPath.FullName, True)
                            Case Else
                                ' On any other platform this throws after the directory already
                                ' exists; the Catch below reports it to the client as a failure.
                                Throw New NotImplementedException(Misc.Server.GetCurrentOperatingSystem.ToString)
                        End Select

                        e.Success = True

                        ' The activity log records the physical path, not the client's virtual
                        ' name.
                        LogManager.WriteUserActivity(Constants.ServiceInfo.ServiceId, e.Connection.UserName, e.Connection.PeerIP.ToString, realPath, "FTPServer: Created Directory")

                    End If
                End If
            Else
                e.ErrorMessage = ReadOnlyMsg
                e.Success = False
            End If
        Catch ex As Exception
            ' Physical paths in the exception text are replaced by the client's own name before
            ' the text is returned.
            e.ErrorMessage = ReplaceFilePath(ex.Message, realPath, e.Name)
            e.Success = False
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a file or a directory. A directory is removed only if it is empty, because
    ''' Directory.Delete with recursive set to False throws on a non-empty directory and the Catch
    ''' reports that.
    ''' </summary>
    Private Sub OnDelete(sender As Object, e As FtpNameEventArgs)
        If (CanWriteToFile(e.Connection)) Then Exit Sub
        Dim realPath As String = Nothing
        Dim fileModel As XmlField

        Dim virtualDirs As VirtualFileSystem.VirtualDirectories = FtpService.SessionInfos(e.Connection.GetHashCode).VirtualDirs
        Dim virtualDir As VirtualFileSystem.VirtualDirectory = Nothing

        If virtualDirs Is Nothing Then
            e.Success = False
            Exit Sub
        End If

        realPath = FixFilePath(virtualDirs, e.Name, virtualDir)
        If realPath Is Nothing OrElse realPath = String.Empty Then
            e.Success = False
            Exit Sub
        End If

        Try
            ' If the path is neither a file nor a directory, no branch runs and e.Success keeps
            ' its incoming value.
            If IO.File.Exists(realPath) Then
                If virtualDir.CanDeleteFile(realPath) Then
                    File.Delete(realPath)
                    e.Success = True

                    LogManager.WriteUserActivity(Constants.ServiceInfo.ServiceId, e.Connection.UserName, e.Connection.PeerIP.ToString, realPath, "FTPServer: Deleted File")
                Else
                    e.ErrorMessage = ReadOnlyMsg
                    e.Success = False
                End If
            ElseIf Directory.Exists(realPath) Then
                If virtualDir.CanDeleteDirectory(realPath) Then
                    Directory.Delete(realPath, False)
                    e.Success = True
                    LogManager.WriteUserActivity(Constants.ServiceInfo.ServiceId, e.Connection.UserName, e.Connection.PeerIP.ToString, realPath, "FTPServer: Deleted Directory")
                Else
                    e.ErrorMessage = ReadOnlyMsg
                    e.Success = False
                End If
            End If
        Catch ex As System.Exception
            ' The full exception goes to the activity log, while the client receives only the
            ' rewritten message.
            LogManager.WriteUserActivity(Constants.ServiceInfo.ServiceId, e.Connection.UserName, e.Connection.PeerIP.ToString, realPath, ex.ToString)
            e.ErrorMessage = ReplaceFilePath(ex.Message, realPath, e.Name)
            e.Success = False
        End Try

        ' Event settings come from the virtual directory's security attributes; a missing
        ' attribute set becomes an empty XmlField, so Sendpath and Sendkey fall back to empty
        ' strings.
        If e.Success And Not DisableLogging Then
            fileModel = virtualDir.DirectorySecurity.Attributes

            If fileModel Is Nothing Then fileModel = New XmlField

            ' The worker runs later on a pool thread, so the FTP reply is not delayed by the
            ' integration call.
            Pool.QueueWork(New FileEventInfo(Me.GetType().ToString, fileModel.GetValue("Sendpath", String.Empty), fileModel.GetValue("Sendkey", String.Empty), realPath, FileAction.Deleted), AddressOf FileEventWorker.Entry)
        End If
    End Sub

    ''' <summary>
    ''' Moves a file or directory. Source and destination are resolved separately and may lie in
    ''' different virtual directories, but only the source's VirtualDirectory is asked for
    ''' permission, with both paths.
    ''' </summary>
    Private Sub OnRename(sender As Object, e As FtpRenameEventArgs)
        If (CanWriteToFile(e.Connection)) Then Exit Sub

        Dim virtualDirs As VirtualFileSystem.VirtualDirectories = FtpService.SessionInfos(e.Connection.GetHashCode).VirtualDirs
        Dim virtualDir As VirtualFileSystem.VirtualDirectory = Nothing
        Dim virtualDirNew As VirtualFileSystem.VirtualDirectory = Nothing

        If virtualDirs Is Nothing Then
            e.Success = False
            Exit Sub
        End If

        Dim realPath As String = FixFilePath(virtualDirs, e.CurrentName, virtualDir)
        Dim realNewPath As String = FixFilePath(virtualDirs, e.NewName, virtualDirNew)

        If String.IsNullOrEmpty(realPath) Then
            e.Success = False
            Exit Sub
        End If
        If String.IsNullOrEmpty(realNewPath) Then
            e.Success = False
            Exit Sub
        End If

        Try
            If IO.File.Exists(realPath) Then
                If virtualDir.CanRenameFile(realPath, realNewPath) Then
                    ' File.Move throws if the destination already exists; the Catch turns that
                    ' into a failed reply.
                    File.Move(realPath, realNewPath)
                    e.Success = True
                    LogManager.WriteUserActivity(Constants.ServiceInfo.ServiceId, e.Connection.UserName, e.Connection.PeerIP.ToString, String.Format("SRC:{0}, DST:{1}", realPath, realNewPath), "FTPServer: Renamed File")
                Else
                    e.ErrorMessage = ReadOnlyMsg
                    e.Success = False
                End If
            ElseIf Directory.Exists(realPath) Then
                If virtualDir.CanRenameDirectory(realPath, realNewPath) Then
                    Directory.Move(realPath, realNewPath)
                    e.Success = True

                    LogManager.WriteUserActivity(Constants.ServiceInfo.ServiceId, e.Connection.UserName, e.Connection.PeerIP.ToString, String.Format("SRC:{0}, DST:{1}", realPath, realNewPath), "FTPServer: Renamed Directory")
                Else
                    e.ErrorMessage = ReadOnlyMsg
                    e.Success = False
                End If
            End If
        Catch ex As Exception
            ' Both physical paths are rewritten, so neither shows up in the client's error text.
            e.ErrorMessage = ReplaceFilePath(ex.Message, realPath, e.CurrentName)
            e.ErrorMessage = ReplaceFilePath(e.ErrorMessage, realNewPath, e.NewName)
            e.Success = False
        End Try
    End Sub

    ''' <summary>
    ''' Opens the stream that the FTP component writes the uploaded data into, optionally throttled,
    ''' and sets the new file's owner.
    ''' </summary>
    Private Sub OnPutFile(sender As Object, e As FtpPutFileEventArgs)
        If (CanWriteToFile(e.Connection)) Then Return

        Dim virtualDirs As VirtualFileSystem.VirtualDirectories = FtpService.SessionInfos(e.Connection.GetHashCode).VirtualDirs
        Dim virtualDir As VirtualFileSystem.VirtualDirectory = Nothing

        If virtualDirs Is Nothing Then
            e.Success = False
            Exit Sub
        End If

        Dim realPath As String = FixFilePath(virtualDirs, e.FileName, virtualDir)
        If realPath Is Nothing OrElse realPath = String.Empty Then
            e.Success = False
            Exit Sub
        End If

        Try
            If virtualDir.CanCreateFile(realPath) Then
                'check for upload limit
                Dim uploadLimit As Integer = (FtpService.SessionInfos(e.Connection.GetHashCode).UploadLimit * 1024)

                ' An existing file with Overwrite is truncated (Create). An existing file without
                ' Overwrite is opened as it is, without truncation (Open). A new name uses
                ' CreateNew, which fails if the file appears in the meantime. FileShare.Read lets
                ' others read while the upload runs.
                If e.Overwrite And IO.File.Exists(realPath) Then
                    If uploadLimit = 0 Then
                        e.Stream = New FileStream(realPath, FileMode.Create, FileAccess.Write, FileShare.Read)
                    Else
                        e.Stream = New ThrottledStream(New FileStream(realPath, FileMode.Create, FileAccess.Write, FileShare.Read), uploadLimit)
                    End If
                ElseIf IO.File.Exists(realPath) Then
                    If uploadLimit = 0 Then
                        e.Stream = New FileStream(realPath, FileMode.Open, FileAccess.Write, FileShare.Read)
                    Else
                        e.Stream = New ThrottledStream(New FileStream(realPath, FileMode.Open, FileAccess.Write, FileShare.Read), uploadLimit)
                    End If
                Else
                    If uploadLimit = 0 Then
                        e.Stream = New FileStream(realPath, FileMode.CreateNew, FileAccess.Write, FileShare.Read)
                    Else
                        e.Stream = New ThrottledStream(New FileStream(realPath, FileMode.CreateNew, FileAccess.Write, FileShare.Read), uploadLimit)
                    End If
                End If

                ' Ownership is copied from the containing directory as soon as the file exists;
                ' failures are ignored so they do not stop the upload. OnPutFileDone repeats this
                ' after the transfer.
                Select Case Misc.Server.GetCurrentOperatingSystem
                    Case Objects.OperatingSystem.Windows
                        Try
                            Misc.Windows.SetFileOwner(realPath, Misc.Windows.GetOwner(IO.Path.GetDirectoryName(realPath)).ToString)
                        Catch
                        End Try
                    Case Objects.OperatingSystem.Linux
                        If Not Misc.Linux.IsRoot() Then Exit Select

                        Try
                            Misc.Linux.SetFileOwnerAutoDetect(realPath)
                        Catch

                        End Try
                    Case Else
                        ' Any other platform throws here, after e.Stream is already set; the Catch
                        ' reports failure.
                        Throw New NotImplementedException(Misc.Server.GetCurrentOperatingSystem.ToString)
                End Select

                LogManager.WriteUserActivity(Constants.ServiceInfo.ServiceId, e.Connection.UserName, e.Connection.PeerIP.ToString, realPath, "FTPServer: Inserting File")
                e.Success = True
            Else
                e.ErrorMessage = ReadOnlyMsg
                e.Success = False
            End If
        Catch ex As Exception
            e.ErrorMessage = ReplaceFilePath(ex.Message, realPath, e.FileName)
            e.Success = False
        End Try
    End Sub

    ''' <summary>
    ''' Runs after an upload finishes. It re-applies ownership and queues a Created event. Errors
    ''' are only logged, since the transfer reply has already been decided.
    ''' </summary>
    Private Sub OnPutFileDone(sender As Object, e As FtpFileTransferEventArgs)
        Dim fileModel As XmlField
        Try
            ' The session may be gone by the time the transfer ends, so the lookup is guarded
            ' here, unlike in the other handlers.
            If Not FtpService.SessionInfos.ContainsKey(e.Connection.GetHashCode) Then Exit Sub
            Dim virtualDirs As VirtualFileSystem.VirtualDirectories = FtpService.SessionInfos(e.Connection.GetHashCode).VirtualDirs
            Dim virtualDir As VirtualFileSystem.VirtualDirectory = Nothing

            If virtualDirs IsNot Nothing Then
                Dim realPath As String = FixFilePath(virtualDirs, e.FileName, virtualDir)


                Select Case Misc.Server.GetCurrentOperatingSystem

                    Case Objects.OperatingSystem.Windows
                        Try
                            Misc.Windows.SetFileOwner(realPath, Misc.Windows.GetOwner(IO.Path.GetDirectoryName(realPath)).ToString)
                        Catch
                        End Try
                    Case Objects.OperatingSystem.Linux
                        If Not Misc.Linux.IsRoot() Then Exit Select

                        Try
                            Misc.Linux.SetFileOwnerAutoDetect(realPath)
                        Catch

                        End Try
                    Case Else
                        Throw New NotImplementedException(Misc.Server.GetCurrentOperatingSystem.ToString)
                End Select

                fileModel = virtualDir.DirectorySecurity.Attributes


                If fileModel Is Nothing Then fileModel = New XmlField

                ' The Created action is queued for every finished upload, including ones that
                ' wrote into an existing file.
                If Not DisableLogging Then
                    Pool.QueueWork(New FileEventInfo(Me.GetType().ToString, fileModel.GetValue("Sendpath", String.Empty), fileModel.GetValue("Sendkey", String.Empty), realPath, FileAction.Created), AddressOf FileEventWorker.Entry)
                End If
            End If
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a physical file for download after a read-permission check, throttled by the session's
    ''' download limit.
    ''' </summary>
    Private Sub OnGetFile(sender As Object, e As FtpGetFileEventArgs)

        Dim virtualDirs As VirtualFileSystem.VirtualDirectories = FtpService.SessionInfos(e.Connection.GetHashCode).VirtualDirs
        Dim virtualDir As VirtualFileSystem.VirtualDirectory = Nothing

        If virtualDirs Is Nothing Then
            e.Success = False
            Exit Sub
        End If

        Dim realPath As String = FixFilePath(virtualDirs, e.FileName, virtualDir)
        ' File.Exists is False for an empty path, so missing files and the virtual root are both
        ' refused here.
        If realPath Is Nothing OrElse Not IO.File.Exists(realPath) OrElse realPath = String.Empty Then
            e.Success = False
            Exit Sub
        End If

        If Not virtualDir.CanReadFile(realPath) Then
            e.ErrorMessage = ReadOnlyMsg
            e.Success = False
            Exit Sub
        End If

        Try
            ' Same scaling as uploads: the session value times 1024, with zero meaning
            ' unthrottled.
            Dim downloadLimit As Integer = (FtpService.SessionInfos(e.Connection.GetHashCode).DownloadLimit * 1024)

            If downloadLimit = 0 Then
                ' FileShare.ReadWrite lets other connections read or write the file while it is
                ' being sent.
                e.Stream = New FileStream(realPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Else
                e.Stream = New ThrottledStream(New FileStream(realPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite), downloadLimit)
            End If

            e.Success = True

            LogManager.WriteUserActivity(Constants.ServiceInfo.ServiceId, e.Connection.UserName, e.Connection.PeerIP.ToString, realPath, "FTPServer: Getting File")
        Catch ex As Exception
            e.ErrorMessage = ReplaceFilePath(ex.Message, realPath, e.FileName)
            e.Success = False
        End Try
    End Sub

    ''' <summary>
    ''' Converts a file or directory entry into an FtpFileInfo by testing attribute bits. Example:
    ''' attributes 17 (Directory plus ReadOnly) give IsDirectory and IsReadOnly with no size. Size
    ''' is read only for non-directories.
    ''' </summary>
    Private Function CreateFileInfo(fileInfo As System.IO.FileSystemInfo, virtualDir As VirtualFileSystem.VirtualDirectory) As FtpFileInfo
        Dim fileSys As New FtpFileInfo

        fileSys.FileName = fileInfo.Name
        If (CInt(fileInfo.Attributes) And 16) > 0 Then '16 is Directory
            fileSys.IsDirectory = True
        Else
            fileSys.Size = (New FileInfo(fileInfo.FullName)).Length
        End If

        If (CInt(fileInfo.Attributes) And 1) > 0 Then '1 Is Readonly
            fileSys.IsReadOnly = True
        End If

        fileSys.ModifiedDate = fileInfo.LastWriteTime

        Return fileSys
    End Function

    ''' <summary>
    ''' Answers LIST-style requests in one of four ways: paths outside the virtual root, the virtual
    ''' root itself, a single named entry, or a real directory listing.
    ''' </summary>
    Private Sub OnGetFileList(sender As Object, e As FtpFileListEventArgs)


        ' Paths outside VirtualRoot get a single directory entry named by the mask, without
        ' consulting the session.
        If Not e.PathName.StartsWith(VirtualRoot) Then
            Dim fileSys As New FtpFileInfo
            fileSys.FileName = e.FileMask
            fileSys.IsDirectory = True

            e.FileList.Add(fileSys)

            e.Success = True
            Exit Sub
        End If

        Dim virtualDirs As VirtualFileSystem.VirtualDirectories = FtpService.SessionInfos(e.Connection.GetHashCode).VirtualDirs
        Dim virtualDir As VirtualFileSystem.VirtualDirectory = Nothing

        If virtualDirs Is Nothing Then
            e.Success = False
            Exit Sub
        End If

        ' The mask is appended only if it holds no characters that are invalid in file names (such
        ' as * and ? on Windows) and does not contain the given literal; otherwise the directory
        ' itself is resolved.
        Dim absolutePath As String = Misc.FileSystem.FixAbsolutePath(e.PathName & Path.DirectorySeparatorChar & IIf(e.FileMask.IndexOfAny(Path.GetInvalidFileNameChars) = -1 And e.FileMask.IndexOf(".b43vDjhppWuvqr8p8ApdP8XWqqYNFvOUVPy99s8AEtQSZ6kgvxDJstDAKURym2SJ") = -1, e.FileMask, String.Empty), Misc.Server.GetCurrentOperatingSystem)
        Dim realPath As String = FixFilePath(virtualDirs, absolutePath, virtualDir)

        ' Nothing means the first path segment names no virtual directory.
        If realPath Is Nothing Then
            e.Success = False
            Exit Sub
        ElseIf realPath = String.Empty Then
            ' At the virtual root, each virtual directory that exists on disk and may be viewed is
            ' listed under its virtual name instead of its physical folder name.
            For Each vdir As SolneZa.SDK.VirtualFileSystem.VirtualDirectory In virtualDirs
                If System.IO.Directory.Exists(vdir.PhysicalPath) AndAlso vdir.CanViewDirectory(vdir.PhysicalPath) Then
                    Dim fileSys = Me.CreateFileInfo(New System.IO.DirectoryInfo(vdir.PhysicalPath), vdir)
                    fileSys.FileName = vdir.VirtualDirectoryName
                    e.FileList.Add(fileSys)
                End If
            Next
            e.Success = True
            Exit Sub
        ElseIf e.FileMask = Path.GetFileName(absolutePath.TrimEnd(Path.DirectorySeparatorChar)) Then
            Dim fileSys As New FtpFileInfo
            fileSys.FileName = e.FileMask
            fileSys.IsDirectory = True
            e.FileList.Add(fileSys)
            e.Success = True
            Try
                Dim fileInfo As New IO.FileInfo(realPath)
                If fileInfo.Exists Then
                    e.FileList.Clear()
                    e.FileList.Add(CreateFileInfo(fileInfo, virtualDir))
                End If
            Catch

            End Try
        Else
            Dim dir As New IO.DirectoryInfo(realPath)
            If Not dir.Exists Then
                e.Success = False
                Exit Sub
            End If

            ' Listing needs CanListDirectory on the folder; each entry is then filtered
            ' individually.
            If virtualDir.CanListDirectory(dir.FullName) Then
                ' SkipDirectoryListingSecurity skips the per-item read and view checks below.
                Dim hasAdvancedPermission As Boolean = virtualDir.FolderHasPermission(dir.FullName, SolneZa.SDK.VirtualFileSystem.Permission.SkipDirectoryListingSecurity)
                For Each info As System.IO.FileSystemInfo In dir.GetFileSystemInfos
                    Dim fileSys As FtpFileInfo = CreateFileInfo(info, virtualDir)

                    ' Bit 2 is the Hidden attribute.
                    Dim isHidden As Boolean = ((CInt(info.Attributes) And 2) > 0)

                    'If the file is hidden and IncludeHidden is true, then we will include it
                    'Also if the file is not hidden, then we will include it.
                    If (isHidden And e.IncludeHidden) Or Not isHidden Then
                        ' Files need CanReadFile and directories CanViewDirectory, unless the
                        ' folder carries the skip permission checked above.
                        If TypeOf info Is FileInfo Then
                            If hasAdvancedPermission Then
                                e.FileList.Add(fileSys)
                            ElseIf virtualDir.CanReadFile(info.FullName) Then
                                e.FileList.Add(fileSys)
                            End If
                        ElseIf TypeOf info Is DirectoryInfo Then
                            If hasAdvancedPermission Then
                                e.FileList.Add(fileSys)
                            ElseIf virtualDir.CanViewDirectory(info.FullName) Then
                                e.FileList.Add(fileSys)
                            End If
                        End If
                    End If


                Next
                e.Success = True

                LogManager.WriteUserActivity(Constants.ServiceInfo.ServiceId, e.Connection.UserName, e.Connection.PeerIP.ToString, dir.FullName, "FTPServer: Getting Files")
            Else
                ' This reply text is returned as it stands, not ReadOnlyMsg.
                e.ErrorMessage = "Permission denied: 1"
                e.Success = False
            End If
        End If


    End Sub

    ''' <summary>
    ''' For CWD only, checks that the target exists before the FTP component changes directory. It
    ''' rejects a missing physical directory with reply code 550. An unknown virtual directory or
    ''' the root gives no realPath, so no error is raised here.
    ''' </summary>
    Private Sub OnCommand(sender As Object, e As TcpCommandEventArgs)
        If (e.CommandParams.Command.Equals("CWD", StringComparison.InvariantCultureIgnoreCase)) Then
            If Not String.IsNullOrEmpty(e.CommandParams.Parameters) Then
                Dim virtualDirs As VirtualFileSystem.VirtualDirectories = FtpService.SessionInfos(e.Connection.GetHashCode).VirtualDirs
                Dim virtualDir As VirtualFileSystem.VirtualDirectory = Nothing

                If virtualDirs Is Nothing Then
                    Exit Sub
                End If

                ' The parameter is appended directly to VirtualRoot, so it is expected to begin
                ' with a separator.
                Dim realPath As String = FixFilePath(virtualDirs, VirtualRoot & e.CommandParams.Parameters, virtualDir)
                If Not String.IsNullOrEmpty(realPath) Then
                    If Not Directory.Exists(realPath) Then Throw New CleverComponents.InetSuite.FtpServerError("The system cannot find the path specified.", 550)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the physical path with the client's name, then deletes VirtualRoot, then turns
    ''' separators into "/". Example on Windows: C:\share\a.txt mapped from VirtualRoot followed by
    ''' \docs\a.txt ends up as /docs/a.txt.
    ''' </summary>
    Private Function ReplaceFilePath(errorMsg As String, oldValue As String, newValue As String) As String
        Return Misc.Strings.ReplaceCaseInsensitive(Misc.Strings.ReplaceCaseInsensitive(errorMsg, oldValue, newValue), VirtualRoot, String.Empty).Replace(Path.DirectorySeparatorChar, "/")
    End Function

    ''' <summary>
    ''' Resolves a client path to a physical path. It returns an empty string for the virtual root,
    ''' Nothing when the first segment matches no virtual directory, and otherwise the physical
    ''' path. virtualDir is set by reference whenever the root check is passed.
    ''' </summary>
    Private Function FixFilePath(virtualDirs As VirtualFileSystem.VirtualDirectories, ftpPath As String, ByRef virtualDir As VirtualFileSystem.VirtualDirectory) As String
        ftpPath = Misc.FileSystem.FixAbsoluteFilePath(ftpPath, Misc.Server.GetCurrentOperatingSystem)

        If ftpPath.Equals(VirtualRoot) Then
            Return String.Empty
        Else
            ' Keeps the text after the first case-insensitive match of VirtualRoot and drops one
            ' leading separator. Example: VirtualRoot followed by \docs\sub\a.txt leaves
            ' docs\sub\a.txt.
            Dim workingFtpPath As String = ftpPath.Substring(ftpPath.IndexOf(VirtualRoot, StringComparison.OrdinalIgnoreCase) + VirtualRoot.Length)
            If workingFtpPath.StartsWith(Path.DirectorySeparatorChar) Then workingFtpPath = workingFtpPath.Substring(1)

            Dim paths As String() = workingFtpPath.Split(Path.DirectorySeparatorChar)
            ' The first segment is the virtual directory name; with docs mapped to D:\share, the
            ' example becomes D:\share\sub\a.txt.
            virtualDir = virtualDirs.FindVirtualDirectoryByName(paths(0))

            If virtualDir Is Nothing Then
                Return Nothing
            Else
                If paths.Length = 1 Then
                    ' A path ending in a separator after the root leaves one empty segment and is
                    ' treated as the root.
                    If paths(0).Equals(String.Empty) Then
                        Return String.Empty
                    Else
                        Return Misc.FileSystem.FixAbsolutePath(virtualDir.PhysicalPath, Misc.Server.GetCurrentOperatingSystem)
                    End If
                Else
                    paths(0) = virtualDir.PhysicalPath
                    Return Misc.FileSystem.FixAbsoluteFilePath(String.Join(Path.DirectorySeparatorChar, paths), Misc.Server.GetCurrentOperatingSystem)
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' True means writes must stop: the service is read-only and ReadOnlyMsg has already been sent
    ''' on this connection.
    ''' </summary>
    Private Function CanWriteToFile(connection As FtpCommandConnection) As Boolean
        If FtpService.Status = SolneZa.Interfaces.Server.ServiceStatus.ReadOnly Then
            FtpService.SendMessage(ReadOnlyMsg, connection)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Pool entry point that forwards a FileEventInfo to the integration manager for this server,
    ''' taken from the server cache. Exceptions are logged because nothing else on the pool thread
    ''' would observe them.
    ''' </summary>
    Private NotInheritable Class FileEventWorker
        Public Shared Sub Entry(state As Object)
            Try
                Dim eventArgs As New Integration.IntegrationEventArgs(New Object() {CType(state, FileEventInfo)})
                eventArgs.Command = ""
                Integration.IntegrationManager.ExecuteCommand(Objects.Server.GetServerFromCache(MonitorConfiguration.ThisServerId), eventArgs)
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        End Sub
    End Class

End Class
