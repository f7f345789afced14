' Writes templated configuration files into a service's root directory, and fetches game files
' into a destination folder from a plain URL, from the server's file provider, or from the local
' game-files folder, extracting archives or creating symlinks as needed. Both methods read the
' server held in mServer for its operating system, paths and providers, and both advance the
' shared progress value mLastProgressUpdate. mFtpPercent is set before each provider transfer or
' extraction to the fraction of the remaining progress range that step covers. While CopyFile or
' CopyDirectory runs, provider progress events go to client_Progress. The ByRef lists passed to
' DownloadFromFileSource are kept in step with files and folders as they are added, renamed or
' removed.
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Misc
Imports SolneZa.Interfaces
Imports SolneZa.SDK.Scripting
Imports SolneZa.SDK
Imports SolneZa.TaskScheduler.SDK
Imports SolneZa.SDK.Collections
Imports SolneZa.GameHosting.SDK.Objects.Modules
Imports SolneZa.GameHosting.SDK.Objects.Modules.TabFields
Imports System.Text
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading
Imports Microsoft.VisualBasic.ApplicationServices
Imports SolneZa.SDK.Pagers
Imports SolneZa.TaskScheduler.ModuleApi
Imports SolneZa.SDK.VirtualFileSystem
Imports SolneZa.SDK.Services.ConfigFiles

