' Wraps a zip archive at a fixed path so that it can be extracted into a directory, built from a
' directory, or listed as XML, with SharpZipLib doing the zip work. ExtractTo and CreatePackage
' both reset and refill ExtractionSize. Before touching the disk they ask the supplied
' VirtualDirectory for permission on each path, and they raise per-file and per-buffer events
' through the event-args classes defined here. Extraction reads through a throttled stream so that
' MaxTransferSpeed can cap the read rate, and missing nested folders are created parent-first by
' CreateFolders. Depending on ThrowExceptions, failures either propagate or are logged and turned
' into a False or empty result.
#Region " Imports "

Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
Imports System.IO
Imports System.Text
Imports System.Xml
Imports SolneZa
Imports SolneZa.SDK.Resources

#End Region

''' <summary>
''' Carries the archive-relative name of an entry, or of a newly created folder, that extraction has
''' just finished handling.
''' </summary>
Friend NotInheritable Class PackageDecompressedFileEventArgs
	Inherits EventArgs

	Private _fileName As String

	Public Sub New(ByVal fileName As String)
		Me._fileName = fileName
	End Sub

	Public Function GetFileName() As String
		Return Me._fileName
	End Function
End Class

''' <summary>
''' Carries per-entry progress: the entry's uncompressed size and the bytes written for it so far,
''' plus a cancel flag that a handler can set.
''' </summary>
Friend NotInheritable Class PackageDecompressProgressEventArgs
	Inherits EventArgs

	Private _totalBytes As Long
	Private _decompressedBytes As Long
	Private _cancel As Boolean = False

	Public Sub New(ByVal bytesTotal As Long, ByVal bytesDecompressed As Long)
		Me._totalBytes = bytesTotal
		Me._decompressedBytes = bytesDecompressed
	End Sub

	Public Function GetBytesTotal() As Long
		Return Me._totalBytes
	End Function

	Public Function GetBytesDecompressed() As Long
		Return Me._decompressedBytes
	End Function

	Public Function IsCanceled() As Boolean
		Return Me._cancel
	End Function

	Public Sub Cancel(ByVal value As Boolean)
		Me._cancel = value
	End Sub

End Class

Friend NotInheritable Class FilePackage
	Implements IPackageReader, IPackageCreator, IDisposable

#Region " Declarations "

	''' <summary>
	''' When True, errors from ExtractTo, CreatePackage and GetFileList are rethrown instead of only
	''' being logged.
	''' </summary>
	Private _throwExceptions As Boolean
	Private _path As String
	''' <summary>
	''' Sum of uncompressed bytes, recomputed from zero at the start of each ExtractTo or
	''' CreatePackage call.
	''' </summary>
	Private _extractionSize As Long = 0
    ''' <summary>
    ''' Bytes-per-second cap on reading the archive during extraction; only values above zero are
    ''' applied.
    ''' </summary>
    Private _maxTransferSpeed As Long
	''' <summary>
	''' Applied to the zip output stream by CreatePackage only when it is non-empty; it is set
	''' through SetPassword.
	''' </summary>
	Private _password As String = Nothing
	Private _disposedValue As Boolean = False

#End Region

    Public Event DecompressedFile(sender As Object, e As PackageDecompressedFileEventArgs) Implements IPackageReader.DecompressedFile
    Public Event DecompressProgress(sender As Object, e As PackageDecompressProgressEventArgs) Implements IPackageReader.DecompressProgress

    Public Event CompressedFile As IPackageCreator.CompressedFileEventHandler Implements IPackageCreator.CompressedFile
    Public Event CompressProgress As IPackageCreator.CompressProgressEventHandler Implements IPackageCreator.CompressProgress

