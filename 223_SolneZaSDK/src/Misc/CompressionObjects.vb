Imports System.IO
Imports SolneZa.SDK.VirtualFileSystem

Namespace Misc
    ''' <summary>
    ''' Reads one archive file for CompressionTools. Progress reports bytes of the current entry
    ''' (cumulative for the entry while ExtractSpeed is set, else the bytes since the last report);
    ''' Complete reports each entry written, by its path inside the archive.
    ''' </summary>
    Public MustInherit Class BaseDecompressionObject
        Implements IDisposable

        Protected ReadOnly _file As String
        Protected _totalSize As Long

        Public Event Progress(sender As Object, e As DecompressProgressArgs)
        Public Event Complete(sender As Object, e As DecompressCompleteArgs)

        Protected Sub New(file As String)
            _file = file
        End Sub

        Public Property ThrowException As Boolean

        ''' <summary>
        ''' Bytes per second to read at most; 0 reads at full speed.
        ''' </summary>
        Public Property ExtractSpeed As Long

        ''' <summary>
        ''' Uncompressed size of the archive's entries, where the format tells it before extracting.
        ''' </summary>
        Public ReadOnly Property TotalSize As Long
            Get
                Return _totalSize
            End Get
        End Property

        Public MustOverride Function Extract(destinationDirectory As String, virtualDirectory As VirtualDirectory) As Boolean

        ''' <summary>
        ''' XML list of the archive's entries with their sizes and checksums.
        ''' </summary>
        Public MustOverride Function GetFileIntegrity() As String

        Protected Sub OnExtractProgress(size As Long)
            RaiseEvent Progress(Me, New DecompressProgressArgs(size))
        End Sub

        Protected Sub OnExtractComplete(fileName As String)
            RaiseEvent Complete(Me, New DecompressCompleteArgs(fileName))
        End Sub

        Public Overridable Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

    ''' <summary>
    ''' Reads and writes one archive file for CompressionTools.
    ''' </summary>
    Public MustInherit Class BaseCompressionObject
        Inherits BaseDecompressionObject

        Public Shadows Event Progress(sender As Object, e As CompressProgressArgs)
        Public Shadows Event Complete(sender As Object, e As CompressCompleteArgs)

        Protected Sub New(file As String)
            MyBase.New(file)
        End Sub

        Public Property Password As String = String.Empty

        ''' <summary>
        ''' Threads the compressor may use; 0 lets it choose.
        ''' </summary>
        Public Property CompressionThreadCount As Integer

        ''' <summary>
        ''' Bytes per second to write at most; 0 writes at full speed.
        ''' </summary>
        Public Property CompressSpeed As Long

        ''' <summary>
        ''' Writes the files (paths under rootDirectory) into the archive.
        ''' </summary>
        Public MustOverride Function Compress(rootDirectory As String, files As String(), virtualDirectory As VirtualDirectory) As Boolean

        Protected Sub OnCompressProgress(size As Long)
            RaiseEvent Progress(Me, New CompressProgressArgs(size))
        End Sub

        Protected Sub OnCompressComplete(fileName As String)
            RaiseEvent Complete(Me, New CompressCompleteArgs(fileName))
        End Sub

    End Class

    ''' <summary>
    ''' Zip archives, read through FilePackage.
    ''' </summary>
    Public Class ZipObject
        Inherits BaseDecompressionObject

        Private _entryBytes As Long

        Public Sub New(file As String)
            MyBase.New(file)
        End Sub

        Public Overrides Function Extract(destinationDirectory As String, virtualDirectory As VirtualDirectory) As Boolean
            Using package As New FilePackage(_file)
                package.ThrowExceptions = ThrowException
                package.MaxTransferSpeed = ExtractSpeed
                AddHandler package.DecompressProgress, AddressOf Package_DecompressProgress
                AddHandler package.DecompressedFile, AddressOf Package_DecompressedFile
                Dim result As Boolean = package.ExtractTo(destinationDirectory, virtualDirectory)
                _totalSize = package.ExtractionSize
                Return result
            End Using
        End Function

        Public Overrides Function GetFileIntegrity() As String
            Using package As New FilePackage(_file)
                Return package.GetFileList()
            End Using
        End Function

        Private Sub Package_DecompressProgress(sender As Object, e As PackageDecompressProgressEventArgs)
            _totalSize = DirectCast(sender, FilePackage).ExtractionSize
            If ExtractSpeed > 0 Then
                OnExtractProgress(e.GetBytesDecompressed())
            Else
                OnExtractProgress(e.GetBytesDecompressed() - _entryBytes)
            End If
            _entryBytes = e.GetBytesDecompressed()
        End Sub

        Private Sub Package_DecompressedFile(sender As Object, e As PackageDecompressedFileEventArgs)
            _entryBytes = 0
            OnExtractComplete(e.GetFileName())
        End Sub

    End Class

    ''' <summary>
    ''' Tar archives, plain or compressed with gzip, bzip2 or lzma, read and written through
    ''' TarManager (the format follows the file's extension).
    ''' </summary>
    Public Class GZipObject
        Inherits BaseCompressionObject

        Public Sub New(file As String)
            MyBase.New(file)
        End Sub

        Public Overrides Function Extract(destinationDirectory As String, virtualDirectory As VirtualDirectory) As Boolean
            Using tar As New TarManager(_file)
                tar.AbortOnException = ThrowException
                tar.MaximumBytesPerSecond = ExtractSpeed
                AddHandler tar.ExtractFileWithStream, Sub(sender As Object, e As ExtractProgressEventArgs) OnExtractProgress(e.Current)
                AddHandler tar.ExtractFile, Sub(sender As Object, e As ExtractFileEventArgs) OnExtractComplete(e.FileName)
                Dim result As Boolean = tar.DECOMPRESSARCHIVE(destinationDirectory, virtualDirectory)
                If tar.HasTotalUncompressedSize Then _totalSize = tar.TotalUncompressedSize
                Return result
            End Using
        End Function

        Public Overrides Function Compress(rootDirectory As String, files As String(), virtualDirectory As VirtualDirectory) As Boolean
            Using tar As New TarManager(_file)
                tar.AbortOnException = ThrowException
                If Not String.IsNullOrEmpty(Password) Then tar.SetPassword(Password)
                AddHandler tar.CreateArchiveFileWithStream, Sub(sender As Object, e As CreateArchiveProgressEventArgs) OnCompressProgress(e.Current)
                AddHandler tar.CreateArchiveFile, Sub(sender As Object, e As CreateArchiveFileEventArgs) OnCompressComplete(e.FileName)
                Dim result As Boolean = tar.CREATEARCHIVE(rootDirectory, files, virtualDirectory)
                If tar.HasTotalUncompressedSize Then _totalSize = tar.TotalUncompressedSize
                Return result
            End Using
        End Function

        Public Overrides Function GetFileIntegrity() As String
            Using tar As New TarManager(_file)
                Return tar.CreateXML()
            End Using
        End Function

    End Class

    ''' <summary>
    ''' The other archive formats of CompressionTools. Tar, gzip, bzip2 and lzma files go through
    ''' TarManager (as GZipObject); 7z, xz, rar and the rest are handed to the 7-Zip program ("7z",
    ''' set by the app setting SevenZipPath), which must be installed.
    ''' </summary>
    Public Class Ps7ZipObject
        Inherits GZipObject

        Private Shared ReadOnly TarExtensions As String() = {".tar", ".gz", ".tgz", ".bz2", ".tbz", ".lzma"}

        Public Sub New(file As String)
            MyBase.New(file)
        End Sub

        Private ReadOnly Property IsTarFormat As Boolean
            Get
                Return Array.IndexOf(TarExtensions, Path.GetExtension(_file).ToLowerInvariant()) >= 0
            End Get
        End Property

        Public Overrides Function Extract(destinationDirectory As String, virtualDirectory As VirtualDirectory) As Boolean
            If IsTarFormat Then Return MyBase.Extract(destinationDirectory, virtualDirectory)

            ' The program extracts into a folder of its own; each entry is then moved into place
            ' through the same checks as TarManager makes.
            Dim work As String = Path.Combine(Utility.GetTempPath(), "solneza-7z-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(work)
            Try
                RunSevenZip(String.Format("x -y ""-o{0}"" ""{1}""", work, _file), Path.GetDirectoryName(Path.GetFullPath(_file)))
                Dim root As String = Path.GetFullPath(destinationDirectory).TrimEnd(Path.DirectorySeparatorChar)
                For Each extracted As String In Directory.GetFiles(work, "*", SearchOption.AllDirectories)
                    Dim relative As String = extracted.Substring(work.Length).TrimStart(Path.DirectorySeparatorChar)
                    Dim target As String = Path.GetFullPath(Path.Combine(root, relative))
                    If Not target.StartsWith(root & Path.DirectorySeparatorChar) Then Throw New Security.SecurityException(String.Format("Access denied to {0}. {1}", relative, Resources.GlobalMessages.Message_AccessDenied))
                    Dim targetDirectory As String = Path.GetDirectoryName(target)
                    If Not Directory.Exists(targetDirectory) Then
                        If Not virtualDirectory.CanCreateDirectory(targetDirectory) Then Throw New Security.SecurityException(String.Format("Access denied to {0}. {1}", relative, Resources.GlobalMessages.Message_AccessDenied))
                        Directory.CreateDirectory(targetDirectory)
                    End If
                    If Not virtualDirectory.CanCreateFile(target) Then Throw New Security.SecurityException(String.Format("Access denied to {0}. {1}", relative, Resources.GlobalMessages.Message_AccessDenied))
                    Dim size As Long = New FileInfo(extracted).Length
                    _totalSize += size
                    If File.Exists(target) Then File.Delete(target)
                    File.Move(extracted, target)
                    OnExtractProgress(size)
                    OnExtractComplete(relative.Replace(Path.DirectorySeparatorChar, "/"c))
                Next
                Return True
            Catch ex As Exception
                If ThrowException Then Throw
                LogManager.WriteError(ex)
                Return False
            Finally
                If Directory.Exists(work) Then Directory.Delete(work, True)
            End Try
        End Function

        Public Overrides Function Compress(rootDirectory As String, files As String(), virtualDirectory As VirtualDirectory) As Boolean
            If IsTarFormat Then Return MyBase.Compress(rootDirectory, files, virtualDirectory)

            Try
                Dim root As String = Path.GetFullPath(rootDirectory).TrimEnd(Path.DirectorySeparatorChar)
                Dim arguments As New Text.StringBuilder()
                arguments.AppendFormat("a -y ""{0}""", Path.GetFullPath(_file))
                If Not String.IsNullOrEmpty(Password) Then arguments.AppendFormat(" ""-p{0}""", Password)
                If CompressionThreadCount > 0 Then arguments.AppendFormat(" -mmt={0}", CompressionThreadCount)
                For Each file As String In files
                    Dim fullPath As String = Path.GetFullPath(Path.Combine(root, file))
                    If Not fullPath.StartsWith(root & Path.DirectorySeparatorChar) OrElse Not virtualDirectory.CanReadFile(fullPath) Then
                        Throw New Security.SecurityException(String.Format("Access denied to {0}. {1}", file, Resources.GlobalMessages.Message_AccessDenied))
                    End If
                    arguments.AppendFormat(" ""{0}""", fullPath.Substring(root.Length + 1))
                    _totalSize += If(IO.File.Exists(fullPath), New FileInfo(fullPath).Length, 0)
                Next
                RunSevenZip(arguments.ToString(), root)
                For Each file As String In files
                    OnCompressComplete(file)
                Next
                Return True
            Catch ex As Exception
                If ThrowException Then Throw
                LogManager.WriteError(ex)
                Return False
            End Try
        End Function

        Public Overrides Function GetFileIntegrity() As String
            If IsTarFormat Then Return MyBase.GetFileIntegrity()
            Return RunSevenZip(String.Format("l -slt ""{0}""", Path.GetFullPath(_file)), Path.GetDirectoryName(Path.GetFullPath(_file)))
        End Function

        Private Shared Function RunSevenZip(arguments As String, workingDirectory As String) As String
            Dim program As String = Utility.AppSettings.Get("SevenZipPath")
            If String.IsNullOrEmpty(program) Then program = "7z"
            Dim info As New ProcessStartInfo(program, arguments)
            info.UseShellExecute = False
            info.RedirectStandardOutput = True
            info.RedirectStandardError = True
            info.WorkingDirectory = workingDirectory
            Using process As Process = Diagnostics.Process.Start(info)
                Dim output As String = process.StandardOutput.ReadToEnd()
                Dim errors As String = process.StandardError.ReadToEnd()
                process.WaitForExit()
                If process.ExitCode <> 0 Then Throw New IOException(String.Format("7-Zip failed ({0}): {1}", process.ExitCode, errors.Trim()))
                Return output
            End Using
        End Function

    End Class
End Namespace
