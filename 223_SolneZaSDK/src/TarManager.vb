' Opens, creates and lists tar archives, either plain or wrapped in gzip, bzip2 or LZMA
' compression, with the format chosen from the archive file's extension. Extraction and listing
' share one setup path: the source file is wrapped in a ThrottledStream, a decompressor is layered
' on top if needed, and a TarInputStream then walks the entries. Extraction checks every target
' path against the root folder and the virtual directory's permissions before it writes anything.
' Creation first builds a sorted list of relative file paths and then writes each file as a tar
' entry, keeping Linux permissions. Progress is reported through four events, and failures are
' either rethrown or logged depending on AbortOnException.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports ICSharpCode.SharpZipLib.BZip2
Imports ICSharpCode.SharpZipLib.GZip
Imports ICSharpCode.SharpZipLib.Tar
Imports SolneZa.Helper
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Misc.Compression

Partial Friend NotInheritable Class TarManager
    Implements IArchiveReader, IArchiveWriter, IDisposable

    ''' <summary>
    ''' When True, exceptions from extract, create and list are rethrown to the caller; when False
    ''' they are logged and the method returns its failure value.
    ''' </summary>
    Private _abortOnException As Boolean
    ''' <summary>
    ''' False after opening a gzip or bzip2 archive, because its uncompressed length is not known
    ''' until the whole stream has been decompressed.
    ''' </summary>
    Private _hasTotalUncompressedSize As Boolean
    ''' <summary>
    ''' Archive path given to the constructor; its extension selects the compression format for
    ''' every operation and for the compression-level limits.
    ''' </summary>
    Private _filename As String
    ''' <summary>
    ''' Holds the length read from the tar stream when extracting or listing, or the summed file
    ''' sizes when creating.
    ''' </summary>
    Private _totalUncompressedSize As Long = 0
    ''' <summary>
    ''' Zero leaves ThrottledStream unlimited; only the extract and list paths read this value.
    ''' </summary>
    Private _maximumBytesPerSecond As Long = 0
    ''' <summary>
    ''' Stored gzip level; the getter ignores it for ".tar" archives.
    ''' </summary>
    Private _compressionLevel As Integer = 5
    ''' <summary>
    ''' Only set by Dispose; no stream is held between calls, because each operation opens and
    ''' closes its own.
    ''' </summary>
    Private _disposed As Boolean = False
    ''' <summary>
    ''' Raised after each directory is created or visited and after each file is written, with the
    ''' entry's name relative to the root.
    ''' </summary>
    Public Event ExtractFile As IArchiveReader.ExtractFileEventHandler Implements IArchiveReader.ExtractFile
    ''' <summary>
    ''' Raised just before a file entry is written, with the entry size passed as both progress
    ''' arguments.
    ''' </summary>
    Public Event ExtractFileWithStream As IArchiveReader.ExtractFileWithStreamEventHandler Implements IArchiveReader.ExtractFileWithStream
    ''' <summary>
    ''' Raised after each file has been added to a new archive.
    ''' </summary>
    Public Event CreateArchiveFile As IArchiveWriter.CreateArchiveFileEventHandler Implements IArchiveWriter.CreateArchiveFile
    ''' <summary>
    ''' Raised before each file is read into a new archive, with the file length passed as both
    ''' progress arguments.
    ''' </summary>
    Public Event CreateArchiveFileWithStream As IArchiveWriter.CreateArchiveFileWithStreamEventHandler Implements IArchiveWriter.CreateArchiveFileWithStream

    ''' <summary>
    ''' Retrieve the current Gzip compression level
    ''' </summary>
    Public Property CompressionLevel() As Integer Implements IArchiveWriter.CompressionLevel
        Get
            ' An uncompressed ".tar" reports level 0 whatever was stored, matching the 0..0 range
            ' that the min and max properties give for that extension.
            If _filename.EndsWith(".tar", StringComparison.InvariantCultureIgnoreCase) Then
                Return 0
            Else
                Return _compressionLevel
            End If
        End Get
        Set(ByVal value As Integer)
            '' Make sure the setting is within range
            If (value < CompressionLevelMinValue) Or (value > CompressionLevelMaxValue) Then
                ' The bounds depend on the file name, so for ".tar" only 0 is accepted and for
                ' every other name only 1 through 9.
                Throw New ArgumentOutOfRangeException(value)
            End If

            '' Update the value
            _compressionLevel = value
        End Set
    End Property

    ''' <summary>
    ''' Maximum Gzip compression level
    ''' </summary>
    Public ReadOnly Property CompressionLevelMaxValue() As Integer Implements IArchiveWriter.CompressionLevelMaxValue
        Get
            ' The range is 1..9 for compressed names and collapses to 0..0 for a plain tar.
            If _filename.EndsWith(".tar", StringComparison.InvariantCultureIgnoreCase) Then
                Return 0
            Else
                Return 9
            End If
        End Get
    End Property

    ''' <summary>
    ''' Minimum Gzip compression level
    ''' </summary>
    Public ReadOnly Property CompressionLevelMinValue() As Integer Implements IArchiveWriter.CompressionLevelMinValue
        Get
            ' This is the lower bound used by the CompressionLevel setter.
            If _filename.EndsWith(".tar", StringComparison.InvariantCultureIgnoreCase) Then
                Return 0
            Else
                Return 1
            End If
        End Get
    End Property

    ''' <summary>
    ''' Constuctor for TarManager
    ''' </summary>
    ''' <param name="filename">Path to tarball to extract or create</param>
    Public Sub New(ByVal filename As String)
        ' The extension of this path decides how every later call reads or writes the archive.
        _filename = filename
    End Sub

    ''' <summary>
    ''' Returns True when the resolved candidate is the root itself or lies beneath it; extraction
    ''' uses this to reject entry names that climb out of the target folder.
    ''' </summary>
    Private Shared Function IsInsideFolder(ByVal candidatePath As String, ByVal rootFolder As String) As Boolean
        ' An empty root is treated as the current directory, and trailing separators are removed
        ' so that the prefix test below adds exactly one separator.
        Dim basePath As String = Path.GetFullPath(If(String.IsNullOrEmpty(rootFolder), ".", rootFolder)).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)
        ' GetFullPath collapses ".." segments, so "/srv/site/../etc/passwd" becomes
        ' "/srv/etc/passwd" before the comparison.
        Dim fullPath As String = Path.GetFullPath(candidatePath)
        ' Unix paths are compared case-sensitively, while other platforms ignore case, as their
        ' file systems do.
        Dim comparison As StringComparison = If(Environment.OSVersion.Platform = PlatformID.Unix, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
        ' Appending a separator to the base stops near-miss prefixes: with base "/srv/site",
        ' "/srv/site/a" passes but "/srv/site2/a" fails, as does "/srv/etc/passwd".
        Return fullPath.TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar).Equals(basePath, comparison) OrElse fullPath.StartsWith(basePath & Path.DirectorySeparatorChar, comparison)
    End Function

    ''' <summary>
    ''' The caller only invokes this once it knows folderPath does not exist, so the starting path
    ''' is added to the list without being checked.
    ''' </summary>
    Private Sub CreateNonExistentFolder(ByVal folderPath As String, ByVal rootfolder As String)
        Dim iDir As IO.DirectoryInfo
        Dim iFolderList As New List(Of String)
        iFolderList.Add(folderPath)

        ' Walks upward until it reaches an existing ancestor, collecting each missing level; for
        ' "/r/a/b/c" with only "/r" present the list becomes c, b, a.
        Do
            folderPath = IO.Path.GetDirectoryName(folderPath)
            iDir = New IO.DirectoryInfo(folderPath)
            If iDir.Exists = False Then iFolderList.Add(folderPath)
        Loop Until iDir.Exists

        ' Iterating backwards creates parents before children (a, then a/b, then a/b/c) and
        ' applies Linux ownership to each new level.
        For I = iFolderList.Count - 1 To 0 Step -1
            IO.Directory.CreateDirectory(iFolderList(I))
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                Linux.SetDirectoryOwnerAutoDetect(iFolderList(I), False)
            End If

            ' The reported name is relative to the root: "/r/a" with root "/r" loses the root text
            ' and its leading separator, giving "a".
            RaiseEvent ExtractFile(Me, New ExtractFileEventArgs(iFolderList(I).Replace(rootfolder, String.Empty).TrimStart(Misc.FileSystem.GetOperatingSystemDirectorySeparator(Server.GetCurrentOperatingSystem()))))
        Next
    End Sub

    ''' <summary>
    ''' Extract archive to path on filesystem.
    ''' </summary>
    ''' <param name="rootPath">Path on the filesystem to extract archive</param>
    ''' <returns>Boolean - Based on archive extraction</returns>
    Public Function DECOMPRESSARCHIVE(ByVal rootPath As String, ByVal virtualDirectory As VirtualFileSystem.VirtualDirectory) As Boolean Implements IArchiveReader.ExtractArchive
        ' Extracts every non-symlink entry under rootPath, checking path containment and
        ' virtual-directory permissions first; returns True on success, and returns False (the
        ' Function default) when an exception is logged instead of rethrown.
        Dim entry As TarEntry
        Dim decompressedStream As Stream = Nothing
        Dim extensionText As String = Nothing
        Dim tempFile As String = Nothing
        Dim vsEntry As String
        Dim vsDir As String
        ' Computed once and reused for the ownership and permission calls on each entry.
        Dim isLinux As Boolean = Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Linux

        Try
            Using sourceStream As FileStream = New FileStream(_filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using throttled As ThrottledStream = New ThrottledStream(sourceStream, 0)
                    ' Zero is passed to the constructor, so throttling is applied only when a
                    ' positive limit has been configured.
                    If _maximumBytesPerSecond > 0 Then throttled.MaximumBytesPerSecond = _maximumBytesPerSecond

                    ' The extension is lowercased, so "ARCHIVE.TGZ" matches ".tgz"; any unlisted
                    ' extension falls through with decompressedStream left Nothing and is read as
                    ' a plain tar.
                    extensionText = Path.GetExtension(_filename).ToLower
                    Select Case extensionText
                        Case ".tar"
                            '' Just unarchive
                            Using tar As New TarInputStream(throttled) With {.IsStreamOwner = False}
                                ' For a plain tar the total size is taken from the stream's
                                ' length, and IsStreamOwner False keeps the throttled stream open
                                ' for the entry loop that follows.
                                _hasTotalUncompressedSize = True
                                _totalUncompressedSize = tar.Length
                                tar.Close()
                            End Using
                        Case ".gz", ".tgz"
                            '' Decompress using GZIP then unarchive
                            _hasTotalUncompressedSize = False
                            ' The decompressor wraps the throttled stream, so the limit applies to
                            ' compressed bytes read from disk.
                            decompressedStream = New GZipInputStream(throttled)
                        Case ".bz2", ".tbz"
                            '' Decompress using BZIP2 then unarchive
                            _hasTotalUncompressedSize = False
                            decompressedStream = New BZip2InputStream(throttled)
                        Case ".lzma"
                            '' Decompress using LZMA then unarchive
                            tempFile = Path.Combine(Utility.GetTempPath, String.Format("solneza-archive-{0}", Guid.NewGuid))
                            Using writeStream As FileStream = New FileStream(tempFile, FileMode.CreateNew)
                                ' The writer is closed before the file is reopened for reading, so
                                ' all decompressed bytes are on disk.
                                SevenZip.Lzma.Decompress(throttled, writeStream)
                                writeStream.Close()

                                ' The temporary file is wrapped in a new ThrottledStream so the
                                ' later tar reading is limited like the other formats.
                                decompressedStream = New ThrottledStream(New FileStream(tempFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite), 0)
                                Using tar As New TarInputStream(decompressedStream) With {.IsStreamOwner = False}
                                    _hasTotalUncompressedSize = True
                                    _totalUncompressedSize = tar.Length
                                    tar.Close()
                                End Using

                                '' Reset because its a new stream
                                If _maximumBytesPerSecond > 0 Then DirectCast(decompressedStream, ThrottledStream).MaximumBytesPerSecond = _maximumBytesPerSecond
                            End Using
                    End Select

                    '' Get file list        
                    Using tarStream = New TarInputStream(IIf(decompressedStream Is Nothing, throttled, decompressedStream))
                        ' Go through all entries
                        entry = tarStream.GetNextEntry

                        ' Each iteration handles one header; symbolic-link entries are skipped
                        ' entirely and only advance the reader.
                        While Not entry Is Nothing
                            If entry.IsSymlink = False Then
                                'Files wont be extracted with this TAR lib if they are symbolic links, only directory will be created, files will be extracted outside of solneza (/etc/sshd.conf for example, empty folder will be created at /etc directory instead of file)
                                If entry.IsDirectory Then
                                    '' Find relative directory and filename
                                    Dim directoryName As String = entry.Name.Replace(ForwardSlash, System.IO.Path.DirectorySeparatorChar).Replace(ReverseSlash, System.IO.Path.DirectorySeparatorChar)
                                    ' Path.Combine returns the second argument alone when it is
                                    ' rooted, so an absolute entry name is caught by the
                                    ' containment check rather than silently joined.
                                    vsDir = Path.Combine(rootPath, directoryName)
                                    ' A name such as "../../etc" resolves outside rootPath and
                                    ' aborts the whole extraction with a SecurityException.
                                    If Not IsInsideFolder(vsDir, rootPath) Then Throw New SolneZa.SDK.Security.SecurityException(String.Format("Access denied to {0}. {1}", directoryName, SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied))

                                    '' Make sure the folders are create (if not already)
                                    If Not System.IO.Directory.Exists(vsDir) Then
                                        ' Creation needs CanCreateDirectory, while an existing
                                        ' folder only needs CanViewDirectory; either failure
                                        ' aborts the extraction.
                                        If virtualDirectory.CanCreateDirectory(vsDir) = False Then Throw New SolneZa.SDK.Security.SecurityException(String.Format("Access denied to {0}. {1}", vsDir.Replace(rootPath, String.Empty), SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied))
                                        System.IO.Directory.CreateDirectory(vsDir)
                                        ' New directories get their owner set on Linux, and the
                                        ' permission bits from the header follow below.
                                        If isLinux Then Linux.SetDirectoryOwnerAutoDetect(vsDir, False)
                                    Else
                                        If virtualDirectory.CanViewDirectory(vsDir) = False Then Throw New SolneZa.SDK.Security.SecurityException(String.Format("Access denied to {0}. {1}", vsDir.Replace(rootPath, String.Empty), SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied))
                                    End If

                                    '' Apply permissions
                                    If isLinux AndAlso (entry.TarHeader.Mode > 0) Then
                                        ' A mode of zero means the header carries no permission
                                        ' bits, so the file system default is kept.
                                        Linux.SetPermission(vsDir, entry.TarHeader.Mode)
                                    End If

                                    ' The event carries the entry name as stored in the archive,
                                    ' not the separator-normalised path.
                                    RaiseEvent ExtractFile(Me, New ExtractFileEventArgs(entry.Name))
                                Else
                                    '' Find relative directory and filename
                                    Dim directoryName As String = entry.Name.Replace(ForwardSlash, System.IO.Path.DirectorySeparatorChar).Replace(ReverseSlash, System.IO.Path.DirectorySeparatorChar)


                                    ' The same containment rule used for directories is applied to
                                    ' file entries before any permission check.
                                    vsEntry = Path.Combine(rootPath, directoryName)
                                    ' Checking here, before any directory creation, means a
                                    ' rejected entry leaves nothing behind on disk.
                                    If Not IsInsideFolder(vsEntry, rootPath) Then Throw New SolneZa.SDK.Security.SecurityException(String.Format("Access denied to {0}. {1}", directoryName, SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied))
                                    vsDir = Path.GetDirectoryName(vsEntry)
                                    ' Logs the separator-normalised relative name.
                                    LogManager.WriteDebug("Extracting file inside archive {0}", directoryName)
                                    '' Check permission
                                    If virtualDirectory.CanCreateFile(vsEntry) = False Then Throw New SolneZa.SDK.Security.SecurityException(String.Format("Access denied to {0}. {1}", directoryName, SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied))

                                    ' When the virtual directory restricts executables, any header
                                    ' mode with execute bits makes the helper throw and stops the
                                    ' extraction.
                                    If virtualDirectory.RestrictLinuxExe AndAlso entry.TarHeader.Mode > 0 Then
                                        Linux.ThrowExceptionIfHasExecutePermissions(directoryName, entry.TarHeader.Mode)
                                    End If

                                    '' Make sure the folder exists
                                    If Not System.IO.Directory.Exists(vsDir) Then
                                        '' Check permission
                                        If virtualDirectory.CanCreateDirectory(vsDir) = False Then Throw New SolneZa.SDK.Security.SecurityException(String.Format("Access denied to {0}. {1}", vsDir.Replace(rootPath, String.Empty), SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied))
                                        '' Create the nonexistent folder
                                        CreateNonExistentFolder(vsDir, rootPath)
                                    Else
                                        '' Check permission
                                        If virtualDirectory.CanViewDirectory(vsDir) = False Then Throw New SolneZa.SDK.Security.SecurityException(String.Format("Access denied to {0}. {1}", vsDir.Replace(rootPath, String.Empty), SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied))
                                    End If


                                    ' Progress is reported before the copy, with the entry size
                                    ' passed for both arguments.
                                    RaiseEvent ExtractFileWithStream(Me, New ExtractProgressEventArgs(entry.Size, entry.Size))
                                    ' Write directly to disk
                                    Using newFile As FileStream = New FileStream(vsEntry, FileMode.Create)
                                        ' FileMode.Create truncates an existing file at the
                                        ' target, so extracting an archive overwrites matching
                                        ' files in place.
                                        tarStream.CopyEntryContents(newFile)
                                        newFile.Close()
                                    End Using

                                    ' Permissions are applied after writing, so a read-only mode
                                    ' cannot block the write above.
                                    RaiseEvent ExtractFile(Me, New ExtractFileEventArgs(entry.Name))
                                    '' Apply permissions
                                    If isLinux AndAlso (entry.TarHeader.Mode > 0) Then
                                        ' The mode is set only on Linux and only when the header
                                        ' stored one.
                                        Linux.SetPermission(vsEntry, entry.TarHeader.Mode)
                                    End If
                                End If
                            End If

                            ' Advancing after the body has been copied keeps the reader aligned on
                            ' the next header.
                            entry = tarStream.GetNextEntry
                        End While

                        tarStream.Close()
                    End Using

                    ' Returning inside the Using blocks still runs the Finally below, which
                    ' deletes the LZMA temporary file and closes the decompressor.
                    Return True
                End Using
            End Using
        Catch ex As Exception
            ' Rethrowing skips the False return; logging lets the method fall through and return
            ' False.
            If _abortOnException Then
                Throw
            Else
                ' The exception is only logged, so the method falls through to its False return.
                LogManager.WriteError(ex)
            End If
        Finally
            '' Clean up temp file if exists
            If Not tempFile Is Nothing AndAlso File.Exists(tempFile) Then File.Delete(tempFile)
            ' The decompressor is not owned by a Using block because it is chosen inside the
            ' Select, so it is closed here.
            If Not decompressedStream Is Nothing Then
                decompressedStream.Close()
                decompressedStream.Dispose()
                decompressedStream = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Called for creating archive.  Compresses files found in rootpath to a single tarball.
    ''' </summary>
    ''' <param name="rootPath">The path to the root files and folders to archive</param>
    ''' <param name="files">An optional array of files/folders to be included in the archive.  Pass Nothing to insert all files/folder from the root path.</param>  
    ''' <returns>Boolean: True = Success, False = Errors</returns>  
    Public Function CREATEARCHIVE(ByVal rootPath As String, ByVal files() As String, ByVal virtualDirectory As VirtualFileSystem.VirtualDirectory) As Boolean Implements IArchiveWriter.CreateArchive
        ' Builds a sorted list of relative paths, expands directories into their files, then
        ' writes one entry per existing file in the format chosen by the extension.
        Try
            ' The total is always known when creating, because it is the sum of the source file
            ' lengths.
            _hasTotalUncompressedSize = True
            _totalUncompressedSize = 0

            ' rDir.FullName is the base that AbsoluteToRelativeFilePath uses to turn absolute
            ' paths into archive-relative ones.
            Dim rDir As DirectoryInfo = New DirectoryInfo(rootPath)
            Dim iLoop As Integer
            Dim thefiles() As IO.FileInfo
            Dim fiAppFile As FileInfo
            Dim filename As String

            ' With no list given, the top-level files and folders of rootPath are taken; folder
            ' contents are expanded in the next loop.
            If files Is Nothing OrElse files.Length = 0 Then
                ' Get files to be compressed
                For Each subfile In rDir.GetFileSystemInfos()
                    ' The array grows by one slot per item: ReDim creates the first slot and ReDim
                    ' Preserve appends each later one.
                    If files Is Nothing Then
                        ReDim files(0)
                    Else
                        ReDim Preserve files(files.Length)
                    End If

                    ' Only plain files add to the total here, because folders are counted when
                    ' their files are expanded below.
                    If File.Exists(subfile.FullName) Then
                        Dim fi As New FileInfo(subfile.FullName)
                        _totalUncompressedSize += fi.Length
                    End If
                    ' Add filename to file list
                    files(files.Length - 1) = Misc.FileSystem.AbsoluteToRelativeFilePath(rDir.FullName, subfile.FullName, Server.GetCurrentOperatingSystem())
                Next
            Else
                ' For a caller-supplied list, the sizes of the named files are summed; folder
                ' entries are skipped by Exists and counted during expansion.
                For Each relativePath In files
                    Dim fi As New FileInfo(Path.Combine(rootPath, relativePath))
                    If fi.Exists Then
                        _totalUncompressedSize += fi.Length
                    End If
                Next
            End If

            ' The For bounds are evaluated once, so the files appended inside the loop are not
            ' revisited and only the original items are expanded.
            For iLoop = files.Length - 1 To 0 Step -1
                filename = files(iLoop)

                ' Each item is probed as a directory; plain files fail Exists and are kept as they
                ' are.
                Dim rFI As New DirectoryInfo(Path.Combine(rootPath, filename))
                If rFI.Exists Then
                    ' Takes every file at every depth; subfolders themselves are not added, only
                    ' the files they contain.
                    thefiles = rFI.GetFiles("*.*", SearchOption.AllDirectories)
                    For Each rtnFile In thefiles
                        If files Is Nothing Then
                            ReDim files(0)
                        Else
                            ReDim Preserve files(files.Length)
                        End If
                        ' Each expanded file adds its length; for a folder "docs" holding 10 and
                        ' 20 byte files, the total grows by 30.
                        _totalUncompressedSize += rtnFile.Length

                        ' Add filename to file list
                        files(files.Length - 1) = Misc.FileSystem.AbsoluteToRelativeFilePath(rDir.FullName, rtnFile.FullName, Server.GetCurrentOperatingSystem())
                    Next
                End If
            Next

            '' Sort the file listing
            Array.Sort(files)

            ' Open our archive stream
            Dim outStream As Stream = Nothing
            ' These two flags select single-file modes that write raw file bytes into one
            ' compressed stream without tar headers.
            Dim bzip2File As Boolean = False
            ' Set together with bzip2File by the single-file checks below, and tested before the
            ' tar path.
            Dim gzipFile As Boolean = False


            ' A plain tar is written straight to the file, with no compression layer.
            If _filename.EndsWith(".tar", StringComparison.InvariantCultureIgnoreCase) Then
                outStream = New FileStream(_filename, FileMode.Create)
            ElseIf _filename.EndsWith(".gz", StringComparison.InvariantCultureIgnoreCase) _
                Or _filename.EndsWith(".tgz", StringComparison.InvariantCultureIgnoreCase) Then
                outStream = New GZipOutputStream(New FileStream(_filename, FileMode.Create))
                DirectCast(outStream, GZipOutputStream).IsStreamOwner = True
                ' The level comes from the CompressionLevel getter, which gives the stored value
                ' for this extension.
                DirectCast(outStream, GZipOutputStream).SetLevel(CompressionLevel)
            ElseIf _filename.EndsWith(".bz2", StringComparison.InvariantCultureIgnoreCase) _
                Or _filename.EndsWith(".tbz", StringComparison.InvariantCultureIgnoreCase) Then
                ' The same level value is passed as the second BZip2OutputStream constructor
                ' argument.
                outStream = New BZip2OutputStream(New FileStream(_filename, FileMode.Create), CompressionLevel)
                DirectCast(outStream, BZip2OutputStream).IsStreamOwner = True
            ElseIf _filename.EndsWith(".gz", StringComparison.InvariantCultureIgnoreCase) AndAlso files.Length = 1 Then
                gzipFile = True
            ElseIf _filename.EndsWith(".bz2", StringComparison.InvariantCultureIgnoreCase) AndAlso files.Length = 1 Then
                bzip2File = True
            Else
                ' Any other extension stops creation before the archive file is opened.
                Throw New NotImplementedException(String.Format("Error creating archive file.  Destination filename [{0}] is not compatible with a single file specified like {1}", IO.Path.GetFileName(_filename), files.Length))
            End If

            ' Streams each listed file's raw bytes into a single bzip2 output, with no tar entry
            ' headers.
            If bzip2File Then
                Using bzip2Output As New BZip2OutputStream(New FileStream(_filename, FileMode.OpenOrCreate))
                    For Each relativePath In files
                        fiAppFile = New FileInfo(Path.Combine(rootPath, relativePath))

                        If fiAppFile.Exists Then
                            ' An unreadable file aborts the whole archive rather than being
                            ' skipped.
                            If virtualDirectory.CanReadFile(fiAppFile.FullName) = False Then Throw New SolneZa.SDK.Security.SecurityException(String.Format("Access denied to {0}. {1}", fiAppFile.Name, SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied))

                            '' Start file event
                            RaiseEvent CreateArchiveFileWithStream(Me, New CreateArchiveProgressEventArgs(fiAppFile.Length, fiAppFile.Length))
                            LogManager.WriteDebug("Reading File: {0} ({1})", fiAppFile.FullName, Misc.FileSystem.GetFileSizeFromBytes(fiAppFile.Length))

                            '' Start reading the file
                            Using dataStream As Stream = IO.File.Open(fiAppFile.FullName, FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                                ' A VB array declaration gives the upper bound, so this allocates
                                ' one byte more than the count passed to each Read.
                                Dim buffer(1966080) As Byte
                                Dim bytesRead As Integer
                                Dim dataLen As Long
                                dataLen = dataStream.Length


                                ' The loop counts down from the length captured at open; each Read
                                ' may return fewer bytes than asked, and dataLen drops by exactly
                                ' what was read.
                                While dataLen > 0
                                    ''Add byte read to buffer and read
                                    bytesRead = dataStream.Read(buffer, 0, 1966080)
                                    bzip2Output.Write(buffer, 0, bytesRead)
                                    dataLen -= bytesRead
                                End While
                                dataStream.Close()
                                dataStream.Dispose()
                            End Using

                            RaiseEvent CreateArchiveFile(Me, New CreateArchiveFileEventArgs(fiAppFile.Name))
                        End If
                    Next
                    ' The stream is closed before the early return, so the compressed output is
                    ' finished inside this branch.
                    bzip2Output.Close()
                    bzip2Output.Dispose()
                    Return True
                End Using
            ElseIf gzipFile Then
                Using gzipOutput As New GZipOutputStream(New FileStream(_filename, FileMode.OpenOrCreate))
                    For Each relativePath In files
                        fiAppFile = New FileInfo(Path.Combine(rootPath, relativePath))

                        ' Unless security is disabled, a file named web.config (compared in lower
                        ' case) is left out; other files still need CanReadFile.
                        If fiAppFile.Exists And (virtualDirectory.DisableSecurity Or ((virtualDirectory.DisableSecurity = False) And (fiAppFile.Name.ToLower <> "web.config"))) Then
                            If virtualDirectory.CanReadFile(fiAppFile.FullName) = False Then Throw New SolneZa.SDK.Security.SecurityException(String.Format("Access denied to {0}. {1}", fiAppFile.Name, SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied))

                            '' Start file event
                            RaiseEvent CreateArchiveFileWithStream(Me, New CreateArchiveProgressEventArgs(fiAppFile.Length, fiAppFile.Length))
                            ' Logs the full path together with its readable size before the copy
                            ' begins.
                            LogManager.WriteDebug("Reading File: {0} ({1})", fiAppFile.FullName, Misc.FileSystem.GetFileSizeFromBytes(fiAppFile.Length))

                            '' Start reading the file
                            Using dataStream As Stream = IO.File.Open(fiAppFile.FullName, FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                                Dim buffer(1966080) As Byte
                                Dim bytesRead As Integer
                                Dim dataLen As Long
                                dataLen = dataStream.Length


                                ' The same count-down copy as the bzip2 branch, writing into the
                                ' gzip output.
                                While dataLen > 0
                                    ''Add byte read to buffer and read
                                    bytesRead = dataStream.Read(buffer, 0, 1966080)
                                    gzipOutput.Write(buffer, 0, bytesRead)
                                    dataLen -= bytesRead
                                End While
                                dataStream.Close()
                                dataStream.Dispose()
                            End Using

                            RaiseEvent CreateArchiveFile(Me, New CreateArchiveFileEventArgs(fiAppFile.Name))
                        End If
                    Next

                    ' The output is closed explicitly before returning True.
                    gzipOutput.Close()
                    gzipOutput.Dispose()
                    Return True
                End Using
            End If

            ' The Using disposes outStream on any exit, while IsStreamOwner below lets the tar
            ' writer close it as well.
            Using outStream
                Using tarOutput = TarArchive.CreateOutputTarArchive(outStream)
                    ' The root is stored without trailing slashes so the prefix test and Substring
                    ' below strip exactly one separator.
                    tarOutput.RootPath = rootPath.TrimEnd("/"c, "\"c)
                    tarOutput.IsStreamOwner = True

                    For Each relativePath In files
                        ' Folders in the list fail FileInfo.Exists and are skipped, so only files
                        ' become entries.
                        fiAppFile = New FileInfo(Path.Combine(rootPath, relativePath))
                        If fiAppFile.Exists Then
                            ' Each file needs CanReadFile; one refusal aborts the archive.
                            If virtualDirectory.CanReadFile(fiAppFile.FullName) = False Then Throw New SolneZa.SDK.Security.SecurityException(String.Format("Access denied to {0}. {1}", fiAppFile.Name, SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied))

                            RaiseEvent CreateArchiveFileWithStream(Me, New CreateArchiveProgressEventArgs(fiAppFile.Length, fiAppFile.Length))
                            LogManager.WriteDebug("Reading File: {0} ({1})", fiAppFile.FullName, Misc.FileSystem.GetFileSizeFromBytes(fiAppFile.Length))
                            ' Create new tar entry
                            Dim entry As TarEntry

                            ' For a symbolic link, the entry is built from the link's target path.
                            If Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Linux AndAlso Linux.IsSymLink(fiAppFile.FullName) Then
                                entry = TarEntry.CreateEntryFromFile(Linux.GetSymLinkPath(fiAppFile.FullName))
                            Else
                                entry = TarEntry.CreateEntryFromFile(fiAppFile.FullName)
                            End If

                            If Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Linux Then
                                ' A slash is prefixed so the name can be compared with the
                                ' absolute RootPath: "srv/site/a/b.txt" becomes
                                ' "/srv/site/a/b.txt", and with RootPath "/srv/site" (9
                                ' characters) Substring(10) leaves "a/b.txt".
                                Dim newName As String = String.Format("/{0}", entry.Name)
                                If newName.StartsWith(tarOutput.RootPath) Then
                                    entry.Name = newName.Substring(tarOutput.RootPath.Length + 1)
                                End If

                                ' An entry built from a link target carries the target's file
                                ' name, so that name is replaced with the link's own name.
                                If Linux.IsSymLink(fiAppFile.FullName) Then
                                    Dim slnkPath As String = Linux.GetSymLinkPath(fiAppFile.FullName)
                                    entry.Name = entry.Name.Replace(System.IO.Path.GetFileName(slnkPath), fiAppFile.Name)
                                End If
                            Else
                                ' Off Linux, the relative path from the sorted list is used
                                ' directly as the entry name.
                                entry.Name = relativePath
                            End If

                            ' Set linux file permission and write entry
                            If Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Linux Then
                                Try
                                    ' Copies the file's Linux permission bits into the header; a
                                    ' lookup failure is rethrown naming the file.
                                    entry.TarHeader.Mode = Linux.GetLinuxFilePermissions(fiAppFile.FullName)
                                Catch ex As InvalidOperationException
                                    Throw New Exception(String.Format("Failed to get the file permission for {0}", fiAppFile.FullName), ex)
                                End Try
                            End If

                            ' The True argument asks the tar writer to recurse; the listed paths
                            ' are files, since folders were filtered out above.
                            tarOutput.WriteEntry(entry, True)

                            RaiseEvent CreateArchiveFile(Me, New CreateArchiveFileEventArgs(entry.Name))
                        End If
                    Next

                    ' Close stream
                    tarOutput.Close()
                End Using
            End Using
            ' Reached after the tar writer and the output stream have both been closed.
            Return True
        Catch ex As Exception
            ' If the exception is logged instead of rethrown, the method falls through and returns
            ' False.
            If _abortOnException Then
                Throw
            Else
                LogManager.WriteError(ex)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Create an XML file from archive in memory.  
    ''' </summary>
    ''' <returns>String containing XML content</returns>
    Public Function CreateXML() As String Implements IArchiveReader.GetFileListXml
        ' Lists every non-directory entry as XML with its name, size and CRC32; it opens the
        ' archive exactly as extraction does and returns an empty string after a logged failure.
        Dim decompressedStream As Stream = Nothing
        Dim extensionText As String = Nothing
        Dim tempFile As String = Nothing

        Try
            Using sourceStream As FileStream = New FileStream(_filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using throttled = New ThrottledStream(sourceStream, 0)
                    If _maximumBytesPerSecond > 0 Then throttled.MaximumBytesPerSecond = _maximumBytesPerSecond
                    ' The format is chosen by the same lowercased-extension rules as extraction,
                    ' so unknown extensions are read as a plain tar.
                    extensionText = Path.GetExtension(_filename).ToLower
                    Select Case extensionText
                        Case ".tar"
                            '' Just unarchive
                            Using tar As New TarInputStream(throttled) With {.IsStreamOwner = False}
                                _hasTotalUncompressedSize = True
                                _totalUncompressedSize = tar.Length
                                tar.Close()
                            End Using
                        Case ".gz", ".tgz"
                            '' Decompress using GZIP then unarchive
                            _hasTotalUncompressedSize = False
                            decompressedStream = New GZipInputStream(throttled)
                        Case ".bz2", ".tbz"
                            '' Decompress using BZIP2 then unarchive
                            _hasTotalUncompressedSize = False
                            decompressedStream = New BZip2InputStream(throttled)
                        Case ".lzma"
                            '' Decompress using LZMA then unarchive
                            tempFile = Path.Combine(Utility.GetTempPath, String.Format("solneza-archive-{0}", Guid.NewGuid))
                            Using writeStream As FileStream = New FileStream(tempFile, FileMode.CreateNew)
                                SevenZip.Lzma.Decompress(throttled, writeStream)
                                writeStream.Close()

                                decompressedStream = New ThrottledStream(New FileStream(tempFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite), 0)
                                Using tar As New TarInputStream(decompressedStream) With {.IsStreamOwner = False}
                                    _hasTotalUncompressedSize = True
                                    _totalUncompressedSize = tar.Length
                                    tar.Close()
                                End Using

                                '' Reset because its a new stream
                                If _maximumBytesPerSecond > 0 Then DirectCast(decompressedStream, ThrottledStream).MaximumBytesPerSecond = _maximumBytesPerSecond
                            End Using
                    End Select

                    ' The XML is built in memory and read back as a string at the end.
                    Using memStream As MemoryStream = New MemoryStream
                        ' Encoding.Default also sets the encoding named in the XML declaration,
                        ' and the StreamReader below decodes the bytes back.
                        Using xmlDoc = New XmlTextWriter(memStream, Encoding.Default)
                            xmlDoc.Formatting = Formatting.Indented
                            xmlDoc.WriteStartDocument(True)
                            ' All file elements are nested under this single root element.
                            xmlDoc.WriteStartElement(XmlArchiveRoot)

                            ' Create handle to archive
                            Using tarStream = New TarInputStream(IIf(decompressedStream Is Nothing, throttled, decompressedStream))
                                ' Each entry's body must be read to compute its CRC32, so the
                                ' whole archive is decompressed once.
                                Dim entry As TarEntry = tarStream.GetNextEntry

                                ' Go through all entries
                                Dim crc32 As String
                                While Not entry Is Nothing
                                    ' Directory entries produce no element; symbolic links are not
                                    ' filtered here.
                                    If Not entry.IsDirectory Then
                                        Dim entryName As String = entry.Name.Replace("\"c, "/"c)

                                        '' Get the files checksum (prevents large files from filling system memory)
                                        If entry.Size <= 209715200 Then
                                            Using newFile As MemoryStream = New MemoryStream
                                                tarStream.CopyEntryContents(newFile)
                                                newFile.Position = 0
                                                crc32 = Misc.FileSystem.GetStreamCrc32(newFile)
                                            End Using
                                        Else
                                            ' GetTempFileName creates an empty file, which is why
                                            ' FileMode.Open succeeds on the next line.
                                            Dim tempName As String = System.IO.Path.GetTempFileName
                                            Try
                                                Using newFile As Stream = IO.File.Open(tempName, FileMode.Open, FileAccess.ReadWrite)
                                                    tarStream.CopyEntryContents(newFile)
                                                    newFile.Position = 0
                                                    crc32 = Misc.FileSystem.GetStreamCrc32(newFile)
                                                    newFile.Close()
                                                    IO.File.Delete(tempName)
                                                End Using
                                            Finally
                                                ' Deletes the temporary file if an exception stopped
                                                ' the inner delete from running.
                                                If IO.File.Exists(tempName) Then IO.File.Delete(tempName)
                                            End Try
                                        End If

                                        '' Write to XML
                                        xmlDoc.WriteStartElement(XmlElementArchiveFile)
                                        ' Backslashes become forward slashes, so archives made on
                                        ' Windows list portable names.
                                        xmlDoc.WriteAttributeString(XmlAttributeFilename, entryName.Replace("\"c, "/"c))
                                        ' The size comes from the tar header, not from the bytes
                                        ' that were copied.
                                        xmlDoc.WriteAttributeString(XmlAttributeFileSize, entry.Size)
                                        xmlDoc.WriteAttributeString(XmlAttributeCrc32, crc32)
                                        xmlDoc.WriteEndElement()
                                    End If

                                    entry = tarStream.GetNextEntry
                                End While

                                tarStream.Close()
                            End Using

                            ' Closes the root element; Flush pushes the buffered XML into
                            ' memStream.
                            xmlDoc.WriteEndElement()
                            xmlDoc.Flush()
                            ' The position is rewound so the reader starts at the beginning of the
                            ' written XML.
                            memStream.Position = 0

                            ' Read out output and return
                            Using reader As New StreamReader(memStream)
                                Return reader.ReadToEnd
                            End Using
                        End Using
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' Rethrows when aborting on errors; otherwise the error is logged and execution falls
            ' through to the empty-string return.
            If _abortOnException Then
                Throw
            Else
                LogManager.WriteError(ex)
            End If
        Finally
            '' Clean up temp file if exists
            If Not tempFile Is Nothing AndAlso File.Exists(tempFile) Then File.Delete(tempFile)
            ' Closes the decompressor or the LZMA temp-file stream, which no Using block owns.
            If Not decompressedStream Is Nothing Then
                decompressedStream.Close()
                decompressedStream.Dispose()
                decompressedStream = Nothing
            End If
        End Try

        '' Error condition
        Return String.Empty
    End Function

    ''' <summary>
    ''' Maximum number of bytes to read/update per second.  Set to zero to disable throttling.
    ''' </summary>
    Public Property MaximumBytesPerSecond As Long Implements IArchiveReader.MaximumBytesPerSecond
        Get
            ' Read at the start of each extract or list call, so changing it mid-operation has no
            ' effect.
            Return _maximumBytesPerSecond
        End Get
        Set(ByVal value As Long)
            ' No range check is made; zero or a negative value leaves throttling off, because only
            ' positive values are applied.
            _maximumBytesPerSecond = value
        End Set
    End Property

    ''' <summary>
    ''' Shared by the reader and writer interfaces and read in each method's Catch block.
    ''' </summary>
    Public Property AbortOnException As Boolean Implements IArchiveReader.AbortOnException, IArchiveWriter.AbortOnException
        Get
            Return _abortOnException
        End Get
        Set(value As Boolean)
            _abortOnException = value
        End Set
    End Property

    ''' <summary>
    ''' Only meaningful after an operation: set from the tar length for plain tar and LZMA, from
    ''' summed file sizes when creating, and left unchanged for gzip and bzip2 reads.
    ''' </summary>
    Public ReadOnly Property TotalUncompressedSize As Long Implements IArchiveReader.TotalUncompressedSize, IArchiveWriter.TotalUncompressedSize
        Get
            Return _totalUncompressedSize
        End Get
    End Property

    ''' <summary>
    ''' Tells callers whether TotalUncompressedSize was filled in by the most recent operation.
    ''' </summary>
    Public ReadOnly Property HasTotalUncompressedSize As Boolean Implements IArchiveReader.HasTotalUncompressedSize, IArchiveWriter.HasTotalUncompressedSize
        Get
            Return _hasTotalUncompressedSize
        End Get
    End Property

    ''' <summary>
    ''' Only records the flag; no stream or file handle is kept between operations.
    ''' </summary>
    Protected Sub Dispose(ByVal disposing As Boolean)
        _disposed = True
    End Sub

    ''' <summary>
    ''' Suppresses finalization, since the class declares no finalizer work.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Ignored, in line with SupportsPassword returning False.
    ''' </summary>
    Public Sub SetPassword(ByVal password As String) Implements IArchiveWriter.SetPassword
    End Sub

    ''' <summary>
    ''' Tar archives here are written without encryption, so callers should check this before
    ''' calling SetPassword.
    ''' </summary>
    Public ReadOnly Property SupportsPassword As Boolean Implements IArchiveWriter.SupportsPassword
        Get
            Return False
        End Get
    End Property
End Class
