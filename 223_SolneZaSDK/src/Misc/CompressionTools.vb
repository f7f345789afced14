Imports System.IO
Imports SolneZa.SDK.VirtualFileSystem
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core

Namespace Misc
    Public Class CompressionTools

        ''' <summary>
        ''' Running byte count for the current extraction. With a positive ExtractSpeed it is
        ''' rebuilt from per-file cumulative progress values; otherwise it is summed from
        ''' increments.
        ''' </summary>
        Dim totalExtractedSize As Long = 0
        ''' <summary>
        ''' Last cumulative progress value seen for the file being extracted.
        ''' DecompressObject_Complete resets it to 0, so the next file's values are not offset
        ''' against the previous file's total.
        ''' </summary>
        Dim currentExtractedSize As Long = 0

        ''' <summary>
        ''' Compression counterparts of the two extraction counters, kept the same way by
        ''' CompressObject_Progress and reset by CompressObject_Complete.
        ''' </summary>
        Dim totalProgressSize As Long = 0
        Dim currentProgressSize As Long = 0

        Dim _throwException As Boolean

        Dim _setFileOwnerAutomatically As Boolean

        Dim _fileName As String = String.Empty

        Dim _destinationDirectory As String = String.Empty

        ''' <summary>
        ''' Owner of the destination directory, read before extraction starts. It stays Nothing when
        ''' the directory did not exist yet, and on Windows that skips all owner assignment.
        ''' Decompress clears it in its Finally block.
        ''' </summary>
        Dim _fileOwner As String

        Dim _extractSpeed As Long = 0

        ''' <summary>
        ''' Created only for zip extraction on Windows with SetFileOwnerAutomatically on. Its
        ''' Created events are the only source that fills createdFiles.
        ''' </summary>
        Private WithEvents _watcher As FileSystemWatcher

        ''' <summary>
        ''' Directory paths reported by the watcher during one extraction. The watcher's event
        ''' thread and Decompress both touch it, so access goes through SyncLock. It is replaced at
        ''' the start of each run and set to Nothing afterwards.
        ''' </summary>
        Dim createdFiles As New List(Of String)

        Dim _keepListOfExtractedFiles As Boolean

        ''' <summary>
        ''' Holds Nothing unless KeepListOfExtractedFiles was True when Decompress started.
        ''' DecompressObject_Complete appends to it.
        ''' </summary>
        Dim _extractedFiles As List(Of String)

        ''' <summary>
        ''' Percentage copied from the Extracting and Compressing events, and set to 100 by
        ''' DecompressAsync after a successful run, so callers can poll it.
        ''' </summary>
        Private _progress As Double

        ''' <summary>
        ''' Set only by DecompressAsync when its background run throws. The synchronous methods let
        ''' exceptions propagate instead.
        ''' </summary>
        Private _error As Exception


        Public ReadOnly Property ExtractedFiles As List(Of String)
            Get
                ' When no list is kept, a new empty list is returned, so callers never get
                ' Nothing. Items added to that list are not stored anywhere.
                If _extractedFiles Is Nothing Then
                    Return New List(Of String)
                End If

                Return _extractedFiles
            End Get
        End Property

        ''' <summary>
        ''' Copied onto the decompression object. A positive value also switches
        ''' DecompressObject_Progress to per-file cumulative accounting with real percentages.
        ''' </summary>
        Public Property ExtractSpeed As Long
            Get
                Return _extractSpeed
            End Get
            Set(value As Long)
                _extractSpeed = value
            End Set
        End Property

        Public Property KeepListOfExtractedFiles As Boolean
            Get
                Return _keepListOfExtractedFiles
            End Get
            Set(value As Boolean)
                _keepListOfExtractedFiles = value
            End Set
        End Property

        Public Property ThrowException As Boolean
            Get
                Return _throwException
            End Get
            Set(value As Boolean)
                _throwException = value
            End Set
        End Property

        Public Property SetFileOwnerAutomatically As Boolean
            Get
                Return _setFileOwnerAutomatically
            End Get
            Set(value As Boolean)
                _setFileOwnerAutomatically = value
            End Set
        End Property

        Public ReadOnly Property FileName As String
            Get
                Return _fileName
            End Get
        End Property

        ''' <summary>
        ''' The file name, destination, owner and counters live in instance fields. One instance
        ''' should therefore run a single Decompress or Compress at a time.
        ''' </summary>
        Public Sub Decompress(sourceFileName As String, destinationDirectory As String, virtualDirectory As SolneZa.SDK.VirtualFileSystem.VirtualDirectory)
            Try
                If MonitorConfiguration.ThisServerId > 0 And 0 Then
                    LogManager.WriteDebug(String.Format("Loading file '{0}' with a size of {1}. Current free memory: {2}.", sourceFileName, FileSystem.GetFileSizeFromBytes(New FileInfo(sourceFileName).Length), FileSystem.GetFileSizeFromBytes(MonitorConfiguration.ThisServer.OperatingSystemService.GetFreeSystemMemory)))
                Else
                    LogManager.WriteDebug(String.Format("Loading file '{0}' with a size of {1}.", sourceFileName, FileSystem.GetFileSizeFromBytes(New FileInfo(sourceFileName).Length)))
                End If
                ' Counters are reset so progress from a previous call on the same instance does
                ' not carry over.
                _fileName = sourceFileName
                _destinationDirectory = destinationDirectory
                totalExtractedSize = 0
                currentExtractedSize = 0

                ' The destination's owner is captured before anything is written, so extracted
                ' items can be given that owner later. Any other operating system throws here,
                ' before the archive is opened.
                Dim serverOS = Server.GetCurrentOperatingSystem()

                Select Case serverOS
                    Case SolneZa.SDK.Objects.OperatingSystem.Windows
                        If Directory.Exists(_destinationDirectory) Then
                            _fileOwner = SolneZa.SDK.Misc.Windows.GetOwner(_destinationDirectory).Value
                        Else
                            _fileOwner = Nothing
                        End If
                    Case SolneZa.SDK.Objects.OperatingSystem.Linux
                        If Directory.Exists(_destinationDirectory) Then
                            _fileOwner = SolneZa.SDK.Misc.Linux.GetOwner(_destinationDirectory)
                        Else
                            _fileOwner = Nothing
                        End If
                    Case Else
                        Throw New NotImplementedException(Server.GetCurrentOperatingSystem().ToString())
                End Select

                ' The reader type is chosen from the file extension. The Using block disposes it
                ' even when extraction throws.
                Using compressionObject = LoadCompressionObject(sourceFileName)
                    With DirectCast(compressionObject, BaseDecompressionObject)
                        ' Handlers are attached before Extract runs, so every Progress and
                        ' Complete event raised during extraction reaches this instance.
                        AddHandler .Progress, AddressOf DecompressObject_Progress
                        AddHandler .Complete, AddressOf DecompressObject_Complete
                        .ThrowException = Me.ThrowException
                        .ExtractSpeed = Me.ExtractSpeed

                        ' A fresh list is needed each run because the Finally block sets the field
                        ' to Nothing.
                        createdFiles = New List(Of String)

                        ' Only zip extraction on Windows is watched. Per the note in
                        ' DecompressObject_Complete, zip output is handled file by file, so new
                        ' directories are collected here and given the owner after extraction.
                        If SetFileOwnerAutomatically And Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Windows And TypeOf compressionObject Is ZipObject Then
                            _watcher = New FileSystemWatcher()
                            ' This is larger than the FileSystemWatcher default of 8 KB, so a
                            ' burst of directory creations is less likely to overflow the buffer
                            ' and drop events.
                            _watcher.InternalBufferSize = 32768
                            _watcher.Path = Windows.RemoveSupportForLongPath(_destinationDirectory)
                            ' Only directory-name changes are reported, so createdFiles ends up
                            ' holding directories, not files.
                            _watcher.NotifyFilter = IO.NotifyFilters.DirectoryName
                            _watcher.Filter = "*.*"
                            _watcher.IncludeSubdirectories = True
                            _watcher.EnableRaisingEvents = True
                        End If

                        ' A random tag that pairs the start and finish debug lines of the same
                        ' call when several extractions log at once.
                        Dim uid As String = Random.RandomNumber(5)
                        If Utility.IsDebugEnabled Then
                            LogManager.Write("Arguments(" + uid + "): SourceFilename - " + sourceFileName + ", Destination Directory - " + destinationDirectory + ", Ram Usage: " + SolneZa.SDK.Misc.FileSystem.GetFileSizeFromBytes(Diagnostics.Process.GetCurrentProcess.WorkingSet64))
                        End If

                        ' This must happen before Extract, because the Complete handler appends to
                        ' this list while extraction runs.
                        If KeepListOfExtractedFiles Then
                            _extractedFiles = New List(Of String)
                        Else
                            _extractedFiles = Nothing
                        End If

                        ' A False result that comes back without an exception is turned into one,
                        ' so the caller always sees a failure.
                        If Not .Extract(destinationDirectory, virtualDirectory) Then
                            Throw New Exception(String.Format("File '{0}' failed to decompress. No error was specified.", sourceFileName))
                        End If

                        ' The watcher is stopped first so no path is added while the list is
                        ' copied. Copying under the lock lets ownership be applied without holding
                        ' it. If no watcher ran, the list is empty and the loop does nothing.
                        If Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Windows And _fileOwner IsNot Nothing Then
                            If _watcher IsNot Nothing Then
                                _watcher.EnableRaisingEvents = False
                            End If
                            Dim createdDirs As String()
                            SyncLock createdFiles
                                createdDirs = createdFiles.ToArray()
                            End SyncLock
                            For Each d In createdDirs
                                Windows.SetDirectoryOwner(d, _fileOwner, False)
                            Next
                        End If

                        If Utility.IsDebugEnabled Then
                            LogManager.Write("Arguments(" + uid + "): Finishing. Using System.IO and ICSharpCode.SharpZipLib decompression technique. Ram Usage: " + SolneZa.SDK.Misc.FileSystem.GetFileSizeFromBytes(Diagnostics.Process.GetCurrentProcess.WorkingSet64))
                        End If

                    End With
                End Using

            Finally
                ' Runs on success and on failure. A Created event that arrives after this point
                ' sees Nothing in createdFiles and is ignored.
                If _watcher IsNot Nothing Then
                    _watcher.EnableRaisingEvents = False
                    _watcher.Dispose()
                    _watcher = Nothing
                End If
                createdFiles = Nothing
                _fileOwner = Nothing
            End Try
        End Sub

        Public Sub Decompress(sourceFileName As String, destinationDirectory As String)
            ' Wraps the destination in a writable VirtualDirectory with security disabled, then
            ' defers to the full overload.
            Dim virtualRoot As New VirtualDirectory(Server.GetCurrentOperatingSystem(), destinationDirectory, Permission.Write, Path.GetFileName(destinationDirectory))
            virtualRoot.DisableSecurity = True
            Decompress(sourceFileName, destinationDirectory, virtualRoot)
        End Sub

        Public ReadOnly Property [Error] As Exception
            Get
                Return _error
            End Get
        End Property

        Public ReadOnly Property Progress As Double
            Get
                Return _progress
            End Get
        End Property

        ''' <summary>
        ''' Runs the synchronous Decompress on a task and returns at once. The task is not returned,
        ''' so callers poll Progress and Error. Progress reaches 100 only on success; on failure
        ''' Error holds the exception.
        ''' </summary>
        Public Sub DecompressAsync(sourceFileName As String, destinationDirectory As String)
            Dim t As Threading.Tasks.Task
            t = New Threading.Tasks.Task(Sub()
                                             Try
                                                 Decompress(sourceFileName, destinationDirectory)
                                                 _progress = 100.0
                                             Catch ex As Exception
                                                 _error = ex
                                             End Try
                                         End Sub)
            t.Start()
        End Sub

        ''' <summary>
        ''' The last extension picks the reader: .zip gives ZipObject, .gz gives GZipObject, and the
        ''' other SupportedDecompression types give Ps7ZipObject. For example, "data.tar.gz" goes to
        ''' GZipObject. Matching is case-insensitive under the current culture.
        ''' </summary>
        Private Function LoadCompressionObject(file As String) As IDisposable
            Dim bco As IDisposable
            If file.EndsWith(".zip", StringComparison.CurrentCultureIgnoreCase) Then
                bco = New ZipObject(file)
            ElseIf file.EndsWith(".gz", StringComparison.CurrentCultureIgnoreCase) Then
                bco = New GZipObject(file)
            ElseIf file.EndsWith(".tar", StringComparison.CurrentCultureIgnoreCase) OrElse file.EndsWith(".bz2", StringComparison.CurrentCultureIgnoreCase) OrElse file.EndsWith(".7z", StringComparison.CurrentCultureIgnoreCase) OrElse file.EndsWith(".rar", StringComparison.CurrentCultureIgnoreCase) OrElse file.EndsWith(".xz", StringComparison.CurrentCultureIgnoreCase) OrElse file.EndsWith(".tgz", StringComparison.CurrentCultureIgnoreCase) OrElse file.EndsWith(".tbz2", StringComparison.CurrentCultureIgnoreCase) Then
                bco = New Ps7ZipObject(file)
            Else
                Throw New NotImplementedException([String].Format("Support for .{0} does not exist.", Path.GetFileName(file)))
            End If
            Return bco
        End Function

        Private Sub DecompressObject_Complete(sender As Object, e As DecompressCompleteArgs)
            If SetFileOwnerAutomatically Then
                ' The entry name is trimmed of trailing spaces and NUL characters before it is
                ' joined to the destination path.
                Dim FilePath = Path.Combine(_destinationDirectory, e.FileName.TrimEnd(" "c, Char.MinValue))
                ' If the path exists as a file it is handled as a file. Otherwise it is treated as
                ' a directory.
                If File.Exists(FilePath) Then
                    If KeepListOfExtractedFiles Then
                        _extractedFiles.Add(FileSystem.FixAbsoluteFilePath(FilePath, SDK.Misc.Server.GetCurrentOperatingSystem()))
                    End If
                    If Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Windows Then
                        If _fileOwner IsNot Nothing Then
                            ''The Reason we check which compression object is used is because
                            ''When we are using 7 zip. It extractes all files on normal ntfs permission on to the server
                            ''And When using the zip object it on the other hand (when this code was made) extracted all files
                            ''Using inheritance from the directory (and not on all file). 

                            If TypeOf sender Is ZipObject Then
                                SolneZa.SDK.Misc.Windows.SetFileOwner(FilePath, _fileOwner)
                            Else
                                Windows.InheritPermissionsFromParent(FilePath)
                            End If
                        End If
                    Else
                        ' On Linux the owner is detected automatically, so the captured _fileOwner
                        ' is not used here.
                        SolneZa.SDK.Misc.Linux.SetFileOwnerAutoDetect(FilePath)
                    End If
                Else
                    ' Directory entries are never tracked in ExtractedFiles; they only get
                    ' inherited permissions or an auto-detected owner.
                    If Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Windows Then
                        Windows.InheritPermissionsFromParent(FilePath)
                    Else
                        SolneZa.SDK.Misc.Linux.SetDirectoryOwnerAutoDetect(FilePath, True)
                    End If
                End If
            Else
                Dim FilePath = Path.Combine(_destinationDirectory, e.FileName.TrimEnd(" "c, Char.MinValue))
                If File.Exists(FilePath) Then
                    If KeepListOfExtractedFiles Then
                        _extractedFiles.Add(FileSystem.FixAbsoluteFilePath(FilePath, SDK.Misc.Server.GetCurrentOperatingSystem()))
                    End If
                End If
            End If
            ' Resets the per-file base so the next file's first cumulative value counts in full.
            Me.currentExtractedSize = 0
        End Sub

        Private Sub DecompressObject_Progress(sender As Object, e As DecompressProgressArgs)
            Dim bdo = DirectCast(sender, BaseDecompressionObject)
            If bdo.ExtractSpeed > 0 Then
                ' Example: total 1000, current 300, event 500 gives total 1200 and current 500.
                ' With TotalSize 4800 the reported percentage is 25.
                totalExtractedSize = totalExtractedSize - currentExtractedSize + e.ProgressSize
                currentExtractedSize = e.ProgressSize
                RaiseEvent Extracting(Me, New ProgressArgs(Math.Round(totalExtractedSize / bdo.TotalSize * 100, 2), bdo.TotalSize, totalExtractedSize))
            Else
                ' Without ExtractSpeed, ProgressSize is treated as an increment. The percentage is
                ' reported as 0, so Progress stays at 0 until DecompressAsync sets it to 100.
                totalExtractedSize = totalExtractedSize + e.ProgressSize
                RaiseEvent Extracting(Me, New ProgressArgs(0, bdo.TotalSize, totalExtractedSize))
            End If
        End Sub

        ''' <summary>
        ''' SupportedDecompression mirrors LoadCompressionObject, and SupportedCompressionExtended
        ''' mirrors CreateCompressionObject. Zip output goes through CreateZipInMemory instead.
        ''' </summary>
        Public Shared ReadOnly SupportedDecompression As String() = {"gz", "zip", "tar", "7z", "bz2", "xz", "tgz", "rar", "tbz2"}
        Public Shared ReadOnly SupportedCompression As String() = {"gz", "tar", "7z", "xz"}
        Public Shared ReadOnly SupportedCompressionExtended As String() = {"gz", "tar", "7z", "xz", "bz2", "tgz", "txz", "zipx"}

        Private Sub _watcher_Created(sender As Object, e As FileSystemEventArgs) Handles _watcher.Created
            ' Runs on the watcher's thread. The field is copied to a local so the null check and
            ' the lock use the same list even if Finally clears the field in between.
            Dim files = createdFiles
            If files IsNot Nothing Then
                SyncLock files
                    files.Add(e.FullPath)
                End SyncLock
            End If
        End Sub

        ''' <summary>
        ''' Opens the archive with the same extension rules as Decompress, returns the text from
        ''' GetFileIntegrity, then disposes the reader.
        ''' </summary>
        Public Function GetFileIntegrityInfo([file] As String) As String
            Dim result As String
            Using compressionObject As IDisposable = LoadCompressionObject(file)
                result = DirectCast(compressionObject, BaseDecompressionObject).GetFileIntegrity()
            End Using
            Return result
        End Function

        ''' <summary>
        ''' Creates a zip in memory.
        ''' </summary>
        Public Function CreateZipInMemory(ByVal rootDirectory As String, ByVal relativefilePaths As String(), ByVal compressionLevel As Integer, ByVal comment As String) As MemoryStream

            ' Levels 0 to 9 are accepted and passed unchanged to SetLevel.
            If compressionLevel < 0 Or compressionLevel > 9 Then
                Throw New ArgumentOutOfRangeException("compressionLevel")
            End If

            Dim memoryStream As New MemoryStream()

            Using zipStream = New ZipOutputStream(memoryStream)
                ' Closing the zip stream then leaves memoryStream open, so it can be returned.
                zipStream.IsStreamOwner = False
                zipStream.SetComment(comment)
                zipStream.SetLevel(compressionLevel)

                For Each relativefilePath As String In relativefilePaths
                    Dim fi As New FileInfo(Path.Combine(rootDirectory, relativefilePath))
                    ' Entry names come from the relative paths, so the archive mirrors the layout
                    ' under rootDirectory. Each entry keeps its source file's last-write time.
                    Dim ze = New ZipEntry(ZipEntry.CleanName(relativefilePath))
                    ze.DateTime = fi.LastWriteTime
                    zipStream.PutNextEntry(ze)
                    Dim buffer As Byte() = New Byte(4096) {}
                    Using stream = fi.OpenRead()
                        StreamUtils.Copy(stream, zipStream, buffer)
                    End Using
                    zipStream.CloseEntry()
                Next
                ' Finishes the archive before the memory stream is rewound. An empty path array
                ' yields a zip with no entries.
                zipStream.Close()
            End Using
            ' Rewound so the caller reads from the start. The caller owns the stream and must
            ' dispose it.
            memoryStream.Position = 0
            Return memoryStream
        End Function

        ''' <summary>
        ''' Zip is not handled here. .txz, .zipx, .tar, .bz2, .7z, .xz and .tgz all go to
        ''' Ps7ZipObject.
        ''' </summary>
        Private Function CreateCompressionObject(file As String) As IDisposable
            Dim bco As IDisposable
            If file.EndsWith(".gz", StringComparison.CurrentCultureIgnoreCase) Then
                bco = New GZipObject(file)
            ElseIf file.EndsWith(".tar", StringComparison.CurrentCultureIgnoreCase) OrElse _
                file.EndsWith(".txz", StringComparison.CurrentCultureIgnoreCase) OrElse _
                file.EndsWith(".zipx", StringComparison.CurrentCultureIgnoreCase) OrElse _
                file.EndsWith(".bz2", StringComparison.CurrentCultureIgnoreCase) OrElse _
                file.EndsWith(".7z", StringComparison.CurrentCultureIgnoreCase) OrElse _
                file.EndsWith(".xz", StringComparison.CurrentCultureIgnoreCase) OrElse _
                file.EndsWith(".tgz", StringComparison.CurrentCultureIgnoreCase) Then
                bco = New Ps7ZipObject(file)
            Else
                Throw New NotImplementedException([String].Format("Support for .{0} does not exist.", Path.GetFileName(file)))
            End If
            Return bco
        End Function

        ''' <summary>
        ''' Compress a group of files
        ''' </summary>
        ''' <param name="rootDirectory">The root directory the files are located in, the paths of the files will be relative to this</param>
        ''' <param name="files">An array of full paths to files, that are located inside the rootDirectory</param>
        ''' <param name="outputFile">The output file path</param>
        Public Sub Compress(rootDirectory As String, files() As String, outputFile As String, password As String)
            Dim virtualRoot = New VirtualDirectory(Server.GetCurrentOperatingSystem(), rootDirectory, Permission.Read, Path.GetFileName(rootDirectory))
            virtualRoot.DisableSecurity = True
            Compress(rootDirectory, files, outputFile, virtualRoot, password)
        End Sub

        Public Sub Compress(rootDirectory As String, files() As String, outputFile As String)
            ' A missing password becomes an empty string, which the next overload passes through
            ' as is.
            Compress(rootDirectory, files, outputFile, String.Empty)
        End Sub

        Public Sub Compress(rootDirectory As String, files() As String, outputFile As String, virtualDirectory As VirtualDirectory, password As String)
            _fileName = outputFile
            ' Counters are reset so progress from an earlier call does not carry over.
            totalProgressSize = 0
            currentProgressSize = 0
            Using compressionObject As IDisposable = CreateCompressionObject(outputFile)
                With DirectCast(compressionObject, BaseCompressionObject)
                    .ThrowException = Me.ThrowException
                    AddHandler .Progress, AddressOf CompressObject_Progress
                    AddHandler .Complete, AddressOf CompressObject_Complete
                    .ThrowException = Me.ThrowException

                    ' Nothing is normalized to an empty string before it reaches the compression
                    ' object.
                    If password Is Nothing Then
                        .Password = String.Empty
                    Else
                        .Password = password
                    End If

                    ' The thread count comes from the CompressionThreadCount app setting only when
                    ' it is present and numeric. Otherwise the compression object keeps its own
                    ' value.
                    If Not String.IsNullOrEmpty(Utility.AppSettings.Get("CompressionThreadCount")) AndAlso IsNumeric(Utility.AppSettings.Get("CompressionThreadCount")) Then
                        .CompressionThreadCount = CInt(Utility.AppSettings.Get("CompressionThreadCount"))
                    End If

                    Dim uid As String = Random.RandomNumber(5)

                    If Utility.IsDebugEnabled Then
                        LogManager.Write("Arguments(" + uid + "): Root Directory - " + rootDirectory + ", Output File - " + outputFile + ", Ram Usage: " + SolneZa.SDK.Misc.FileSystem.GetFileSizeFromBytes(Diagnostics.Process.GetCurrentProcess.WorkingSet64))
                    End If

                    ' A False result without an exception becomes an exception, so the caller
                    ' always sees a failure.
                    If Not .Compress(rootDirectory, files, virtualDirectory) Then
                        Throw New Exception(String.Format("File '{0}' failed to decompress. No error was specified.", outputFile))
                    End If

                    If Utility.IsDebugEnabled Then
                        LogManager.Write("Arguments(" + uid + "): Finishing. Using System.IO and ICSharpCode.SharpZipLib compress technique. Ram Usage: " + SolneZa.SDK.Misc.FileSystem.GetFileSizeFromBytes(Diagnostics.Process.GetCurrentProcess.WorkingSet64))
                    End If

                End With
            End Using
        End Sub

        Private Sub CompressObject_Complete(sender As Object, e As CompressCompleteArgs)
            currentProgressSize = 0
        End Sub

        Private Sub CompressObject_Progress(sender As Object, e As CompressProgressArgs)
            Dim bdo = DirectCast(sender, BaseCompressionObject)
            ' Events are raised only when CompressSpeed is positive, using the same cumulative
            ' accounting as extraction. Otherwise no Compressing event fires and Progress is not
            ' updated during compression.
            If bdo.CompressSpeed > 0 Then
                Me.totalProgressSize = Me.totalProgressSize - Me.currentProgressSize + e.ProgressSize
                Me.currentProgressSize = e.ProgressSize
                RaiseEvent Compressing(Me, New ProgressArgs(Math.Round(Me.totalProgressSize / bdo.TotalSize * 100, 2), bdo.TotalSize, Me.totalProgressSize))
            End If
        End Sub

        Public Event Extracting(sender As Object, e As ProgressArgs)
        Public Event Compressing(sender As Object, e As ProgressArgs)

        Public Shared Function SupportsDecompress(fileName As String) As Boolean
            For Each ext As String In SupportedDecompression
                ' The dot is required and the comparison ignores case: "a.7Z" matches, "a7z" does
                ' not.
                If fileName.EndsWith("." + ext, StringComparison.OrdinalIgnoreCase) Then
                    Return True
                End If
            Next
            Return False
        End Function

        Private Sub CompressionTools_Extracting(sender As Object, e As ProgressArgs) Handles Me.Extracting
            ' Handling its own event is what keeps _progress current for polling.
            Me._progress = e.Progress
        End Sub

        Private Sub CompressionTools_Compressing(sender As Object, e As ProgressArgs) Handles Me.Compressing
            Me._progress = e.Progress
        End Sub

    End Class
End Namespace