#Region " Methods "

	Public Sub New(ByVal path As String)
		Me._path = path

		' UseUnicode is a process-wide SharpZipLib setting, so entry names are read and written as
		' UTF-8 for every zip in the process, not only for this instance.
		ZipStrings.UseUnicode = True
	End Sub

    Public Property MaxTransferSpeed As Long Implements IPackageReader.MaxTransferSpeed
        Get
            Return _maxTransferSpeed
        End Get
        Set(value As Long)
            _maxTransferSpeed = value
        End Set
    End Property

    Public Property ThrowExceptions As Boolean Implements IPackageReader.ThrowExceptions, IPackageCreator.ThrowExceptions
        Get
            Return _throwExceptions
        End Get
        Set(value As Boolean)
            _throwExceptions = value
        End Set
    End Property

    Public ReadOnly Property ExtractionSize As Long Implements IPackageReader.ExtractionSize, IPackageCreator.ExtractionSize
        Get
            Return _extractionSize
        End Get
    End Property

    Public ReadOnly Property SupportsProgress As Boolean Implements IPackageReader.SupportsProgress, IPackageCreator.SupportsProgress
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Creates fileName and any missing ancestors, outermost first, and raises DecompressedFile for
    ''' each one with its path made relative to baseDirectory. Example: with /out existing and
    ''' fileName /out/a/b, the walk collects /out/a/b and then /out/a and stops at /out. The
    ''' reversed loop then creates /out/a and /out/a/b, reporting "a" and "a/b" with the leading
    ''' separator trimmed.
    ''' </summary>
    Private Sub CreateFolders(fileName As String, baseDirectory As String)
        Dim m_folders As New List(Of String)
        ' The starting path is added without an existence check because the only caller invokes
        ' this method after finding that path missing.
        m_folders.Add(fileName)

        Dim dir As DirectoryInfo
        Do
            fileName = Path.GetDirectoryName(fileName)
            dir = New DirectoryInfo(fileName)
            If Not dir.Exists Then
                m_folders.Add(fileName)
            End If
        Loop Until dir.Exists

        ' Walking the list backwards creates parents before children, so each event names a folder
        ' that already exists.
        For i = m_folders.Count - 1 To 0 Step -1
            Directory.CreateDirectory(m_folders(i))
            RaiseEvent DecompressedFile(Me, New PackageDecompressedFileEventArgs(m_folders(i).Replace(baseDirectory, String.Empty).TrimStart(CChar(Misc.FileSystem.GetOperatingSystemDirectorySeparator(Misc.Server.GetCurrentOperatingSystem())))))
        Next
    End Sub

    ''' <summary>
    ''' Rejects rooted paths and any segment made only of dots and spaces that contains "..". So
    ''' "a/../b" fails, while "a..b/c" and "" pass. Callers must first convert both slash kinds to
    ''' the platform separator, since only that character is split on.
    ''' </summary>
    Private Shared Function StaysInsideOutput(relativePath As String) As Boolean
        If String.IsNullOrEmpty(relativePath) Then Return True
        If Path.IsPathRooted(relativePath) Then Return False
        For Each segment As String In relativePath.Split(Path.DirectorySeparatorChar)
            If segment.Contains("..") AndAlso segment.Trim(" "c, "."c).Length = 0 Then Return False
        Next
        Return True
    End Function

    Public Function ExtractTo(outputDirectory As String, baseDirectory As VirtualFileSystem.VirtualDirectory) As Boolean Implements IPackageReader.ExtractTo
        Try
            Using archive = New ZipFile(Me._path)
                ' This first pass, opened directly on the file, only sums entry sizes so that
                ' ExtractionSize is known before any data is written.
                Me._extractionSize = 0

                For Each fileEntry As ZipEntry In archive
                    Me._extractionSize += fileEntry.Size
                Next
            End Using

            ' The second pass reads through ThrottledStream, so the speed limit governs the actual
            ' decompression reads; FileShare.ReadWrite lets other handles keep the archive open.
            Using fs = New IO.FileStream(Misc.Windows.AddSupportForLongPath(_path), FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using ts = New Helper.ThrottledStream(fs, 0)
                    ' A zero or negative MaxTransferSpeed leaves the stream at the limit it was
                    ' constructed with.
                    If (_maxTransferSpeed > 0) Then
                        ts.MaximumBytesPerSecond = _maxTransferSpeed
                    End If

                    Using zf = New ZipFile(ts)
                        For Each fileEntry As ZipEntry In zf
                            ' Directory entries are only validated and reported here; folders on
                            ' disk are created on demand when a file inside them is extracted.
                            If Not fileEntry.IsFile Then

                                If Not StaysInsideOutput(fileEntry.Name.Replace("/", Path.DirectorySeparatorChar).Replace("\", Path.DirectorySeparatorChar)) Then
                                    Throw New SDK.Security.SecurityException(String.Format("{0}: {1}", fileEntry.Name, GlobalMessages.Message_AccessDenied))
                                End If

                                If Not baseDirectory.CanViewDirectory(IO.Path.Combine(outputDirectory, fileEntry.Name.Replace("/", Path.DirectorySeparatorChar).Replace("\", Path.DirectorySeparatorChar))) Then
                                    Throw New SDK.Security.SecurityException(String.Format("{0}: {1}", fileEntry.Name, GlobalMessages.Message_AccessDenied))
                                End If

                                RaiseEvent DecompressedFile(Me, New PackageDecompressedFileEventArgs(fileEntry.Name))
                            Else
                                Dim zipFilePath As String = fileEntry.Name.Replace("/", Path.DirectorySeparatorChar).Replace("\", Path.DirectorySeparatorChar)
                                ' The path check runs before the name is combined with
                                ' outputDirectory, so a traversing entry name never reaches the
                                ' permission checks or the file system.
                                If Not StaysInsideOutput(zipFilePath) Then
                                    Throw New SDK.Security.SecurityException(String.Format("{0}: {1}", zipFilePath, GlobalMessages.Message_AccessDenied))
                                End If
                                Dim outputFilePath As String = IO.Path.Combine(outputDirectory, zipFilePath)

                                ' This is the target file's parent folder, prefixed for long-path
                                ' support before the existence and permission checks.
                                Dim outputBaseDirectory As String = SDK.Misc.Windows.AddSupportForLongPath(IO.Path.GetDirectoryName(outputFilePath))

                                LogManager.WriteDebug("Decompress: {0}", zipFilePath)

                                If Not baseDirectory.CanCreateFile(outputFilePath) Then
                                    Throw New SDK.Security.SecurityException(String.Format("{0}: {1}", zipFilePath, GlobalMessages.Message_AccessDenied))
                                End If

                                ' A missing parent needs create permission and is built by
                                ' CreateFolders, which also reports each new folder; an existing
                                ' parent only needs view permission.
                                If Not Directory.Exists(outputBaseDirectory) Then
                                    If Not baseDirectory.CanCreateDirectory(outputBaseDirectory) Then
                                        Throw New SDK.Security.SecurityException(String.Format("{0}: {1}", outputBaseDirectory.Replace(outputDirectory, String.Empty), GlobalMessages.Message_AccessDenied))
                                    End If
                                    CreateFolders(outputBaseDirectory, outputDirectory)
                                Else
                                    If Not baseDirectory.CanViewDirectory(outputBaseDirectory) Then
                                        Throw New SDK.Security.SecurityException(String.Format("{0}: {1}", outputBaseDirectory.Replace(outputDirectory, String.Empty), GlobalMessages.Message_AccessDenied))
                                    End If
                                End If

                                ' VB array bounds are inclusive, so this buffer holds 4097 bytes.
                                Dim readBuffer As Byte() = New Byte(4096) {}
                                Using zipStream = zf.GetInputStream(fileEntry)
                                    Dim bytesTotal As Long = 0
                                    Dim bytesDecompressed As Long = 0
                                    Using outputStream = File.Create(Misc.Windows.AddSupportForLongPath(outputFilePath))
                                        Dim byteCount = zipStream.Read(readBuffer, 0, readBuffer.Length)

                                        Do While byteCount > 0
                                            bytesTotal += byteCount
                                            bytesDecompressed += byteCount

                                            outputStream.Write(readBuffer, 0, byteCount)

                                            ' Raised once per buffer with the entry's declared
                                            ' uncompressed size and the running count; for
                                            ' example, a 10000-byte entry reports 4097, 8194 and
                                            ' then 10000.
                                            RaiseEvent DecompressProgress(Me, New PackageDecompressProgressEventArgs(fileEntry.Size, bytesTotal))
                                            bytesDecompressed = 0

                                            byteCount = zipStream.Read(readBuffer, 0, readBuffer.Length)
                                        Loop
                                    End Using

                                    ' Raised after the output file has been closed, so a handler
                                    ' sees the complete file.
                                    RaiseEvent DecompressedFile(Me, New PackageDecompressedFileEventArgs(fileEntry.Name))
                                End Using
                            End If
                        Next
                    End Using
                End Using
            End Using

            Return True
        Catch ex As Exception
            ' With ThrowExceptions off, the error is logged and the function falls through to
            ' return the Boolean default, False.
            If Me._throwExceptions Then
                Throw
            End If

            LogManager.WriteError(ex)
        End Try
    End Function

    ''' <summary>
    ''' These are the bounds for CompressionLevel: the setter rejects anything outside 1 to 9, and
    ''' the default is 5.
    ''' </summary>
    Public ReadOnly Property MaxCompressionLevel As Integer Implements IPackageCreator.MaxCompressionLevel
        Get
            Return 9
        End Get
    End Property

    Public ReadOnly Property MinCompressionLevel As Integer Implements IPackageCreator.MinCompressionLevel
        Get
            Return 1
        End Get
    End Property

    Private _compressionLevel As Integer = 5
    Public Property CompressionLevel As Integer Implements IPackageCreator.CompressionLevel
        Get
            Return _compressionLevel
        End Get
        Set(value As Integer)
            If (value < MinCompressionLevel Or value > MaxCompressionLevel) Then
                Throw New ArgumentOutOfRangeException(value)
            End If

            _compressionLevel = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the archive at the package path from paths relative to directory, where an empty or
    ''' missing list means every top-level entry of directory. Folders in the list are expanded to
    ''' every file beneath them. The list is then sorted, and each existing file is
    ''' permission-checked and streamed into its own entry.
    ''' </summary>
    Public Function CreatePackage(ByVal directory As String, ByVal files As String(), ByVal baseDirectory As VirtualFileSystem.VirtualDirectory) As Boolean Implements IPackageCreator.CreatePackage
        Try
            _extractionSize = 0

            Dim rootDirectory As New DirectoryInfo(directory)

            If files Is Nothing OrElse files.Length = 0 Then
                If files Is Nothing Then files = New String() {}
                For Each item In rootDirectory.GetFileSystemInfos()
                    If files Is Nothing Then
                        ReDim files(0)
                    Else
                        ' Each top-level item grows the array by one slot; for example, a
                        ' 3-element array becomes 4 elements, and the new last slot receives the
                        ' item's relative path.
                        ReDim Preserve files(files.Length)
                    End If

                    ' Only files add to ExtractionSize here; folder contents are counted when they
                    ' are expanded below.
                    If File.Exists(item.FullName) Then
                        Dim zipFileInfo = New FileInfo(item.FullName)
                        _extractionSize += zipFileInfo.Length
                    End If

                    files(files.Length - 1) = SDK.Misc.FileSystem.AbsoluteToRelativeFilePath(rootDirectory.FullName, item.FullName, Misc.Server.GetCurrentOperatingSystem())
                Next
            Else
                For Each fileName As String In files
                    Dim zipFileInfo = New FileInfo(Path.Combine(directory, fileName))

                    If zipFileInfo.Exists Then
                        _extractionSize += zipFileInfo.Length
                    End If
                Next
            End If

            ' The upper bound is evaluated once, so files appended during expansion are not
            ' revisited. Example: ["docs", "a.txt"], with docs holding x and y/z, becomes ["docs",
            ' "a.txt", "docs/x", "docs/y/z"]. The "docs" item stays in the list but is skipped
            ' later, because FileInfo.Exists is False for a folder.
            For i = (files.Length - 1) To 0 Step -1
                Dim folder = New DirectoryInfo(Path.Combine(directory, files(i)))

                If folder.Exists Then
                    For Each childFile In folder.GetFiles("*", SearchOption.AllDirectories)
                        If files Is Nothing Then
                            ReDim files(0)
                        Else
                            ReDim Preserve files(files.Length)
                        End If

                        _extractionSize += childFile.Length
                        files(files.Length - 1) = SDK.Misc.FileSystem.AbsoluteToRelativeFilePath(rootDirectory.FullName, childFile.FullName, Misc.Server.GetCurrentOperatingSystem())
                    Next
                End If
            Next

            ' Sorting gives a deterministic entry order and keeps each folder's files together.
            Array.Sort(files)
            Using packageStream = New FileStream(Me._path, FileMode.Create)
                Using outputStream = New ZipOutputStream(packageStream)
                    If Not String.IsNullOrEmpty(Me._password) Then
                        outputStream.Password = Me._password
                    End If
                    ' Because the zip stream owns packageStream, closing the zip stream also
                    ' closes packageStream.
                    outputStream.IsStreamOwner = True

                    outputStream.SetLevel(CompressionLevel)

                    ' Zip64 is forced on so that entries or archives beyond 4 GB can be written.
                    outputStream.UseZip64 = UseZip64.On

                    For Each currentFile In files
                        Dim sourceFile = New FileInfo(Path.Combine(directory, currentFile))
                        ' Folders and non-existent paths are skipped, and web.config files are
                        ' left out unless the virtual directory has security disabled.
                        If sourceFile.Exists And (baseDirectory.DisableSecurity Or (Not baseDirectory.DisableSecurity And sourceFile.Name.ToLower() <> "web.config")) Then

                            ' A file the caller may not read aborts the whole package rather than
                            ' just being skipped.
                            If Not baseDirectory.CanReadFile(sourceFile.FullName) Then
                                Throw New SDK.Security.SecurityException(String.Format("{0}: {1}", sourceFile.Name, GlobalMessages.Message_AccessDenied))
                            End If

                            Dim info As String = String.Empty
                            Dim logPath As String = String.Format("Compress: {0} ({1})", sourceFile.FullName, SDK.Misc.FileSystem.GetFileSizeFromBytes(sourceFile.Length))
                            If logPath <> info Then
                                LogManager.WriteDebug(logPath)
                                info = logPath
                            End If

                            Dim tempFileSize As Long = sourceFile.Length
                            ' On Unix, a symlink's size is taken from its target when that target
                            ' exists, because the bytes read through the link are the target's
                            ' content.
                            If System.Environment.OSVersion.Platform = PlatformID.Unix AndAlso SDK.Misc.Linux.IsSymLink(sourceFile.FullName) Then
                                Dim symlink As New FileInfo(SDK.Misc.Linux.GetSymLinkPath(sourceFile.FullName))
                                If symlink.Exists Then
                                    tempFileSize = symlink.Length
                                End If
                            End If

                            ' CleanName turns the relative path into zip form, with forward
                            ' slashes and no drive or leading slash.
                            Dim newEntry = New ZipEntry(ZipEntry.CleanName(currentFile)) With {
                                        .Size = tempFileSize,
                                        .DateTime = sourceFile.LastWriteTime
                                    }

                            outputStream.PutNextEntry(newEntry)

                            Dim readBuffer = New Byte(4096) {}

                            Dim bytesTotal As Long = 0
                            Dim bytesDecompressed As Long = 0
                            Using inputStream = New FileStream(sourceFile.FullName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)

                                Dim byteCounts As Integer = inputStream.Read(readBuffer, 0, readBuffer.Length)
                                Do While byteCounts > 0
                                    bytesTotal += byteCounts
                                    bytesDecompressed += byteCounts

                                    outputStream.Write(readBuffer, 0, byteCounts)
                                    ' Progress is reported per buffer using the source file length
                                    ' and the running total, mirroring extraction.
                                    RaiseEvent CompressProgress(Me, New PackageCompressProgressEventArgs(sourceFile.Length, bytesTotal))
                                    bytesDecompressed = 0

                                    byteCounts = inputStream.Read(readBuffer, 0, readBuffer.Length)
                                Loop
                            End Using

                            RaiseEvent CompressedFile(Me, New PackageCompressedFileEventArgs(newEntry.Name))

                            LogManager.WriteDebug("Compress: {0} ({1})", sourceFile.FullName, SDK.Misc.FileSystem.GetFileSizeFromBytes(sourceFile.Length))

                            ' CloseEntry finishes the entry's compressed data before the next
                            ' PutNextEntry call.
                            outputStream.CloseEntry()
                        End If
                    Next

                    ' Closing here writes the archive's central directory before the Using blocks
                    ' dispose the streams.
                    outputStream.Close()
                End Using
            End Using

            Return True
        Catch ex As Exception
            ' With ThrowExceptions off, the error is logged and the function returns the Boolean
            ' default, False.
            If Me._throwExceptions Then
                Throw
            End If

            LogManager.WriteError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Only records disposal; every method opens and closes its own streams, so nothing is held
    ''' between calls.
    ''' </summary>
    Protected Sub Dispose(ByVal disposing As Boolean)
		Me._disposedValue = True
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub

	''' <summary>
	''' Returns an XML listing with a "file" element for each file entry, giving the name with
	''' forward slashes, the uncompressed size and the CRC in uppercase hex; folder entries are
	''' omitted. On error it returns an empty string unless ThrowExceptions is set.
	''' </summary>
	Public Function GetFileList() As String Implements IPackageReader.GetFileList
        Try
            Using fs = New IO.FileStream(Me._path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using archive = New ZipFile(fs)
                    Using ms = New MemoryStream()
                        ' The same Encoding.Default is used to read the buffer back, so the bytes
                        ' written decode to the same text.
                        Using writer = New XmlTextWriter(ms, Encoding.[Default])
                            writer.Formatting = Formatting.Indented
                            writer.WriteStartDocument(True)
                            writer.WriteStartElement("zipfile")
                            For Each fileEntry As ZipEntry In archive
                                If fileEntry.IsFile Then
                                    Dim fileName As String = fileEntry.Name
                                    Dim entryCrc As String = fileEntry.Crc.ToString("X").ToUpper()
                                    writer.WriteStartElement("file")
                                    writer.WriteAttributeString("name", fileName.Replace("\"c, "/"c))
                                    writer.WriteAttributeString("size", CStr(fileEntry.Size))
                                    writer.WriteAttributeString("crc", entryCrc)
                                    writer.WriteEndElement()
                                End If
                            Next
                            writer.WriteEndElement()
                            writer.Flush()

                            ' The stream is rewound after Flush; otherwise ReadToEnd would start
                            ' at the end and return nothing.
                            ms.Position = 0
                            Using sr = New StreamReader(ms, Encoding.[Default])
                                Return sr.ReadToEnd()
                            End Using
                        End Using
                    End Using
                End Using
            End Using
        Catch ex As Exception
            If _throwExceptions Then Throw
            LogManager.WriteError(ex)
        End Try
        Return String.Empty
    End Function

    Public Sub SetPassword(password As String) Implements IPackageCreator.SetPassword
        Me._password = password
    End Sub

    Public ReadOnly Property SupportsCompressionLevel As Boolean Implements IPackageCreator.SupportsCompressionLevel
        Get
            Return True
        End Get
    End Property

#End Region
End Class