Partial Public Class AutomationProcesses
    Inherits StepBase

    ''' <summary>
    ''' Supplies the operating system, file system service, game-files path, file provider and
    ''' keep-local-copy setting used by both methods. It is dereferenced without a check, so it must
    ''' be set before either method is called.
    ''' </summary>
    Dim mServer As SolneZa.GameHosting.SDK.Objects.Server
    ''' <summary>
    ''' Fraction of the remaining progress range given to the current step. For example, with an end
    ''' of 90 and a last update of 50 it is 0.4.
    ''' </summary>
    Dim mFtpPercent As Double
    ''' <summary>
    ''' Last overall percent reported. WriteConfigFiles sets it to its end value, and
    ''' DownloadFromFileSource advances it during transfers and then sets it to progressEndPercent
    ''' unless that is -1.
    ''' </summary>
    Dim mLastProgressUpdate As Short
    ''' <summary>
    ''' When False, URL download progress is only written as log text. When True, an overall percent
    ''' derived from the download percent is passed with each log line.
    ''' </summary>
    Dim mUseAsync As Boolean
    ''' <summary>
    ''' Web client for the current URL download. It is replaced with a fresh instance on every
    ''' retry, and its DownloadProgress and FileNameFromResponseHeaders are read after the polling
    ''' loop ends.
    ''' </summary>
    Dim mFileClient As SolneZa.SDK.Misc.WebClient

    Public Sub WriteConfigFiles(configFiles As ObjectList, customVariables As ObjectList, service As SolneZa.GameHosting.SDK.Objects.Service, endPercent As Short)
        Dim filePath As String
        Dim encoding As Text.Encoding

        ' The header line is logged only when there is something to write; the progress update
        ' after the loop runs even for an empty list.
        If configFiles.Count > 0 Then
            Me.WriteLog(Resources.AutomationProcesses.Message_WritingConfigFiles & String.Format("[ServiceId: {0}]", service.ServiceId))
        End If

        For Each cf As GameConfigFile In configFiles
            ' A template that is blank or only whitespace produces no file and no directory.
            If String.IsNullOrEmpty(cf.Template.Trim) Then
                Continue For
            End If

            ' The stored relative path is normalised for the server's operating system before it
            ' is joined to the service root.
            filePath = IO.Path.Combine(service.RootDirectory, SolneZa.SDK.Misc.FileSystem.FixRelativeFilePath(cf.RelativePath, mServer.OperatingSystem))

            ' The path itself goes through InputParser, so service properties and custom variables
            ' inside it are substituted before the directory is taken from the result.
            Dim cfInput As InputParser = New InputParser(filePath, False)
            service.ReplacePropertyValues(cfInput)
            service.ReplaceCustomVariables(customVariables, service.Variables, cfInput)
            filePath = cfInput.GetOutput()

            Dim dir As String = IO.Path.GetDirectoryName(filePath)

            Me.WriteDebugLog(Resources.AutomationProcesses.DebugMessage_WritingConfigFileFormat(filePath) & String.Format("[ServiceId: {0}]", service.ServiceId))

            ' Template content is rendered with both the custom and the service variables. Only
            ' afterwards is {DOLLAR_SIGN} turned into a literal $ and the two-character text
            ' backslash-n (a VB "\n" is not a newline) turned into the server's line break. The
            ' processor therefore never sees these replacements.
            Dim buff As New StringBuilder(CStr(GetDynamicValueProcessor().ProcessDynamicValues(customVariables, service.Variables, cf.Template, True)))
            buff.Replace("{DOLLAR_SIGN}", "$")
            buff = buff.Replace("\n", SolneZa.SDK.Misc.Server.GetLineBreak())

            ' FileStream with FileMode.Create does not create folders, so a missing directory is
            ' made first through the server's file system service.
            If Not Directory.Exists(dir) Then
                mServer.FileSystemService.CreateDirectory(dir)
            End If

            ' FileMode.Create truncates an existing file, and FileShare.ReadWrite lets other
            ' handles keep it open while it is rewritten.
            Using fs As New FileStream(filePath, FileMode.Create, FileAccess.Write, FileShare.ReadWrite)
                Dim str As String = buff.ToString()

                ' Encoding value 0 chooses automatically. If the text survives a round trip
                ' through the system default code page unchanged, those bytes are written;
                ' otherwise UTF-8 bytes are written. Encoding.UTF8.GetBytes adds no byte order
                ' mark, so neither choice writes one. For example, pure ASCII text is written with
                ' the default code page.
                If cf.Encoding = 0 Then
                    Dim bytes, nobomBytes As Byte()
                    bytes = Text.Encoding.UTF8.GetBytes(str)
                    nobomBytes = Text.Encoding.Default.GetBytes(str)
                    If Text.Encoding.Default.GetString(nobomBytes) <> Text.Encoding.UTF8.GetString(bytes) Then
                        ' For empty text nothing is written, which leaves a zero-length file
                        ' because the stream already created it.
                        If bytes.Length > 0 Then
                            fs.Write(bytes, 0, bytes.Length)
                        End If
                    ElseIf nobomBytes.Length > 0 Then
                        fs.Write(nobomBytes, 0, nobomBytes.Length)
                    End If
                Else
                    ' Any other value is taken as a code page number for Encoding.GetEncoding,
                    ' which throws for a code page it does not know.
                    encoding = Text.Encoding.GetEncoding(cf.Encoding)

                    ' The UTF-8 and UTF-32 code pages are swapped for instances that emit a byte
                    ' order mark. The UTF-32 one is little-endian, so StreamWriter starts the file
                    ' with a little-endian mark.
                    If encoding.CodePage = Text.Encoding.UTF8.CodePage Then
                        encoding = New UTF8Encoding(True)
                    ElseIf encoding.CodePage = Text.Encoding.UTF32.CodePage Then
                        encoding = New UTF32Encoding(False, True)
                    End If

                    ' The writer is only created when the text yields bytes, so empty text never
                    ' gets a byte order mark from the StreamWriter preamble. Disposing the writer
                    ' also closes the underlying FileStream.
                    If encoding.GetBytes(str).Length > 0 Then
                        Using sw As New StreamWriter(fs, encoding)
                            sw.Write(str)
                        End Using
                    End If
                End If

                fs.Close()
            End Using


            ' Ownership is set only after the stream is closed. On Windows the file takes the
            ' owner of the service root. For any other operating system the method throws after
            ' the file is already written, and the remaining files are skipped.
            Select Case mServer.OperatingSystem
                Case SolneZa.SDK.Objects.OperatingSystem.Windows
                    SolneZa.SDK.Misc.Windows.SetFileOwner(filePath, SolneZa.SDK.Misc.Windows.GetOwner(service.RootDirectory).ToString)
                Case SolneZa.SDK.Objects.OperatingSystem.Linux
                    SolneZa.SDK.Misc.Linux.SetFileOwnerAutoDetect(filePath)
                Case Else
                    Throw New NotImplementedException(mServer.OperatingSystem.ToString())
            End Select

            Me.WriteDebugLog(Resources.AutomationProcesses.DebugMessage_WroteConfigFileFormat(filePath) & String.Format("[ServiceId: {0}]", service.ServiceId))
        Next

        ' Progress jumps to endPercent once all files are handled, including when none were
        ' written.
        mLastProgressUpdate = endPercent
        Me.UpdateProgress(mLastProgressUpdate)
    End Sub

#Region " Main "
    ''' <summary>
    ''' Chooses one of three routes. An http, https or ftp source is downloaded with a web client.
    ''' Otherwise, a single file found on the provider is copied, extracted or kept as a local copy.
    ''' When no file was found, a whole directory is copied or replaced by a symlink. The finally
    ''' block disconnects the provider client on every route.
    ''' </summary>
    Private Sub DownloadFromFileSource(game As Game, isInstalling As Boolean, localRoot As String, remoteRoot As String, relativeFromSource As String, destinationDirectory As String, updateableDirectories() As String, ByRef downloadedFiles As List(Of String), ByRef createdDirectories As List(Of String), extract As Boolean, IsONM As Boolean, progressStartPercent As Short, progressEndPercent As Short)

        ' Starts as the server's own provider. It may be swapped for a local file system provider
        ' when the game-files folder cannot be symlinked.
        Dim client As SolneZa.SDK.FileProviders.IFileProviderClient = mServer.GetFileProviderClient()

        Me.WriteLog(Resources.AutomationProcesses.Message_SearchingFileSource)

        Try

            Dim filePath As String = Nothing
            Dim localCopyPath As String
            ' When True, a single file (or compressed file) is looked up on the source. When set
            ' False, filePath stays empty so the flow reaches the directory branch.
            Dim searchSymlink As Boolean = True

            'Check if we use symlinks when installing the game
            If game.CreateSymlink And isInstalling Then
                'Also check if any custom directories that are overwritten outside of the base /GameFiles exist, if so..we can not use symlinks.
                Dim di As New IO.DirectoryInfo(IO.Path.Combine(mServer.GameFilesPath, game.Paths.FilesFolderName))
                ' A symlink is possible only if every subdirectory name starts with "TCA"
                ' (case-insensitive) and the folder root holds no files. For example, one
                ' TCA-prefixed subfolder plus a loose file in the root sets it False.
                If di.Exists Then
                    searchSymlink = True

                    For Each subdir In di.GetDirectories
                        If Not subdir.Name.StartsWith("TCA", StringComparison.InvariantCultureIgnoreCase) Then
                            searchSymlink = False
                            Exit For
                        End If
                    Next

                    If searchSymlink Then
                        searchSymlink = di.GetFiles.Length = 0 'Can not use symlinks if there are files in the root directory :)
                    End If

                    If Not searchSymlink Then
                        'We will NOT use symlinks, so download it similar to UseExternalFtpServer.

                        searchSymlink = False
                        filePath = String.Empty

                        ' The directory copy must go through a local file system provider. That
                        ' provider is bound to the server by id, using the real server's id for a
                        ' virtual server, with a remote root of "/".
                        If Not (TypeOf client Is SolneZa.SDK.FileProviders.LocalFileSystem) Then

                            client = New SolneZa.SDK.FileProviders.LocalFileSystem()
                            If mServer.IsVirtual Then
                                client.FileSource = mServer.RealServerId
                            Else
                                client.FileSource = mServer.ServerId
                            End If
                            client.RemoteRoot = "/"
                        End If
                    End If
                End If
            End If

            'This is the local root
            If localRoot IsNot Nothing Then
                ' localRoot and remoteRoot override the client's roots only when they are not
                ' Nothing.
                client.LocalRoot = localRoot
            End If
            'This is the folder on the file source
            If remoteRoot IsNot Nothing Then
                Dim oldRoot As String = client.RemoteRoot
                client.RemoteRoot = remoteRoot
                ' For an external FTP client outside installation that has no IsFullFtpPath
                ' attribute yet, a new root starting with "//" is rebased. The "//" is dropped and
                ' the rest is appended to the previous root, and the attribute is set so this
                ' happens once per client. For example, an old root of "/games/" and a new root of
                ' "//cs/maps" give "/games/cs/maps".
                If Not isInstalling AndAlso client.GetType Is GetType(SolneZa.SDK.FileProviders.ExternalFtpServer) AndAlso Not client.Attributes.HasValue("IsFullFtpPath") Then

                    Dim testPath As String = String.Format("/{0}", "/")

                    If client.RemoteRoot.StartsWith(testPath) Then
                        client.Attributes("IsFullFtpPath") = True
                        client.RemoteRoot = String.Concat(oldRoot, client.RemoteRoot.Substring(testPath.Length))
                    End If

                End If
            End If

            ' URL sources are detected only by a case-insensitive scheme prefix. They skip Connect
            ' because the web client fetches them instead of the provider.
            Dim isWebClientDownload As Boolean = relativeFromSource.StartsWith("http://", StringComparison.InvariantCultureIgnoreCase) OrElse relativeFromSource.StartsWith("https://", StringComparison.InvariantCultureIgnoreCase) OrElse relativeFromSource.StartsWith("ftp://", StringComparison.InvariantCultureIgnoreCase)

            If Not isWebClientDownload Then
                client.Connect()
            End If
            'Check to make sure the file that we are going to be downloading does exist.
            If searchSymlink And Not isWebClientDownload Then
                If extract Then
                    filePath = client.GetCompressedFile(relativeFromSource)
                Else
                    filePath = client.GetFile(relativeFromSource)
                End If
            End If

            If isWebClientDownload Then
                Dim fileUri As Uri
                Me.WriteLog(Resources.AutomationProcesses.Message_DownloadingFromUrl)
                Me.CreateWebClient()
                fileUri = New Uri(relativeFromSource)

                'If we find a space, grab the second part of the path (after the space). Otherwise just use the end of the file.
                Dim pathAndQuery As String = fileUri.PathAndQuery.Split("?"c)(0)
                Dim fileName As String
                If relativeFromSource.IndexOf(" ") <> -1 Then
                    fileName = relativeFromSource.Substring(relativeFromSource.IndexOf(" ") + 1)
                Else
                    fileName = pathAndQuery.Substring(pathAndQuery.LastIndexOf("/") + 1)
                End If

                mFileClient = New WebClient

                ' The trailing separator is trimmed before joining. The path is added to
                ' downloadedFiles before the download starts, so it is tracked even when the
                ' download fails.
                Dim destinationFilePath As String = IO.Path.Combine(destinationDirectory.TrimEnd(CChar(mServer.FileSystemDirectorySeparator)), fileName)
                downloadedFiles.Add(destinationFilePath)

                ' Download percent maps onto 80% of the remaining range. For example, with an end
                ' of 60 and a last update of 20 the factor is 0.32, so 50% downloaded reports 20 +
                ' 16 = 36.
                Dim availablePercent As Double = (progressEndPercent - mLastProgressUpdate) * 0.8 / 100
                Dim totalSoFar As Short = mLastProgressUpdate

                Dim lastPercent As Integer = 0
                Me.WriteDebugLog(String.Format("Downloading File: {0}", destinationFilePath))

                Dim downloadAttempts As Integer = 1
                ' Up to five attempts are made. Each one polls every 100 ms while the client is
                ' busy, and an attempt counts as successful once the destination file exists.
                Do
                    mFileClient.DownloadFileAsync(relativeFromSource.Split(" "c)(0), destinationFilePath)

                    ' Do While the download is still processing.
                    Do
                        ' If our percent changed...
                        If mFileClient.DownloadProgress > lastPercent Then
                            ' ... update the local value
                            Dim seePercent As Short = mFileClient.DownloadProgress
                            lastPercent = seePercent

                            If Not mUseAsync Then
                                Me.WriteLog(Resources.AutomationProcesses.Message_DownloadingFromUrlPctFormat(seePercent))
                            Else
                                Me.mLastProgressUpdate = CShort(Math.Round((totalSoFar + (seePercent * availablePercent)), 0))
                                Me.WriteLog(Resources.AutomationProcesses.Message_DownloadingFromUrlPctFormat(seePercent), Me.mLastProgressUpdate)
                            End If
                        End If
                        Thread.Sleep(100)
                    Loop While mFileClient.IsBusy

                    If IO.File.Exists(destinationFilePath) Then
                        Exit Do
                    End If

                    'Download failed
                    Me.WriteLog("There was a problem downloading the file, retrying....")
                    ' A fresh client is used for each retry so that its progress starts again from
                    ' zero.
                    mFileClient = New WebClient
                    lastPercent = 0

                    Thread.Sleep(1000)
                    downloadAttempts += 1
                Loop While downloadAttempts <= 5

                ' The final report uses the last client's progress. Anything other than 100
                ' throws, and the destination path stays in downloadedFiles.
                Dim localPercent As Short = mFileClient.DownloadProgress
                If Not mUseAsync Then
                    Me.WriteLog(Resources.AutomationProcesses.Message_DownloadingFromUrlPctFormat(localPercent))
                Else
                    Me.mLastProgressUpdate = CShort(Math.Round((totalSoFar + (localPercent * availablePercent)), 0))
                    Me.WriteLog(Resources.AutomationProcesses.Message_DownloadingFromUrlPctFormat(localPercent), Me.mLastProgressUpdate)
                End If

                If mFileClient.DownloadProgress <> 100 Then
                    'Download failed
                    Throw New Exception(Resources.AutomationProcesses.Message_DownloadFailedFormat(mFileClient.DownloadProgress))
                Else
                    Me.WriteDebugLog(String.Format("Download complete and set destinationFilePath to: {0}", IO.File.Exists(destinationFilePath)))
                End If

                'If we find a space, use the second part as the name. Otherwise just rename by the response header
                If relativeFromSource.Trim.IndexOf(" ") <> -1 Then
                    'Rename
                    Dim newFile As String
                    newFile = IO.Path.Combine(destinationDirectory, relativeFromSource.Split(" "c)(1))
                    If Not SolneZa.SDK.Misc.FileSystem.FixAbsoluteFilePath(newFile, mServer.OperatingSystem).Equals(SolneZa.SDK.Misc.FileSystem.FixAbsoluteFilePath(destinationFilePath, mServer.OperatingSystem), mServer.FileSystemComparison) Then
                        If IO.File.Exists(newFile) Then
                            IO.File.Delete(newFile)
                        End If
                        IO.File.Move(destinationFilePath, newFile)
                        downloadedFiles.Remove(destinationFilePath)
                        destinationFilePath = newFile
                        downloadedFiles.Add(destinationFilePath)
                    End If
                ElseIf Not String.IsNullOrEmpty(mFileClient.FileNameFromResponseHeaders) Then
                    ' Backslashes become slashes so that GetFileName strips any directory part of
                    ' the header value. An empty, "." or ".." result keeps the current name.
                    Dim headerFileName As String = IO.Path.GetFileName(mFileClient.FileNameFromResponseHeaders.Replace("\"c, "/"c))
                    Dim newFile As String = destinationFilePath
                    If Not String.IsNullOrEmpty(headerFileName) AndAlso headerFileName <> "." AndAlso headerFileName <> ".." Then
                        newFile = IO.Path.Combine(destinationDirectory, headerFileName)
                    End If
                    If Not newFile.Equals(destinationFilePath, mServer.FileSystemComparison) Then
                        If IO.File.Exists(newFile) Then
                            IO.File.Delete(newFile)
                        End If
                        IO.File.Move(destinationFilePath, newFile)
                        downloadedFiles.Remove(destinationFilePath)
                        destinationFilePath = newFile
                        downloadedFiles.Add(destinationFilePath)
                    End If
                End If

                ' Whether to extract is decided from the downloaded file itself. An archive is
                ' unpacked into the destination folder, then deleted and dropped from
                ' downloadedFiles.
                If CompressionTools.SupportsDecompress(destinationFilePath) Then
                    ' Decompress it....

                    Me.mFtpPercent = CShort(progressEndPercent - mLastProgressUpdate) / 100
                    GetCompressor.Decompress(destinationFilePath, destinationDirectory)
                    ' Delete the original file.

                    IO.File.Delete(destinationFilePath)
                    downloadedFiles.Remove(destinationFilePath)
                End If

            ElseIf Not String.IsNullOrEmpty(filePath) Then
                ' Progress starts two points above progressStartPercent and the rest of the range
                ' becomes mFtpPercent. For example, a start of 10 and an end of 90 give 12 and
                ' 0.78.
                Dim fileName As String = IO.Path.GetFileName(filePath)

                Dim usedLocalCopy As Boolean = False

                mLastProgressUpdate = CShort(progressStartPercent + 2)
                Me.WriteDebugLog(Resources.AutomationProcesses.Message_FoundFileFormat(filePath), Me.mLastProgressUpdate)

                Me.mFtpPercent = CShort(progressEndPercent - mLastProgressUpdate) / 100
                Dim lastSetPercent As Double = Me.mFtpPercent

                Dim fileUrl As Uri = Nothing
                ' A filePath that is not an existing local file is treated as a URI on the source
                ' and copied through the provider; otherwise the local file is used directly.
                If Not IO.File.Exists(filePath) Then
                    fileUrl = New Uri(filePath)

                    If SolneZa.SDK.Utility.IsDebugEnabled Then
                        Me.WriteLog(Resources.AutomationProcesses.Message_DownloadingFileFormat(filePath))
                    Else
                        Me.WriteLog(Resources.AutomationProcesses.Message_DownloadingFileFormat(IO.Path.GetFileName(filePath)))
                    End If

                    Dim destinationFilePath As String
                    ' When extracting, the file name from its first underscore onward is appended
                    ' directly to the destination folder after its trailing separator is trimmed.
                    If extract Then
                        destinationFilePath = String.Concat(destinationDirectory.TrimEnd(CChar(mServer.FileSystemDirectorySeparator)), fileName.Substring(fileName.IndexOf("_")))
                    Else
                        destinationFilePath = IO.Path.Combine(destinationDirectory, fileName)
                    End If
                    downloadedFiles.Add(destinationFilePath)

                    ' The range is split 80/20 between transfer and extraction. With 0.78, the
                    ' copy gets 0.624 and progress then advances by 62 (12 to 74), leaving 0.156
                    ' for extraction.
                    mFtpPercent = (lastSetPercent * 0.8) 'Transfering takes 80% (ish :S) of the time.

                    ' add the event handler
                    AddHandler client.Progress, AddressOf client_Progress

                    ' The progress handler is attached only for the length of the copy.
                    client.CopyFile(filePath, destinationFilePath)

                    RemoveHandler client.Progress, AddressOf client_Progress


                    mLastProgressUpdate = mLastProgressUpdate + CShort(Math.Round(mFtpPercent * 100, 0))
                    mFtpPercent = (lastSetPercent * 0.2) 'Decompress takes 20% of the time.
                    filePath = destinationFilePath
                    ' Marks filePath as the downloaded copy, which decides later whether it is
                    ' deleted or kept.
                    usedLocalCopy = True
                ElseIf Not extract Then
                    ' We have a local copy, we just need to copy it over.
                    Dim destinationFilePath As String
                    destinationFilePath = IO.Path.Combine(destinationDirectory, fileName)

                    ' An existing local file that is not to be extracted is copied as-is.
                    ' File.Copy throws if the target already exists.
                    IO.File.Copy(filePath, destinationFilePath)
                End If

                If extract Then
                    ' A file that cannot be decompressed is copied into the destination folder
                    ' under the source's file name instead.
                    If CompressionTools.SupportsDecompress(filePath) Then
                        'Extract File
                        Me.WriteLog(Resources.AutomationProcesses.Message_ExtractingFileFormat(IO.Path.GetFileName(filePath), SolneZa.SDK.Misc.FileSystem.GetFileSizeFromBytes(New FileInfo(filePath).Length)))

                        ' For a symlink install, the archive is extracted into the game-files
                        ' folder and the destination folder is removed; Directory.Delete without
                        ' recursion requires it to be empty. CreateSymLink is then called with
                        ' both paths. The symlink helper is chosen by the current machine's
                        ' operating system, not by mServer.OperatingSystem.
                        If game.CreateSymlink And isInstalling Then

                            ' Extract the file to our Additional Folder go there
                            Dim filesPath As String = IO.Path.Combine(mServer.GameFilesPath, game.Paths.FilesFolderName)
                            If Not Directory.Exists(filesPath) Then
                                Directory.CreateDirectory(filesPath)
                                ' Only folders created here are recorded in createdDirectories.
                                createdDirectories.Add(filesPath)
                            End If
                            GetCompressor.Decompress(filePath, filesPath)

                            If Directory.Exists(destinationDirectory) Then
                                Directory.Delete(destinationDirectory)
                            End If
                            If createdDirectories.Contains(destinationDirectory) Then
                                createdDirectories.Remove(destinationDirectory)
                            End If


                            'Create a symlink to that path
                            Select Case SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem
                                Case SolneZa.SDK.Objects.OperatingSystem.Windows
                                    SolneZa.SDK.Misc.Windows.CreateSymLink(filesPath, destinationDirectory)
                                Case SolneZa.SDK.Objects.OperatingSystem.Linux
                                    SolneZa.SDK.Misc.Linux.CreateSymLink(filesPath, destinationDirectory)
                                Case Else
                                    Throw New NotImplementedException(SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem.ToString)
                            End Select
                        Else
                            GetCompressor.Decompress(filePath, destinationDirectory)
                        End If


                        Me.WriteDebugLog(Resources.AutomationProcesses.DebugMessage_ExtractedFile)
                    Else
                        System.IO.File.Copy(filePath, System.IO.Path.Combine(destinationDirectory, IO.Path.GetFileName(relativeFromSource)))
                    End If

                    ' Restores the full fraction that was captured before the 80/20 split.
                    Me.mFtpPercent = lastSetPercent

                    ' Delete the compressed file.
                End If
                ' After extraction, a downloaded archive is deleted unless the server keeps local
                ' copies. A kept copy is filed under localRoot at its path relative to the
                ' client's remote root; for example, "/files/cs/base.zip" with a root of "/files/"
                ' becomes "cs/base.zip".
                If usedLocalCopy And (Not mServer.KeepLocalCopy) And extract Then
                    Me.WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingDownloadedFileFormat(filePath))
                    IO.File.Delete(filePath)
                    downloadedFiles.Remove(filePath)
                ElseIf usedLocalCopy And mServer.KeepLocalCopy Then
                    Me.WriteDebugLog(Resources.AutomationProcesses.DebugMessage_SavingLocalCopy)

                    ' fileUrl is set here, because usedLocalCopy is only set in the branch that
                    ' assigns it.
                    Dim localCopyFtpPath As String = fileUrl.AbsolutePath
                    If localCopyFtpPath.StartsWith(client.RemoteRoot) Then
                        localCopyFtpPath = localCopyFtpPath.Remove(0, client.RemoteRoot.Length)
                    End If

                    localCopyPath = IO.Path.Combine(localRoot, SolneZa.SDK.Misc.FileSystem.FixRelativeFilePath(localCopyFtpPath, mServer.OperatingSystem))

                    'Create directory if needed
                    If Not Directory.Exists(IO.Path.GetDirectoryName(localCopyPath)) Then
                        Directory.CreateDirectory(IO.Path.GetDirectoryName(localCopyPath))
                    End If

                    If IO.File.Exists(localCopyPath) Then
                        IO.File.Delete(localCopyPath)
                    End If

                    Dim tempFile As New IO.FileInfo(filePath)
                    ' The downloaded file's last write time is captured before the move or copy
                    ' and then reapplied to the kept copy.
                    Dim modifiedTime As DateTime = tempFile.LastWriteTime

                    If extract Then
                        tempFile.MoveTo(localCopyPath)
                    Else
                        tempFile.CopyTo(localCopyPath)
                    End If

                    ' The path leaves downloadedFiles in both cases, including the copy case where
                    ' the downloaded file itself remains in place.
                    downloadedFiles.Remove(filePath)

                    tempFile = New IO.FileInfo(localCopyPath)
                    tempFile.LastWriteTime = modifiedTime

                    ' The logged path is shown relative to localRoot.
                    Me.WriteLog(Resources.AutomationProcesses.Message_SavedLocalCopyFormat(localCopyPath.Replace(localRoot, String.Empty)))
                End If
            Else
                ' Directory branch: reached when no single file was found, or when symlinks were
                ' ruled out.
                Me.mFtpPercent = CShort(progressEndPercent - mLastProgressUpdate) / 100

                ' A local provider during a symlink install replaces the destination folder with a
                ' symlink to the game-files folder instead of copying anything.
                If TypeOf client Is SolneZa.SDK.FileProviders.LocalFileSystem And game.CreateSymlink And isInstalling Then

                    Dim filesPath As String = IO.Path.Combine(mServer.GameFilesPath, game.Paths.FilesFolderName)

                    ' Create a symlink
                    If Directory.Exists(destinationDirectory) Then
                        Directory.Delete(destinationDirectory)
                    End If
                    Select Case SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem
                        Case SolneZa.SDK.Objects.OperatingSystem.Windows
                            SolneZa.SDK.Misc.Windows.CreateSymLink(filesPath, destinationDirectory)
                        Case SolneZa.SDK.Objects.OperatingSystem.Linux
                            SolneZa.SDK.Misc.Linux.CreateSymLink(filesPath, destinationDirectory)
                        Case Else
                            Throw New NotImplementedException(SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem.ToString)
                    End Select

                Else
                    Dim foundSteam As Boolean = False
                    ' When SteamCMD runs after creation, the directory is copied only if this game
                    ' is among the server's available games; otherwise nothing is copied here.
                    Dim doUpdate As Boolean = game.Steam.EnableSteamCmd AndAlso game.Steam.ExecuteAfterCreate

                    If doUpdate Then
                        For Each availableGame As Game In mServer.GetAvailableGameAndVoiceServers(True, True, False, mServer.OperatingSystem)
                            If availableGame.GameId = game.GameId Then
                                foundSteam = True
                                Exit For
                            End If
                        Next
                    End If

                    If foundSteam Or (Not doUpdate) Then
                        ' Stream the entire directory.

                        Me.WriteLog(Resources.AutomationProcesses.Message_CopyingDirectoryFormat(relativeFromSource))

                        ' add the event handler
                        AddHandler client.Progress, AddressOf client_Progress

                        client.CopyDirectory(relativeFromSource, destinationDirectory)

                        RemoveHandler client.Progress, AddressOf client_Progress
                    End If
                End If
            End If
            ' be sure that we always update it to the progressEndPercent
            If progressEndPercent <> -1 Then
                mLastProgressUpdate = progressEndPercent
            End If
        Finally

            ' clean up our connection
            If client IsNot Nothing Then
                ' Disconnect errors are swallowed so they cannot replace an exception thrown from
                ' the try block. The Connected check skips clients that never connected, such as
                ' those used only for a URL download.
                Try
                    If client.Connected Then
                        client.Disconnect()
                    End If
                Catch
                End Try
            End If
        End Try
    End Sub

#End Region

End Class
