' Serves a file browser over one server's directory tree, using direct System.IO access when the
' configured source server is the one this process runs on and the source's FileSystemService
' otherwise. FileSource must be set first, because LocalRoot's setter, the comparison property and
' the server guards all read that server. LocalRoot then anchors every relative path. The listing
' methods work for any server, while the Get, Copy and compressed-file lookups refuse a source
' that is not this server. Directory copies first total the bytes to copy, then copy file by file,
' optionally throttled, raising Progress as bytes accumulate. The write-extension methods resolve
' paths under LocalRoot and set the owner or inherited permissions for each operating system.
Imports System.IO
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports WebFileSystem = SolneZa.SDK.Web.References.FileSystem

Namespace FileProviders

    ''' <summary>
    ''' The local file system browser.
    ''' </summary>
    Public Class LocalFileSystem
        Implements IFileProviderClient
        Implements IFileProviderClientWriteExtension

        ''' <summary>
        ''' Settings bag that Attributes returns as it is; nothing in this class reads or fills it.
        ''' </summary>
        Private _attributes As New XmlField
        ''' <summary>
        ''' Server that owns the browsed file system, assigned through FileSource and dereferenced
        ''' by most members, so it must be set before anything else is called.
        ''' </summary>
        Private _source As Server
        ''' <summary>
        ''' Root path held by LocalRoot and normalised for the source's operating system; while it
        ''' is empty, the listing, Get and Copy methods throw.
        ''' </summary>
        Private _remoteDirectory As String = String.Empty

        ''' <summary>
        ''' Copy state shared by the public CopyDirectory and the private CopyFile. The total is
        ''' computed once per directory copy, the transferred count grows with every chunk or file,
        ''' and a positive per-second limit sends files down the throttled path.
        ''' </summary>
        Private _totalBytes, _bytesTransferred, _maximumBytesPerSecond As Long

        ''' <summary>
        ''' Reads the throttle limit from this server's LocalFileExplorer module settings,
        ''' defaulting to 0. When no current server is configured the limit stays 0 and copies run
        ''' unthrottled.
        ''' </summary>
        Public Sub New()
            If MonitorConfiguration.ThisServer IsNot Nothing Then
                Dim config As XmlField = MonitorConfiguration.ThisServer.GetModuleSettings("LocalFileExplorer")
                _maximumBytesPerSecond = CLng(config.GetValue("MaximumBytesPerSecond", 0))
            End If
        End Sub

        Public ReadOnly Property Attributes As XmlField Implements IFileProviderClient.Attributes
            Get
                Return _attributes
            End Get
        End Property

        ''' <summary>
        ''' Comes from the source server, so it can differ per server. DeleteEmptyDirectories uses
        ''' it for the prefix check, and GetCompressedFile uses the same server value to match
        ''' extensions.
        ''' </summary>
        Public ReadOnly Property FileSystemStringComparison As StringComparison Implements IFileProviderClient.FileSystemStringComparison
            Get
                Return _source.FileSystemComparison
            End Get
        End Property

        ''' <summary>
        ''' Not required.
        ''' </summary>
        Public Sub Connect() Implements IFileProviderClient.Connect

        End Sub

        ''' <summary>
        ''' Not required.
        ''' </summary>
        Public ReadOnly Property Connected As Boolean Implements IFileProviderClient.Connected
            Get
                ' This provider keeps no connection state, so it always reports connected, and
                ' Connect and Disconnect do nothing.
                Return True
            End Get
        End Property

        ''' <summary>
        ''' Not required.
        ''' </summary>
        Public Sub Disconnect() Implements IFileProviderClient.Disconnect

        End Sub

        ''' <summary>
        ''' Gets the directories from the main directory.
        ''' </summary>
        Public Function GetDirectories() As WebFileSystem.DirectoryInfo() Implements IFileProviderClient.GetDirectories
            ' An empty parent makes Path.Combine return the root itself, so this lists the root's
            ' immediate subdirectories.
            Return GetDirectories(String.Empty)
        End Function

        ''' <summary>
        ''' Gets the directories from the main directory + the parent directory.
        ''' </summary>
        ''' <param name="parentDirectory">The directory to view.</param>
        Public Function GetDirectories(parentDirectory As String) As WebFileSystem.DirectoryInfo() Implements IFileProviderClient.GetDirectories
            ' Precondition shared by the reading and copying methods: LocalRoot must have been
            ' given a non-empty value.
            If String.IsNullOrEmpty(_remoteDirectory) Then
                Throw New Exception("Remote directory must be set before using the FileBrowserHelper class.")
            End If

            ' Example: root /srv/data and parent logs combine to /srv/data/logs, which
            ' FixAbsolutePath then normalises for the source server's operating system.
            Dim Absolute As String = Misc.FileSystem.FixAbsolutePath(Path.Combine(_remoteDirectory, parentDirectory), _source.OperatingSystem)

            ' The disk is read directly only when the source server is this process's server;
            ' otherwise the listing comes from the source's FileSystemService.
            If MonitorConfiguration.ThisServerId = _source.ServerId Then
                Dim ParentDir As New DirectoryInfo(Absolute)
                Dim dirInfo() As WebFileSystem.DirectoryInfo = Nothing

                ' A missing directory is not an error here: dirInfo stays Nothing and becomes an
                ' empty array below.
                If ParentDir.Exists Then
                    Dim subs() As DirectoryInfo = ParentDir.GetDirectories
                    ' Sized to the exact subdirectory count, so the counter i fills each slot once
                    ' in enumeration order.
                    Array.Resize(dirInfo, subs.Length)

                    Dim i As Integer = 0
                    For Each currDir As DirectoryInfo In subs
                        dirInfo(i) = New WebFileSystem.DirectoryInfo
                        dirInfo(i).Attributes = currDir.Attributes
                        dirInfo(i).CreationTime = currDir.CreationTime
                        dirInfo(i).CreationTimeUtc = currDir.CreationTimeUtc
                        dirInfo(i).Exists = currDir.Exists
                        dirInfo(i).Extension = currDir.Extension
                        ' The local branch returns absolute FullName values normalised for this
                        ' machine's operating system, while the remote branch below rewrites them
                        ' relative to the root.
                        dirInfo(i).FullName = Misc.FileSystem.FixAbsolutePath(currDir.FullName, Misc.Server.GetCurrentOperatingSystem)
                        dirInfo(i).LastAccessTime = currDir.LastAccessTime
                        dirInfo(i).LastAccessTimeUtc = currDir.LastAccessTimeUtc
                        dirInfo(i).LastWriteTime = currDir.LastWriteTime
                        dirInfo(i).LastWriteTimeUtc = currDir.LastWriteTimeUtc
                        dirInfo(i).Name = currDir.Name
                        ' Every entry is a child of ParentDir, so Parent is never Nothing here.
                        dirInfo(i).Parent = currDir.Parent.FullName
                        dirInfo(i).Root = currDir.Root.FullName
                        i += 1
                    Next
                End If

                ' Callers receive an empty array rather than Nothing when the directory does not
                ' exist.
                If dirInfo Is Nothing Then Array.Resize(dirInfo, 0)

                Return dirInfo
            Else
                ' The remote call receives the combined root and parent path without the
                ' FixAbsolutePath step used in the local branch.
                Dim nodeInfo As WebFileSystem.DirectoryInfo() = _source.FileSystemService.GetDirectories(Path.Combine(_remoteDirectory, parentDirectory))

                For n = 0 To nodeInfo.Length - 1
                    ' Each remote FullName is converted to a form relative to the root, following
                    ' the source server's operating system.
                    nodeInfo(n).FullName = Misc.FileSystem.AbsoluteToRelativePath(_remoteDirectory, nodeInfo(n).FullName, _source.OperatingSystem)
                Next

                Return nodeInfo
            End If
        End Function

        ''' <summary>
        ''' Gets the files from the main directory.
        ''' </summary>
        Public Function GetFiles() As WebFileSystem.FileInfo() Implements IFileProviderClient.GetFiles
            ' An empty parent lists the files that sit directly in the root.
            Return GetFiles(String.Empty)
        End Function

        ''' <summary>
        ''' Gets the files from the main directory + the parent directory.
        ''' </summary>
        ''' <param name="parentDirectory">The directory to view.</param>
        Public Function GetFiles(parentDirectory As String) As WebFileSystem.FileInfo() Implements IFileProviderClient.GetFiles
            If String.IsNullOrEmpty(_remoteDirectory) Then
                Throw New Exception("Remote directory must be set before using the FileBrowserHelper class.")
            End If

            Dim Absolute As String = Misc.FileSystem.FixAbsolutePath(Path.Combine(_remoteDirectory, parentDirectory), _source.OperatingSystem)

            If MonitorConfiguration.ThisServerId = _source.ServerId Then
                Dim ParentDir As New DirectoryInfo(Absolute)
                Dim dirInfo() As WebFileSystem.FileInfo = Nothing
                ' The result array is sized to the file count and filled one entry per file, in
                ' the order returned.
                Dim fileList() As FileInfo = ParentDir.GetFiles
                Array.Resize(dirInfo, fileList.Length)

                Dim i As Integer = 0
                For Each currFile As FileInfo In fileList
                    dirInfo(i) = New WebFileSystem.FileInfo
                    dirInfo(i).Attributes = currFile.Attributes
                    dirInfo(i).CreationTime = currFile.CreationTime
                    dirInfo(i).CreationTimeUtc = currFile.CreationTimeUtc
                    dirInfo(i).Exists = currFile.Exists
                    dirInfo(i).Extension = currFile.Extension
                    ' FixAbsoluteFilePath is the file-path counterpart of the directory
                    ' normalisation and uses this machine's operating system.
                    dirInfo(i).FullName = Misc.FileSystem.FixAbsoluteFilePath(currFile.FullName, Misc.Server.GetCurrentOperatingSystem)
                    dirInfo(i).LastAccessTime = currFile.LastAccessTime
                    dirInfo(i).LastAccessTimeUtc = currFile.LastAccessTimeUtc
                    dirInfo(i).LastWriteTime = currFile.LastWriteTime
                    dirInfo(i).LastWriteTimeUtc = currFile.LastWriteTimeUtc
                    dirInfo(i).Name = currFile.Name
                    dirInfo(i).Directory = currFile.DirectoryName
                    dirInfo(i).IsReadOnly = currFile.IsReadOnly
                    dirInfo(i).Length = currFile.Length

                    ' The executable flag is filled only when this machine runs Linux; on other
                    ' systems it keeps its default value.
                    If Misc.Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Linux Then
                        dirInfo(i).LinuxExecutable = Misc.Linux.IsExecutable(currFile.FullName)
                    End If

                    i += 1
                Next

                Return dirInfo
            Else
                ' Unlike the remote directory listing, this call sends the normalised absolute
                ' path.
                Dim nodeInfo() As WebFileSystem.FileInfo = _source.FileSystemService.GetFiles(Absolute)

                For n = 0 To nodeInfo.Length - 1
                    ' Remote file names become root-relative, matching what GetDirectories does
                    ' for remote directories.
                    nodeInfo(n).FullName = Misc.FileSystem.AbsoluteToRelativeFilePath(_remoteDirectory, nodeInfo(n).FullName, _source.OperatingSystem)
                Next

                Return nodeInfo
            End If
        End Function

        ''' <summary>
        ''' Gets the filename of the compressed file. Returns the uncompressed filename if the file /is/ compressed.
        ''' </summary>
        ''' <param name="fileName">The name of the file.</param>
        Public Function GetCompressedFile(fileName As String) As String Implements IFileProviderClient.GetCompressedFile

            ' Compressed-file lookup reads the disk directly, so a source server other than this
            ' one raises an exception that names both servers.
            If _source.ServerId <> MonitorConfiguration.ThisServer.ServerId Then
                Throw New Exception($"Direct file system access was attempted from server '{_source.Name}' (id: {_source.ServerId}) running in Server '{MonitorConfiguration.ThisServer.Name}' (id: {MonitorConfiguration.ThisServer.ServerId}). Direct file system access outside the local server is prohibited, use the IFileProviderClient instead.")
            End If

            ' Delegates with an empty parent so the lookup happens in the root itself; the
            ' overload repeats the server check.
            Return GetCompressedFile(String.Empty, fileName)

        End Function

        ''' <summary>
        ''' Gets the filename of the compressed file. Returns the uncompressed filename if the file /is/ compressed.
        ''' </summary>
        ''' <param name="parentDirectory">The parent directory.</param>
        ''' <param name="fileName">The name of the file.</param>
        Public Function GetCompressedFile(parentDirectory As String, fileName As String) As String Implements IFileProviderClient.GetCompressedFile

            If _source.ServerId <> MonitorConfiguration.ThisServer.ServerId Then
                Throw New Exception($"Direct file system access was attempted from server '{_source.Name}' (id: {_source.ServerId}) running in Server '{MonitorConfiguration.ThisServer.Name}' (id: {MonitorConfiguration.ThisServer.ServerId}). Direct file system access outside the local server is prohibited, use the IFileProviderClient instead.")
            End If

            If String.IsNullOrEmpty(_remoteDirectory) Then
                Throw New Exception("Remote directory must be set before using the FileBrowserHelper class.")
            End If

            ' Directory in which both the named file and its compressed variants are looked for.
            Dim parentPath As String = Misc.FileSystem.FixAbsolutePath(Path.Combine(_remoteDirectory, parentDirectory), _source.OperatingSystem)
            Dim uncompressedFile As String
            Dim isCompressed As Boolean = False

            ' First pass: decides whether fileName already ends with one of the supported
            ' decompression extensions, using the source server's string comparison.
            For Each compressedFormat In Misc.CompressionTools.SupportedDecompression
                If fileName.EndsWith(compressedFormat, _source.FileSystemComparison) Then
                    isCompressed = True
                    Exit For
                End If
            Next

            ' An already-compressed name is returned only if that exact file exists; no variants
            ' are tried for it.
            If isCompressed Then
                uncompressedFile = Path.Combine(parentPath, fileName)

                If Not File.Exists(uncompressedFile) Then
                    ' The jump lands at FileNotFound, which checks the same path again and so ends
                    ' by returning Nothing.
                    GoTo FileNotFound
                End If

                Return uncompressedFile
            End If

            ' Search for common compression programs

            For Each compressedFormat In Misc.CompressionTools.SupportedDecompression
                ' Second pass for plain names: tries name.format for each supported format in list
                ' order and returns the first that exists, so list order decides between several
                ' copies. Example: report.log with a format entry ext gives the candidate
                ' report.log.ext in parentPath.
                Dim compressedFile As String = Path.Combine(parentPath, String.Format("{0}.{1}", fileName, compressedFormat))

                If File.Exists(compressedFile) Then
                    Return compressedFile
                End If
            Next

' Fallback reached when no compressed variant exists, or through the jump above.
FileNotFound:
            uncompressedFile = Path.Combine(parentPath, fileName)

            ' The uncompressed file is the last choice, so a compressed sibling takes priority
            ' when both exist.
            If File.Exists(uncompressedFile) Then
                Return uncompressedFile
            End If

            ' Nothing means that neither the file nor any compressed variant exists.
            Return Nothing
        End Function

        ''' <summary>
        ''' Gets the filename of a file.
        ''' </summary>
        ''' <param name="fileName">The name of the file.</param>
        Public Function GetFile(fileName As String) As String Implements IFileProviderClient.GetFile

            ' The result is a local path meant for direct reading, so sources that are not this
            ' server are refused.
            If _source.ServerId <> MonitorConfiguration.ThisServerId Then
                Throw New Exception("Direct file system access was attempted that was not local to this server. Direct file system access outside the local server is prohibited, use the IFileProviderClient instead.")
            End If

            ' An empty parent looks the file up directly in the root; the overload repeats the
            ' server check.
            Return GetFile(String.Empty, fileName)
        End Function

        ''' <summary>
        ''' Gets the filename of a file.
        ''' </summary>
        ''' <param name="parentDirectory">The parent directory.</param>
        ''' <param name="fileName">The name of the file.</param>
        Public Function GetFile(parentDirectory As String, fileName As String) As String Implements IFileProviderClient.GetFile
            If _source.ServerId <> MonitorConfiguration.ThisServerId Then
                Throw New Exception("Direct file system access was attempted that was not local to this server. Direct file system access outside the local server is prohibited, use the IFileProviderClient instead.")
            End If

            If String.IsNullOrEmpty(_remoteDirectory) Then
                Throw New Exception("Remote directory must be set before using the FileBrowserHelper class.")
            End If

            ' The parent path is normalised before fileName is appended; fileName itself is
            ' combined as given.
            Dim filenamePath As String = Path.Combine(Misc.FileSystem.FixAbsolutePath(Path.Combine(_remoteDirectory, parentDirectory), _source.OperatingSystem), fileName)

            If File.Exists(filenamePath) Then
                Return filenamePath
            End If

            ' A missing file yields Nothing instead of an exception.
            Return Nothing
        End Function

        ''' <summary>
        ''' Copies a file from the current directory to the destination directory.
        ''' </summary>
        ''' <param name="sourceFileName">The name of the file to copy.</param>
        ''' <param name="destinationFileName">The destination for the file.</param>
        Public Sub CopyFile(sourceFileName As String, destinationFileName As String) Implements IFileProviderClient.CopyFile
            If _source.ServerId <> MonitorConfiguration.ThisServerId Then
                Throw New Exception("Direct file system access was attempted that was not local to this server. Direct file system access outside the local server is prohibited, use the IFileProviderClient instead.")
            End If

            ' An empty parent resolves the source file directly under the root.
            CopyFile(String.Empty, sourceFileName, destinationFileName)
        End Sub

        ''' <summary>
        ''' Copies a file from the current directory to the destination directory.
        ''' </summary>
        ''' <param name="parentDirectory">The parent directory.</param>
        ''' <param name="sourceFileName">The name of the file to copy.</param>
        ''' <param name="destinationFileName">The destination for the file.</param>
        Public Sub CopyFile(parentDirectory As String, sourceFileName As String, destinationFileName As String) Implements IFileProviderClient.CopyFile
            If _source.ServerId <> MonitorConfiguration.ThisServerId Then
                Throw New Exception("Direct file system access was attempted that was not local to this server. Direct file system access outside the local server is prohibited, use the IFileProviderClient instead.")
            End If

            If String.IsNullOrEmpty(_remoteDirectory) Then
                Throw New Exception("Remote directory must be set before using the FileBrowserHelper class.")
            End If

            ' Only the source is resolved under LocalRoot; destinationFileName is used as given,
            ' and True overwrites an existing destination. This copy is never throttled and raises
            ' no Progress events.
            File.Copy(Misc.FileSystem.FixRelativeFilePath(Path.Combine(Path.Combine(_remoteDirectory, parentDirectory), sourceFileName), _source.OperatingSystem), destinationFileName, True)
        End Sub

        ''' <summary>
        ''' Copies a directory to a new directory.
        ''' </summary>
        ''' <param name="sourceDirectory">The directory that you want to copy.</param>
        ''' <param name="destinationDirectory">The directory to copy to.</param>
        Public Sub CopyDirectory(sourceDirectory As String, destinationDirectory As String) Implements IFileProviderClient.CopyDirectory
            If _source.ServerId <> MonitorConfiguration.ThisServerId Then
                Throw New Exception("Direct file system access was attempted that was not local to this server. Direct file system access outside the local server is prohibited, use the IFileProviderClient instead.")
            End If

            ' An empty parent resolves sourceDirectory directly under the root.
            CopyDirectory(String.Empty, sourceDirectory, destinationDirectory)
        End Sub

        ''' <summary>
        ''' Copies a directory to a new directory.
        ''' </summary>
        ''' <param name="parentDirectory">The parent directory.</param>
        ''' <param name="sourceDirectory">The directory that you want to copy.</param>
        ''' <param name="destinationDirectory">The directory to copy to.</param>
        Public Sub CopyDirectory(parentDirectory As String, sourceDirectory As String, destinationDirectory As String) Implements IFileProviderClient.CopyDirectory
            If _source.ServerId <> MonitorConfiguration.ThisServerId Then
                Throw New Exception("Direct file system access was attempted that was not local to this server. Direct file system access outside the local server is prohibited, use the IFileProviderClient instead.")
            End If

            If String.IsNullOrEmpty(_remoteDirectory) Then
                Throw New Exception("Remote directory must be set before using the FileBrowserHelper class.")
            End If

            ' The source is resolved as root, then parent, then sourceDirectory, and normalised
            ' for the source server's operating system.
            Dim src As New DirectoryInfo(Misc.FileSystem.FixAbsolutePath(Path.Combine(Path.Combine(_remoteDirectory, parentDirectory), sourceDirectory), _source.OperatingSystem))

            ' The total is computed before copying so every Progress event has a denominator.
            ' Resetting the transferred count starts each call at 0 percent.
            _totalBytes = CountFilesizeAndDirectories(src)
            _bytesTransferred = 0

            ' Because the third argument is a Boolean, this call goes to the private recursive
            ' overload and not the public three-string one.
            CopyDirectory(src.FullName, destinationDirectory, True)
        End Sub

        ''' <summary>
        ''' Sums file lengths recursively and skips subdirectories whose names start with CL_ in any
        ''' case. The copy applies the same rule, so the total matches the bytes that will be
        ''' copied.
        ''' </summary>
        Private Function CountFilesizeAndDirectories(sourceDirectory As DirectoryInfo) As Long
            If Not sourceDirectory.Exists Then
                ' A missing source directory is created empty, so it counts as 0 bytes and the
                ' copy that follows produces an empty destination.
                sourceDirectory.Create()
            End If

            Dim length As Long = 0
            For Each currFile In sourceDirectory.GetFiles
                length += currFile.Length
            Next

            Dim subDir() As DirectoryInfo = sourceDirectory.GetDirectories

            For Each s In subDir
                If Not s.Name.StartsWith("CL_", StringComparison.InvariantCultureIgnoreCase) Then
                    length += CountFilesizeAndDirectories(s)
                End If
            Next

            Return length
        End Function

        ''' <summary>
        ''' Recursive worker: copies this level's files, then recurses into each subdirectory that
        ''' is not prefixed CL_.
        ''' </summary>
        Private Sub CopyDirectory(sourceDirectory As String,
                                  destinationDirectory As String,
                                  copySubDirectories As Boolean)

            Dim dir As New DirectoryInfo(sourceDirectory)

            ' Creates the destination and any missing ancestors before files are written into it.
            If Not Directory.Exists(destinationDirectory) Then
                Directory.CreateDirectory(destinationDirectory)
            End If
            Dim dest As New DirectoryInfo(destinationDirectory)

            Dim f() As FileInfo = dir.GetFiles()
            For Each currFile As FileInfo In f
                ' Each file goes through the private CopyFile, which applies throttling and
                ' progress reporting; the target name is normalised for the source server's
                ' operating system.
                CopyFile(currFile, Misc.FileSystem.FixAbsoluteFilePath(Path.Combine(dest.FullName, currFile.Name), _source.OperatingSystem))
            Next

            ' Copy the subdirectories and their contents to the new location.
            Dim subDir() As DirectoryInfo = dir.GetDirectories

            For Each currentDir In subDir
                If Not currentDir.Name.StartsWith("CL_", StringComparison.InvariantCultureIgnoreCase) Then
                    ' CreateSubdirectory does nothing if the folder already exists, so copying
                    ' again into the same destination merges the contents instead of failing.
                    Dim temppath As DirectoryInfo = dest.CreateSubdirectory(currentDir.Name)
                    CopyDirectory(currentDir.FullName, temppath.FullName, copySubDirectories)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Copies one file and adds its size to the transferred count. The throttled branch streams
        ''' the file in chunks; the other branch makes a single CopyTo call.
        ''' </summary>
        Private Sub CopyFile(srcFile As FileInfo, destination As String)
            Dim newFile As FileInfo

            ' A positive limit from the constructor's settings selects the streamed, throttled
            ' copy.
            If _maximumBytesPerSecond > 0 Then
                newFile = New FileInfo(destination)

                ' FileMode.Create truncates an existing destination, and FileShare.ReadWrite on
                ' both streams lets other handles stay open on these files during the copy.
                Using sourceStream = srcFile.Open(FileMode.Open, FileAccess.Read, FileShare.ReadWrite),
                    destinationStream = newFile.Open(FileMode.Create, FileAccess.Write, FileShare.ReadWrite),
                    throttledStream = New SolneZa.Helper.ThrottledStream(destinationStream, 0)

                    If _maximumBytesPerSecond > 0 Then
                        throttledStream.MaximumBytesPerSecond = _maximumBytesPerSecond
                    End If

                    If (_maximumBytesPerSecond > 0) Then
                        ' The log line shows the limit as a readable size per second.
                        LogManager.WriteDebug("Copying file {0} to {1} at {2}/sec...", srcFile.FullName, newFile.FullName, Misc.FileSystem.GetFileSizeFromBytes(_maximumBytesPerSecond))
                    Else
                        LogManager.WriteDebug("Copying file {0} to {1}...", srcFile.FullName, newFile.FullName)
                    End If

                    ' In VB the bound 524288 gives 524,289 elements, and each read requests up to
                    ' that many bytes.
                    Dim buffer(524288) As Byte

                    Dim bytesRead As Integer

                    ' Does the copy
                    Do
                        ' The loop also runs for the final zero-byte read, which writes nothing
                        ' but raises one more Progress event.
                        bytesRead = sourceStream.Read(buffer, 0, buffer.Length)
                        throttledStream.Write(buffer, 0, bytesRead)
                        _bytesTransferred += bytesRead

                        If _totalBytes > 0 Then
                            ' Example: 524,289 of 2,000,000 total bytes gives 26.21, rounded to 26
                            ' percent. Events are raised only when a total exists, which only the
                            ' public CopyDirectory sets.
                            RaiseEvent Progress(Me, New Misc.ProgressArgs(Math.Round(_bytesTransferred / _totalBytes * 100, 0), True, _bytesTransferred))
                        End If
                    Loop While bytesRead > 0

                    'makes sure another stream does not have the file open
                    sourceStream.Close()
                    throttledStream.Close()
                End Using

                ' Sets write times
                newFile.CreationTimeUtc = srcFile.CreationTimeUtc
                ' Timestamps and attributes are copied after the streams are closed, so the copy's
                ' own writes cannot change them afterwards.
                newFile.LastWriteTimeUtc = srcFile.LastWriteTimeUtc
                newFile.Attributes = srcFile.Attributes

                ' The executable bit is copied only for Linux sources whose source file is
                ' executable.
                If _source.OperatingSystem = Objects.OperatingSystem.Linux AndAlso Misc.Linux.IsExecutable(srcFile.FullName) Then
                    Misc.Linux.MakeExecutable(newFile.FullName)
                End If
            Else
                ' CopyTo with overwrite replaces an existing destination, as the throttled path
                ' truncates it.
                LogManager.WriteDebug("Copying file {0} to {1}...", srcFile.FullName, destination)

                'copies the file
                srcFile.CopyTo(destination, True)

                newFile = New FileInfo(destination)

                'Progress bar wants bytes
                _bytesTransferred += srcFile.Length
                ' Same percentage formula as the streamed branch, raised once per file with the
                ' whole file length.
                If _totalBytes > 0 Then
                    RaiseEvent Progress(Me, New Misc.ProgressArgs(Math.Round(_bytesTransferred / _totalBytes * 100, 0), True, _bytesTransferred))
                End If
            End If
        End Sub

        ''' <summary>
        ''' Raised by the private CopyFile with a rounded percentage and the running byte count.
        ''' </summary>
        Public Event Progress As IFileProviderClient.ProgressEventHandler Implements IFileProviderClient.Progress


        ''' <summary>
        ''' Creates a directory and inherits permissions.
        ''' </summary>
        ''' <param name="path">Directory to create.</param>
        ''' <remarks>This method handles AttachUserToPathOrSetupPermissions</remarks>
        Private Sub CreateDirectory(path As String)
            'get the root directory so we can create dirs that are missing
            Dim filePath As String = path

            Dim dir As DirectoryInfo
            Dim root As String

            ' Walks upward from path until an existing directory is found. That directory becomes
            ' root, the point from which the missing levels are created.
            Do
                dir = New DirectoryInfo(filePath)
                If dir.Exists Then
                    root = dir.FullName
                    Exit Do
                Else
                    filePath = dir.Parent.FullName
                End If
            Loop Until dir.Exists

            ' Example: path /srv/data/a/b with /srv/data existing leaves /a/b, which is trimmed to
            ' a/b and split on the source separator into a and b.
            Dim children() As String = path.Substring(root.Length).TrimStart(CChar(_source.FileSystemDirectorySeparator)).Split(CChar(_source.FileSystemDirectorySeparator))

            ' Levels are created in order, so each new level can take its permissions from the
            ' parent just made.
            For Each subdir In children
                root = System.IO.Path.Combine(root, subdir)
                Directory.CreateDirectory(root)

                ' Windows levels inherit their parent's permissions and Linux levels get an
                ' auto-detected owner. Any other system raises NotImplementedException, whose
                ' message names the current machine's operating system.
                Select Case _source.OperatingSystem
                    Case Objects.OperatingSystem.Windows
                        Misc.Windows.InheritPermissionsFromParent(root)

                    Case Objects.OperatingSystem.Linux
                        Misc.Linux.SetDirectoryOwnerAutoDetect(root, False)

                    Case Else
                        Throw New NotImplementedException(Misc.Server.GetCurrentOperatingSystem().ToString())
                End Select
            Next
        End Sub

        ''' <summary>
        ''' Copies a file to the local file system.
        ''' </summary>
        ''' <param name="sourceFileName">The file to copy.</param>
        ''' <param name="destinationFileName">The destination relative to the local root.</param>
        Public Sub WriteFile(sourceFileName As String, destinationFileName As String) Implements IFileProviderClientWriteExtension.WriteFile
            ' The destination is taken relative to LocalRoot and normalised for the source
            ' server's operating system.
            Dim destPath = Path.Combine(LocalRoot, Misc.FileSystem.FixRelativeFilePath(destinationFileName, _source.OperatingSystem))
            Dim parent As String = Path.GetDirectoryName(destPath)

            ' Missing parent folders are created through CreateDirectory so that each new level
            ' gets its permissions.
            If Not Directory.Exists(parent) Then
                CreateDirectory(parent)
            End If

            ' Overwrites an existing destination, then applies permissions to the file itself.
            File.Copy(sourceFileName, destPath, True)

            Select Case _source.OperatingSystem
                Case Objects.OperatingSystem.Windows
                    Misc.Windows.InheritPermissionsFromParent(destPath)

                Case Objects.OperatingSystem.Linux
                    Misc.Linux.SetFileOwnerAutoDetect(destPath)

                Case Else
                    Throw New NotImplementedException(Misc.Server.GetCurrentOperatingSystem().ToString())

            End Select
        End Sub

        ''' <summary>
        ''' Deletes a file
        ''' </summary>
        ''' <param name="destinationFileName">The name of the file to delete.</param>
        Public Sub DeleteFile(destinationFileName As String) Implements IFileProviderClientWriteExtension.DeleteFile
            ' Deleting a file that does not exist is silently ignored.
            Dim destPath = Path.Combine(LocalRoot, Misc.FileSystem.FixRelativeFilePath(destinationFileName, _source.OperatingSystem))

            If File.Exists(destPath) Then
                File.Delete(destPath)
            End If
        End Sub

        ''' <summary>
        ''' Renames a file.
        ''' </summary>
        ''' <param name="destinationFileName">The name of the file.</param>
        ''' <param name="newDestinationFileName">The new name of the file.</param>
        Public Sub RenameFile(destinationFileName As String, newDestinationFileName As String) Implements IFileProviderClientWriteExtension.RenameFile
            Dim destPath = Path.Combine(LocalRoot, Misc.FileSystem.FixRelativeFilePath(destinationFileName, _source.OperatingSystem))
            Dim newdestPath = Path.Combine(LocalRoot, Misc.FileSystem.FixRelativeFilePath(newDestinationFileName, _source.OperatingSystem))

            ' Renaming a missing file does nothing. The target's folders are created first, and
            ' File.Move raises an IOException if the target already exists.
            If File.Exists(destPath) Then
                Dim parent As String = Path.GetDirectoryName(newdestPath)

                If Not Directory.Exists(parent) Then
                    CreateDirectory(parent)
                End If

                File.Move(destPath, newdestPath)
            End If
        End Sub

        ''' <summary>
        ''' Deletes empty directories left from other delete/rename calls.
        ''' </summary>
        ''' <param name="parentDirectory">The parent directory.</param>
        ''' <param name="startDirectory">The starting folder to delete child directories from.</param>
        Public Sub DeleteEmptyDirectories(parentDirectory As String, startDirectory As String) Implements IFileProviderClientWriteExtension.DeleteEmptyDirectories
            ' Both paths are made absolute under LocalRoot and normalised the same way, so the
            ' prefix check below compares like with like.
            parentDirectory = Misc.FileSystem.FixAbsoluteFilePath(Path.Combine(LocalRoot, Misc.FileSystem.FixRelativeFilePath(parentDirectory, _source.OperatingSystem)), _source.OperatingSystem)
            startDirectory = Misc.FileSystem.FixAbsoluteFilePath(Path.Combine(LocalRoot, Misc.FileSystem.FixRelativeFilePath(startDirectory, _source.OperatingSystem)), _source.OperatingSystem)

            ' Only a start directory inside parentDirectory, under the server's comparison rules,
            ' is processed; any other input does nothing.
            If startDirectory.StartsWith(parentDirectory, FileSystemStringComparison) Then
                If Directory.Exists(startDirectory) Then
                    ' Removing the empty directories is left to the source's FileSystemService,
                    ' which receives both absolute paths.
                    _source.FileSystemService.DeleteEmptyDirectoryStructure(startDirectory, parentDirectory)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Deletes a directory and it's contents using a recursive solution. 
        ''' </summary>
        ''' <param name="directory">The sub-directory of the client to delete recursively.</param>
        ''' <param name="recursive">True means this will delete all files and sub-directories in the specified directory.</param>
        Public Sub DeleteDirectory(directory As String, recursive As Boolean) Implements IFileProviderClientWriteExtension.DeleteDirectory
            directory = Misc.FileSystem.FixAbsoluteFilePath(Path.Combine(LocalRoot, Misc.FileSystem.FixRelativeFilePath(directory, _source.OperatingSystem)), _source.OperatingSystem)

            If System.IO.Directory.Exists(directory) Then
                ' Recursive deletion is left to the FileSystemService. The non-recursive branch
                ' uses DirectoryInfo.Delete, which fails if the directory is not empty.
                If recursive Then
                    _source.FileSystemService.DeleteDirectory(directory)
                Else
                    Dim d As New DirectoryInfo(directory)
                    d.Delete()
                End If
            End If
        End Sub

        ''' <summary>
        ''' The source for the file system
        ''' </summary>
        Public Property FileSource As Object Implements IFileProviderClient.FileSource
            Get
                Return _source
            End Get
            Set(value As Object)
                ' An Integer is treated as a server id and resolved through the server cache, and
                ' a Server is stored directly. Anything else, including Nothing, raises an
                ' exception naming the given type.
                If TypeOf value Is Integer Then
                    _source = Server.GetServerFromCache(CInt(value))
                ElseIf TypeOf value Is Server Then
                    _source = CType(value, Server)
                Else
                    Throw New Exception(String.Format("Unable to cast {0} to Server or Integer (ServerId).", If(value Is Nothing, "Nothing", value.GetType.ToString)))
                End If
            End Set
        End Property

        ''' <summary>
        ''' The directory of the local file system.
        ''' </summary>
        ''' <value>The base directory of the local file system client.</value>
        ''' <returns>The base directory of the local file system client.</returns>
        Public Property LocalRoot As String Implements IFileProviderClient.LocalRoot
            Get
                Return _remoteDirectory
            End Get
            Set(value As String)
                ' Non-empty roots are normalised with the source server's operating system, so
                ' FileSource must be set first. Empty or Nothing is stored unchanged and leaves
                ' the read methods throwing.
                If Not String.IsNullOrEmpty(value) Then
                    value = Misc.FileSystem.FixAbsolutePath(value, _source.OperatingSystem)
                End If

                Me._remoteDirectory = value
            End Set
        End Property

        ''' <summary>
        ''' The directory of the file system client.
        ''' </summary>
        Public Property RemoteRoot As String Implements IFileProviderClient.RemoteRoot
            Get
                ' The getter always returns an empty string and the setter discards the value, so
                ' this provider has no separate remote root.
                Return String.Empty
            End Get
            Set(value As String)

            End Set
        End Property
    End Class
End Namespace
