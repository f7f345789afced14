' Gives a remote FTP directory tree the file-provider interfaces: listing folders, downloading
' files or whole trees into a local root, uploading, renaming and deleting. FileSource turns a
' server record into an ftp Uri that holds host, port, URL-encoded credentials and, through
' RemoteRoot, the base path, and OpenConnection copies that Uri into the Ftp component each time
' it opens a session. Most public operations open the session only when it is not already active
' and close it afterwards only if they opened it, so a caller can wrap many calls in Connect and
' Disconnect to reuse one session. LoadDirectory fills the shared _files and _directories arrays,
' keyed by _currentPath, and other methods read those arrays right after calling it, so a nested
' load replaces what an outer loop reads unless a copy was taken first. Progress percentages come
' from the component's Progress events, measured against _totalBytes, which the sizing and lookup
' methods set before each transfer.
Imports CleverComponents.InetSuite
Imports SolneZa.Interfaces.Logging
Imports System.IO
Imports System.Net
Imports System.Web
Imports RemoteFileInfo = SolneZa.SDK.Web.References.FileSystem.FileInfo
Imports RemoteDirectoryInfo = SolneZa.SDK.Web.References.FileSystem.DirectoryInfo

Namespace FileProviders

    ''' <summary>
    ''' Implements the read interface, the write extension and IDisposable over one Ftp component,
    ''' which CloseConnection may swap for a fresh instance at any time.
    ''' </summary>
    Public Class FtpServer
        Implements IFileProviderClient
        Implements IFileProviderClientWriteExtension
        Implements IDisposable

        Public ReadOnly Property Attributes As Database.XmlField = New Database.XmlField() Implements IFileProviderClient.Attributes
        ''' <summary>
        ''' Holds everything needed to connect: OpenConnection reads Host, Port and UserInfo from
        ''' it, and RemoteRoot is its AbsolutePath. UserInfo must contain a colon, because
        ''' OpenConnection reads the second part of UserInfo split on ':' as the password.
        ''' FileSource and the RemoteRoot setter each replace this Uri with a rebuilt copy.
        ''' </summary>
        Protected _ftpServerUri As New Uri(Crypto.Decrypt("TOfQPEJ7HbCverJ2BouCHQBI"))
        Private _localRoot As String = String.Empty
        ''' <summary>
        ''' Declared WithEvents, so the Handles clauses below stay attached when CloseConnection
        ''' assigns a new Ftp instance to this field.
        ''' </summary>
        Private WithEvents _ftp As New CleverComponents.InetSuite.Ftp
        ''' <summary>
        ''' Used for every file-name match, such as CopyFile's size lookup and GetFile's search. It
        ''' stays OrdinalIgnoreCase until FileSource copies the comparison from the server record.
        ''' </summary>
        Protected _fileSystemCompare As StringComparison = System.StringComparison.OrdinalIgnoreCase
        ''' <summary>
        ''' Directory part of the last listing. It is Nothing before the first LoadDirectory and
        ''' afterwards always an array, possibly empty. GetDirectorySize and DownloadDirectory
        ''' replace it with an empty array after copying it.
        ''' </summary>
        Private _directories() As RemoteDirectoryInfo = Nothing
        ''' <summary>
        ''' File part of the last listing. Like _directories, it is Nothing until the first
        ''' LoadDirectory, which always stores a non-null array.
        ''' </summary>
        Private _files() As RemoteFileInfo = Nothing
        ''' <summary>
        ''' Combined remote path that _files and _directories describe. LoadDirectory skips the
        ''' server when asked for this same path. An empty value, set by DeleteFile and Disconnect,
        ''' forces the next load to fetch.
        ''' </summary>
        Private _currentPath As String = String.Empty
        ''' <summary>
        ''' Denominator for progress percentages. A value of zero or below suppresses Progress
        ''' events. CopyFile writes -1 while searching, so the value stays negative when the file is
        ''' not found.
        ''' </summary>
        Private _totalBytes As Long = 0
        ''' <summary>
        ''' Running sum of bytes moved in the current operation. Ftp_Progress adds deltas to it, so
        ''' during CopyDirectory it grows across every file of the tree.
        ''' </summary>
        Private _transferredBytes As Long = 0
        ''' <summary>
        ''' Last cumulative byte count reported by the component for the file being moved.
        ''' DownloadFile and WriteFile reset it so the next file's deltas start from zero.
        ''' </summary>
        Private _lastBytesProceed As Long = 0
        ''' <summary>
        ''' Together with _uploading, this flag lets Ftp_Progress count bytes only while one of this
        ''' class's transfers runs, and not during listings.
        ''' </summary>
        Private _downloading As Boolean = False
        Private _uploading As Boolean = False
        ''' <summary>
        ''' Set from the settings file read in OpenConnection. WriteFile removes this text from the
        ''' request URI string it builds.
        ''' </summary>
        Private _uriPrefix As String = String.Empty
        ''' <summary>
        ''' Reports the comparison the connected server uses for names, taken from the server record
        ''' by FileSource.
        ''' </summary>
        Public ReadOnly Property FileSystemStringComparison As StringComparison Implements IFileProviderClient.FileSystemStringComparison
            Get
                Return Me._fileSystemCompare
            End Get
        End Property
        ''' <summary>
        ''' Leaves the session open, so later operations find it active, get False from
        ''' OpenConnection and do not close it themselves.
        ''' </summary>
        Public Sub Connect() Implements IFileProviderClient.Connect
            OpenConnection()
        End Sub
        ''' <summary>
        ''' Closes the session and clears the cached listing, its path and every transfer counter
        ''' and flag, so the next LoadDirectory always asks the server again.
        ''' </summary>
        Public Sub Disconnect() Implements IFileProviderClient.Disconnect
            CloseConnection()
            _lastBytesProceed = 0
            _files = Nothing
            _directories = Nothing
            _currentPath = String.Empty
            _totalBytes = 0
            _transferredBytes = 0
            _uploading = False
            _downloading = False
        End Sub
        ''' <summary>
        ''' Sends a NOOP to confirm that an apparently active session still answers. If the NOOP
        ''' fails, the getter closes the connection, which also swaps in a fresh component, and then
        ''' reports False, so reading this property can change state.
        ''' </summary>
        Public ReadOnly Property Connected As Boolean Implements IFileProviderClient.Connected
            Get
                If _ftp IsNot Nothing AndAlso _ftp.Active Then
                    Try
                        _ftp.Noop()
                    Catch
                        CloseConnection()
                        Return False
                    End Try
                    Return True
                End If
                Return False
            End Get
        End Property
        ''' <summary>
        ''' The getter returns the current ftp Uri. The setter accepts only an Integer server id,
        ''' resolved through the server cache and rejected with an exception when the id is unknown,
        ''' or a Server object. Any other type, including Nothing, throws.
        ''' </summary>
        Public Overridable Property FileSource As Object Implements IFileProviderClient.FileSource
            Get
                Return Me._ftpServerUri
            End Get
            Set(value As Object)
                Dim s As Objects.Server = Nothing

                If TypeOf value Is Integer Then
                    s = Objects.Server.GetServerFromCache(CInt(value))
                    If s Is Nothing Then
                        Throw New Exception(String.Format(Crypto.Decrypt("oEB4z8loAuB21O7pr8xqQYs8IIoFv4dw54w2Gq8K4a8="), value))
                    End If
                ElseIf TypeOf value Is Objects.Server Then
                    s = CType(value, Objects.Server)
                End If

                If s Is Nothing Then
                    Throw New Exception(String.Format(Crypto.Decrypt("P/f7CaTZc4b7dio3zvmx/A8tb8R7lAmAVgQreZDME2JN7H8iS58yTe8Lr01y/IXh66yE"), If(value Is Nothing, "Nothing", value.GetType.ToString)))
                End If

                ' A virtual server has no FTP settings of its own, so they are read from the
                ' module settings of the real server it points to.
                Dim ftpSettings As Database.XmlField
                If s.IsVirtual Then
                    ftpSettings = Objects.Server.GetServerFromCache(s.RealServerId).GetModuleSettings(Crypto.Decrypt("LrPKLB0qavdfDl/VbhQhCdZ/fzHVNjPD"))
                Else
                    ftpSettings = s.GetModuleSettings(Crypto.Decrypt("LrPKLB0qavdfDl/VbhQhCdZ/fzHVNjPD"))
                End If

                ' Starting from the current Uri keeps its path, so a RemoteRoot set before
                ' FileSource survives. Scheme, host, port and credentials are overwritten below.
                Dim ub As New UriBuilder(Me._ftpServerUri)
                ub.Scheme = Uri.UriSchemeFtp

                ' Uses the firewall IP when one is set and the primary IP otherwise. A non-empty
                ' host value in the module settings then takes priority over both.
                ub.Host = CStr(IIf(String.IsNullOrEmpty(s.FirewallIp), s.PrimaryIp, s.FirewallIp))

                If Not String.IsNullOrEmpty(CStr(ftpSettings.GetValue(Crypto.Decrypt("cZEqZ64uUck/jYgDmoiF8g==")))) Then
                    ub.Host = CStr(ftpSettings.GetValue(Crypto.Decrypt("cZEqZ64uUck/jYgDmoiF8g==")))
                End If

                ' Uses port 8821 when the module settings give no port value.
                ub.Port = CInt(ftpSettings.GetValue(Crypto.Decrypt("yEqL92bBKk5vE5Hs585cTUMQhpHu2lt0"), 8821))
                ' The login and password are URL-encoded so characters such as ':' or '@' cannot
                ' break the UserInfo part. OpenConnection decodes them again.
                ub.UserName = HttpUtility.UrlEncode(s.MonitorLogin)
                ub.Password = HttpUtility.UrlEncode(s.MonitorPassword)

                ' If the ftp ip is not set, and we are on a server and the ftp server is in a private network
                ' Set the correct IP addresse to be used to access the server.
                If (MonitorConfiguration.ThisServerId > 0 And s.PrivateNetworkId <> 0) And (String.IsNullOrEmpty(CStr(ftpSettings.GetValue(Crypto.Decrypt("cZEqZ64uUck/jYgDmoiF8g=="))))) Then
                    ' Only reached when this process runs on a known server, the target is in a
                    ' private network and no explicit host is configured. In the same network with
                    ' a private IP, that private IP is used. In a different network, the firewall
                    ' IP or else the primary IP is used. In the same network without a private IP,
                    ' neither branch runs and the earlier host stays.
                    If MonitorConfiguration.ThisServer.PrivateNetworkId = s.PrivateNetworkId And Not String.IsNullOrEmpty(s.PrivateNetworkIp) Then
                        'Server and FTP  are in the same network, use the internal ip
                        'Use the private ip
                        _ftp.ForcePassiveIp = s.PrivateNetworkIp
                        ' The same address also becomes the component's ForcePassiveIp, so passive
                        ' data connections target the host that the control connection uses.
                        ub.Host = _ftp.ForcePassiveIp
                    ElseIf MonitorConfiguration.ThisServer.PrivateNetworkId <> s.PrivateNetworkId Then
                        _ftp.ForcePassiveIp = CStr(IIf(Not String.IsNullOrEmpty(s.FirewallIp), s.FirewallIp, s.PrimaryIp))
                        ub.Host = _ftp.ForcePassiveIp
                    End If
                End If

                ' Uri is immutable, so the rebuilt Uri replaces the field as a whole.
                _ftpServerUri = ub.Uri
                _fileSystemCompare = s.FileSystemComparison
            End Set

        End Property
        Public Property LocalRoot As String Implements IFileProviderClient.LocalRoot
            Get
                Return Me._localRoot
            End Get
            Set(value As String)
                Me._localRoot = value
            End Set
        End Property
        ''' <summary>
        ''' Returns the path part of the ftp Uri. Other methods strip it from remote paths or join
        ''' it to relative ones, and they rely on the setter having put the decrypted separator
        ''' constant at both ends.
        ''' </summary>
        Public Property RemoteRoot() As String Implements IFileProviderClient.RemoteRoot
            Get
                Return Me._ftpServerUri.AbsolutePath
            End Get
            Set(value As String)
                ' An empty value becomes the decrypted constant alone. For "data\logs",
                ' backslashes first become "/", giving "data/logs", and the constant is then added
                ' at the front and at the end if missing.
                If String.IsNullOrEmpty(value) Then
                    value = Crypto.Decrypt("xDa6AUI7wLUtUV2//nahAw==")
                End If

                ' make ftp ok.
                value = value.Replace("\"c, "/"c)
                If Not value.StartsWith(Crypto.Decrypt("xDa6AUI7wLUtUV2//nahAw==")) Then
                    value = Crypto.Decrypt("xDa6AUI7wLUtUV2//nahAw==") + value
                End If
                If Not value.EndsWith(Crypto.Decrypt("xDa6AUI7wLUtUV2//nahAw==")) Then
                    value += Crypto.Decrypt("xDa6AUI7wLUtUV2//nahAw==")
                End If

                ' Only the path changes. Host, port and credentials from FileSource are kept.
                Dim ub As New UriBuilder(Me._ftpServerUri)
                ub.Path = value
                Me._ftpServerUri = ub.Uri
            End Set
        End Property
        ''' <summary>
        ''' Same as the three-argument form with no parent directory, so sourceDirectory is taken
        ''' relative to RemoteRoot.
        ''' </summary>
        Public Sub CopyDirectory(ByVal sourceDirectory As String, ByVal destinationDirectory As String) Implements IFileProviderClient.CopyDirectory
            CopyDirectory(String.Empty, sourceDirectory, destinationDirectory)
        End Sub
        ''' <summary>
        ''' Measures the whole remote tree before downloading anything, so _totalBytes covers every
        ''' file and progress percentages refer to the entire copy. Each tree is listed twice, once
        ''' for sizing and once for downloading. The connection is closed at the end only if this
        ''' call opened it.
        ''' </summary>
        Public Sub CopyDirectory(ByVal parentDirectory As String,
                                 ByVal sourceDirectory As String,
                                 ByVal destinationDirectory As String) Implements IFileProviderClient.CopyDirectory
            'Combine the parentDirectory with the source directory
            sourceDirectory = CombinePath(parentDirectory, sourceDirectory)

            Dim isClosedByUs As Boolean = False
            Try
                isClosedByUs = Me.OpenConnection()
                Me._totalBytes = Me.GetDirectorySize(sourceDirectory)
                Me._transferredBytes = 0
                Me.DownloadDirectory(sourceDirectory, destinationDirectory)
            Finally
                If isClosedByUs Then
                    Me.CloseConnection()
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Adds the lengths of the files listed for the folder, then recurses into subfolders and
        ''' adds their totals. Folders whose names start with the decrypted prefix are skipped here
        ''' and in DownloadDirectory alike, so the total matches the bytes later downloaded.
        ''' Example: 300 bytes of files here plus subfolders totalling 700 returns 1000.
        ''' </summary>
        Private Function GetDirectorySize(ByVal currentFtpPath As String) As Long
            Dim numOfBytes As Long = 0

            ' Load the current files and folders in the directory
            Me.LoadDirectory(currentFtpPath)

            ' Add up the size of all files in the directory
            For Each file As RemoteFileInfo In Me._files

                numOfBytes += file.Length
            Next
            ' The recursive calls reload the shared arrays, so the subfolder list is copied before
            ' the loop uses it.
            Dim currentDirs As RemoteDirectoryInfo() = CType(_directories.Clone(), RemoteDirectoryInfo())
            Array.Resize(_directories, 0)

            ' Recursively call all folders
            For Each dirInfo As RemoteDirectoryInfo In currentDirs
                If Not dirInfo.Name.StartsWith(Crypto.Decrypt("Z/yd8jRxXnrS9L8xQN67Ng=="), StringComparison.InvariantCultureIgnoreCase) Then
                    numOfBytes += GetDirectorySize _
                        (Me.CombinePath _
                         (currentFtpPath, dirInfo.Name))
                End If
            Next

            Return numOfBytes
        End Function
        ''' <summary>
        ''' Mirrors one remote folder into destinationDirectory, files first, then subfolders
        ''' created locally and filled recursively. Any entry whose combined local path resolves
        ''' outside destinationDirectory is skipped.
        ''' </summary>
        Private Sub DownloadDirectory(ByVal currentFtpPath As String, ByVal destinationDirectory As String)
            'Load the current files and folders in the directory
            LoadDirectory(currentFtpPath)

            ' Replace the files in the destination directory
            For Each file As RemoteFileInfo In Me._files
                Dim nPath As String = Path.Combine(destinationDirectory, file.Name)
                If Not IsInsideDirectory(destinationDirectory, nPath) Then
                    Continue For
                End If
                Dim fi As New FileInfo(nPath)

                ' An existing local copy is made writable and deleted first, so a read-only
                ' leftover does not block the new file.
                If fi.Exists Then
                    fi.IsReadOnly = False
                    fi.Delete()
                End If
                ' With calculateSpeed False, DownloadFile neither looks the file up nor copies its
                ' timestamp. _files is not Nothing here, so it also does not reload the listing
                ' this loop is reading.
                DownloadFile(file.FullName, nPath, False)
            Next
            ' The recursive calls overwrite _directories, so the loop runs over a copy.
            Dim currentDirs As RemoteDirectoryInfo() = CType(_directories.Clone(), RemoteDirectoryInfo())
            Array.Resize(_directories, 0)

            ' Recreate all folders in the destination directory
            For Each dirInfo As RemoteDirectoryInfo In currentDirs
                If Not dirInfo.Name.StartsWith(Crypto.Decrypt("Z/yd8jRxXnrS9L8xQN67Ng=="), StringComparison.InvariantCultureIgnoreCase) Then
                    Dim nPath As String = Path.Combine(destinationDirectory, dirInfo.Name)
                    If Not IsInsideDirectory(destinationDirectory, nPath) Then
                        Continue For
                    End If
                    If Not Directory.Exists(nPath) Then
                        Directory.CreateDirectory(nPath)
                    End If

                    DownloadDirectory _
                        (Me.CombinePath _
                         (currentFtpPath, dirInfo.Name), nPath)
                End If
            Next
        End Sub
        ''' <summary>
        ''' Same as the three-argument form with no parent directory.
        ''' </summary>
        Public Sub CopyFile(ByVal sourceFileName As String, ByVal destinationFileName As String) Implements IFileProviderClient.CopyFile
            CopyFile(String.Empty, sourceFileName, destinationFileName)
        End Sub
        ''' <summary>
        ''' Full paths are compared after trimming trailing separators from the base and appending
        ''' exactly one, so "C:\data\x" counts as inside "C:\data" while "C:\database\x" does not.
        ''' An empty base means the current directory. The comparison ignores case on every
        ''' platform.
        ''' </summary>
        Private Function IsInsideDirectory _
            (ByVal baseDirectory As String,
             ByVal candidatePath As String) As Boolean
            If String.IsNullOrEmpty(baseDirectory) Then baseDirectory = "."
            Dim basePath As String = Path.GetFullPath(baseDirectory).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
            Dim fullPath As String = Path.GetFullPath(candidatePath)
            Return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
        End Function
        ''' <summary>
        ''' Path.GetDirectoryName returns backslash-separated paths on Windows, so they are turned
        ''' back into FTP-style forward slashes.
        ''' </summary>
        Private Function GetDirectoryPath _
            (ByVal arg As String) As String
            Return Path.GetDirectoryName(arg).Replace("\"c, "/"c)
        End Function
        ''' <summary>
        ''' Path.Combine joins with the platform separator, so on Windows "logs" and "a.txt" give
        ''' "logs\a.txt", returned here as "logs/a.txt". A rooted second argument makes Path.Combine
        ''' return that argument alone.
        ''' </summary>
        Private Function CombinePath _
            (ByVal arg As String,
             ByVal arg2 As String) As String
            Return Path.Combine(arg, arg2).Replace("\"c, "/"c)
        End Function
        ''' <summary>
        ''' Turns sourceFileName into a path relative to RemoteRoot, then rebuilds the full remote
        ''' path under RemoteRoot and parentDirectory. It fills _totalBytes if it has no positive
        ''' value yet, then downloads the file with lookup and timestamp copy enabled.
        ''' </summary>
        Public Sub CopyFile(ByVal parentDirectory As String,
                            ByVal sourceFileName As String,
                            ByVal destinationFileName As String) Implements IFileProviderClient.CopyFile
            sourceFileName = GetRelativePath(sourceFileName)

            Dim fi As FtpFileInfo
            Dim p As String = CombinePath(CombinePath(Me.RemoteRoot, parentDirectory),
                                          sourceFileName)


            Dim files() As String
            Dim isClosedByUs As Boolean = False

            Try
                isClosedByUs = Me.OpenConnection()
                Me._transferredBytes = 0
                ' A positive _totalBytes left by an earlier call, for example GetFile setting it
                ' to the remote length, is used as is and no listing is fetched. Otherwise the
                ' file's folder is listed directly through the component rather than through
                ' LoadDirectory, so the cached listing is left alone.
                If Me._totalBytes <= 0 Then
                    Me._ftp.ChangeCurrentDir _
                        (Me.GetDirectoryPath _
                         (p))
                    files = Me._ftp.GetList()
                    Me._totalBytes = -1
                    For Each obj As String In files
                        fi = New FtpFileInfo
                        fi.Parse(obj)
                        ' Matches by name only, using the server's comparison, and ignores
                        ' directory entries. The first match gives the size.
                        If Not fi.IsDirectory AndAlso
                           fi.FileName.Equals _
                                   (Path.GetFileName _
                                           (p),
                                    Me._fileSystemCompare) _
                            Then
                            Me._totalBytes = fi.Size
                            Exit For
                        End If
                    Next
                End If

                ' calculateSpeed True makes DownloadFile find the file in the listing, throw if it
                ' is missing, and stamp the local copy with the remote modification time.
                Me.DownloadFile(p, destinationFileName, True)
            Finally
                If isClosedByUs Then
                    Me.CloseConnection()
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Downloads one remote file into localFilePath with up to ten attempts, keeping
        ''' _downloading set so progress is reported. When calculateSpeed is True, it first finds
        ''' the remote entry, which it needs for the completeness check and for copying the
        ''' timestamp.
        ''' </summary>
        Private Sub DownloadFile _
            (ByVal ftpFilePath As String,
             ByVal localFilePath As String,
             ByVal calculateSpeed As Boolean)
            'reset the counter
            Me._lastBytesProceed = 0
            Dim fs As FileStream


            ' Each '/'-separated segment has one decrypted token replaced by another, and the
            ' segments are joined again with the decrypted separator constant.
            Dim parts() As String = ftpFilePath.Split("/"c)


            'parts = list of folders wanted from ftp server.
            For x As Integer = 0 To parts.Length - 1
                parts(x) = parts(x).Replace(Crypto.Decrypt("LslEbuOHH7dVj2lH6raYkA=="),
                                            Crypto.Decrypt("9g9fn5CaR52p1w+SuOl2hQ=="))
            Next

            'ftpFilePath= path + filename
            ftpFilePath = String.Join(Crypto.Decrypt("xDa6AUI7wLUtUV2//nahAw=="), parts)

            'local file operation.
            fs = New FileStream(localFilePath, FileMode.Create)

            ' file info on ftp server
            Dim fif As RemoteFileInfo = Nothing
            Try
                ' For the lookup, or with no cached listing, the file's own folder is loaded first.
                If Me._files Is Nothing OrElse calculateSpeed Then
                    Me.LoadDirectory _
                        (ftpFilePath.Substring _
                                 (0,
                                  ftpFilePath.LastIndexOf _
                                          ("/"c)))
                End If

                If calculateSpeed Then
                    'find the file.
                    For Each fpf As RemoteFileInfo In Me._files
                        ' FullName was built by LoadDirectory through CombinePath, so the same
                        ' forward-slash form is compared here. The comparison is ordinal and
                        ' case-sensitive, and the last matching entry wins.
                        If fpf.FullName.Equals(ftpFilePath) Then
                            fif = fpf
                        End If
                    Next
                    If fif Is Nothing Then
                        Throw New Exception _
                            (String.Format _
                                    (Crypto.Decrypt("uKPVY74UGupHvwCNB2rB/Q=="),
                                     ftpFilePath))
                    End If
                End If
                Me._downloading = True

                ' Each attempt truncates the local stream first, so a retry always starts the file
                ' again from byte zero rather than appending to a partial copy.
                Dim attempt As Integer = 1
                Do
                    Try
                        fs.SetLength(0)
                        Me._ftp.GetFile(ftpFilePath, fs)
                        Exit Do
                    Catch ex As SocketError
                        'connection closed, resume?
                        If fs IsNot Nothing _
                            AndAlso fif IsNot Nothing AndAlso fs.Length >= fif.Length _
                            Then
                            LogManager.WriteDebug _
                                (Crypto.Decrypt("4lBSukHzvTMRQiwP81b44AEIWZmjBz2YkYYgk7QNDX0="),
                                 New Object() {ftpFilePath, ex.ToString, fs.Length, fif.Length})
                            Try
                                Me._ftp.Close()
                            Catch

                            End Try

                            System.Threading.Thread.Sleep(10000)
                            Try
                                Me._ftp.Open()
                            Catch ex2 As Exception
                                Throw New Exception _
                                    (String.Format _
                                            (Crypto.Decrypt("5xXPYsAE47ubmreXa+7txDeo8VCJNBc4hFXMuKNkZ29ejRUt12j68yMm3X/Ek5IyQY7B6oM+m7554DKDy1OnUw=="),
                                             ex2.Message,
                                             Me._ftp.Server,
                                             Me._ftp.Port),
                                     ex2)
                            End Try

                            Exit Do
                        Else
                            ' The tenth failure is logged and rethrown. Earlier failures close the
                            ' session, wait ten seconds, reopen it with the same component
                            ' settings and try again.
                            If attempt = 10 Then
                                ' We could not find the file, or our download did not finish
                                LogManager.WriteDebug _
                                    (Crypto.Decrypt("4lBSukHzvTMRQiwP81b44AEIWZmjBz2YkYYgk7QNDX2XXEe8vEIx4P9SWA4PW2n3"),
                                     New Object() {ftpFilePath, ex.ToString, fs.Length, If(fif IsNot Nothing, CObj(fif.Length), Nothing)})

                                Throw ex
                            Else
                                ' We tried to download the file again
                                LogManager.WriteDebug _
                                    (Crypto.Decrypt("4lBSukHzvTMRQiwP81b44AEIWZmjBz2YkYYgk7QNDX0="),
                                     New Object() {ftpFilePath, ex.ToString, fs.Length, If(fif IsNot Nothing, CObj(fif.Length), Nothing)})
                                Try
                                    Me._ftp.Close()
                                Catch
                                    ' if we cant close it, it is already closed
                                End Try
                                System.Threading.Thread.Sleep(10000)
                                Try
                                    Me._ftp.Open()
                                Catch ex2 As Exception
                                    Throw New Exception _
                                        (String.Format _
                                                (Crypto.Decrypt("5xXPYsAE47ubmreXa+7txDeo8VCJNBc4hFXMuKNkZ29ejRUt12j68yMm3X/Ek5IyQY7B6oM+m7554DKDy1OnUw=="),
                                                 ex2.Message,
                                                 Me._ftp.Server,
                                                 Me._ftp.Port),
                                         ex2)
                                End Try
                            End If
                        End If

                    End Try
                    attempt += 1
                Loop While attempt <= 10
                ' The stream is closed before LastWriteTime is set, because writing to the file
                ' afterwards would change the timestamp again.
                fs.Close()

                If calculateSpeed Then
                    Dim fileInfo1 As New FileInfo(localFilePath)
                    ' The copied timestamp is what GetFile and GetCompressedFile compare, along
                    ' with length, to decide that a local copy is current and can be returned
                    ' without downloading.
                    fileInfo1.LastWriteTime = fif.LastWriteTime
                End If
            Finally
                ' Runs on success and on failure alike, so progress counting stops and the local
                ' stream is released even when an attempt throws.
                Me._downloading = False
                Me._lastBytesProceed = 0
                fs.Dispose()
            End Try
        End Sub
        ''' <summary>
        ''' Same as the two-argument form with no parent directory.
        ''' </summary>
        Public Function GetCompressedFile _
            (ByVal fileName As String) _
            As String Implements IFileProviderClient.GetCompressedFile
            Return GetCompressedFile(String.Empty, fileName)
        End Function
        ''' <summary>
        ''' Lists parentDirectory, then looks for the remote file in three ways. If fileName already
        ''' ends with a supported compression extension, only that exact name is tried. Otherwise,
        ''' for each extension X in order, the name fileName &amp; "." &amp; X is tried, so
        ''' "app.log" with X "gz" looks for "app.log.gz". If neither search returned, the exact name
        ''' is tried again. It returns a local full path, a credential-free ftp Uri string, or
        ''' Nothing when no entry matches.
        ''' </summary>
        Public Function GetCompressedFile _
            (ByVal parentDirectory As String,
             ByVal fileName As String) _
            As String Implements IFileProviderClient.GetCompressedFile
            Me.LoadDirectory(parentDirectory)
            Dim localFilePath As String = Path.Combine(Me._localRoot, parentDirectory)

            Dim currentFileInfo As FileInfo
            Dim afiLocal As FileInfo
            Dim afiLocalSpecificToFtp As FileInfo
            Dim relativePath As String
            Dim relativePathCs As String
            Dim relativePathGz As String
            Dim canBePreZipped As Boolean = False
            For Each compressionExtension As String In _
                Misc.CompressionTools.SupportedDecompression
                ' EndsWith here uses the current culture's case-sensitive comparison, not
                ' _fileSystemCompare.
                If fileName.EndsWith(compressionExtension) Then
                    canBePreZipped = True
                    Exit For
                End If
            Next

            If canBePreZipped Then
                For Each afi As RemoteFileInfo In Me._files
                    If afi.Name.Equals(fileName, Me._fileSystemCompare) Then
                        Dim uri As Uri =
                                Me.GetFileUri(afi.FullName, True)

                        relativePath = uri.AbsolutePath

                        ' Both strings come from Uri.AbsolutePath, so they are escaped the same
                        ' way and the prefix test compares like with like. A path outside
                        ' RemoteRoot is kept whole.
                        If relativePath.StartsWith(Me.RemoteRoot) Then
                            relativePath = relativePath.Remove(0,
                                                               Me.RemoteRoot.Length)
                        End If

                        currentFileInfo =
                                New FileInfo _
                                        (Path.Combine _
                                                (Me.LocalRoot,
                                                 Misc.FileSystem.FixRelativeFilePath _
                                                         (relativePath,
                                                          Misc.Server.GetCurrentOperatingSystem)))
                        ' A local copy counts as current only when it exists and matches the
                        ' remote length and the exact LastWriteTime, which DownloadFile copies
                        ' after a CopyFile.
                        If currentFileInfo.Exists AndAlso
                           currentFileInfo.Length = afi.Length _
                            And DateTime.Compare _
                                    (currentFileInfo.LastWriteTime,
                                     afi.LastWriteTime) = 0 Then
                            Return currentFileInfo.FullName
                        Else
                            ' A stale local copy is removed. _totalBytes is set to the remote
                            ' length, which lets a following CopyFile skip its own size lookup,
                            ' and the Uri is returned for the caller to fetch.
                            If currentFileInfo.Exists Then
                                currentFileInfo.Delete()
                            End If
                            Me._totalBytes = afi.Length
                            Return uri.ToString()
                        End If
                    End If
                Next
            Else
                For Each compressionExtension As String In _
                    Misc.CompressionTools.SupportedDecompression
                    For Each afi As RemoteFileInfo In Me._files
                        If afi.Name.Equals _
                               (String.Format("{0}.{1}",
                                              fileName,
                                              compressionExtension),
                                Me._fileSystemCompare) Then
                            Dim uri As Uri =
                                    Me.GetFileUri(afi.FullName, True)

                            relativePathGz = uri.AbsolutePath

                            If relativePathGz.StartsWith(Me.RemoteRoot) Then
                                relativePathGz = relativePathGz.Remove(0,
                                                                       Me.RemoteRoot.Length)
                            End If

                            afiLocalSpecificToFtp =
                                    New FileInfo _
                                            (Path.Combine _
                                                    (Me.LocalRoot,
                                                     Misc.FileSystem.FixRelativeFilePath _
                                                             (relativePathGz,
                                                              Misc.Server.GetCurrentOperatingSystem)))

                            If afiLocalSpecificToFtp.Exists AndAlso
                               afiLocalSpecificToFtp.Length = afi.Length _
                                And DateTime.Compare _
                                        (afiLocalSpecificToFtp.LastWriteTime,
                                         afi.LastWriteTime) = 0 Then
                                Return afiLocalSpecificToFtp.FullName
                            Else
                                If afiLocalSpecificToFtp.Exists Then
                                    afiLocalSpecificToFtp.Delete()
                                End If
                                Me._totalBytes = afi.Length
                                Return uri.ToString()
                            End If
                        End If
                    Next
                Next
            End If


            For Each afi As RemoteFileInfo In Me._files
                If afi.Name.Equals(fileName, Me._fileSystemCompare) Then
                    Dim uri As Uri =
                            Me.GetFileUri(afi.FullName, True)
                    relativePathCs = uri.AbsolutePath

                    If relativePathCs.StartsWith(Me.RemoteRoot) Then
                        relativePathCs = relativePathCs.Remove(0,
                                                               Me.RemoteRoot.Length)
                    End If

                    afiLocal =
                            New FileInfo _
                                    (Path.Combine _
                                            (Me.LocalRoot,
                                             Misc.FileSystem.FixRelativeFilePath _
                                                     (relativePathCs,
                                                      Misc.Server.GetCurrentOperatingSystem)))
                    If afiLocal.Exists AndAlso
                       afiLocal.Length = afi.Length _
                        And DateTime.Compare _
                                (afiLocal.LastWriteTime,
                                 afi.LastWriteTime) = 0 Then
                        Return afiLocal.FullName
                    Else
                        If afiLocal.Exists Then
                            afiLocal.Delete()
                        End If

                        Me._totalBytes = afi.Length
                        Return uri.ToString()
                    End If
                End If
            Next
            Return Nothing ' couldnt find file.
        End Function
        ''' <summary>
        ''' Same as the two-argument form with no parent directory.
        ''' </summary>
        Public Function GetFile _
            (ByVal fileName As String) _
            As String Implements IFileProviderClient.GetFile
            Return GetFile(String.Empty, fileName)
        End Function
        ''' <summary>
        ''' Finds fileName in the listing of parentDirectory using the server's comparison. If a
        ''' local copy under LocalRoot at the same relative path has the same length and timestamp,
        ''' its full path is returned. Otherwise any stale copy is deleted, _totalBytes is set to
        ''' the remote length and the credential-free ftp Uri is returned. Nothing means no entry
        ''' matched.
        ''' </summary>
        Public Function GetFile _
            (ByVal parentDirectory As String,
             ByVal fileName As String) _
            As String Implements IFileProviderClient.GetFile

            Me.LoadDirectory(parentDirectory)

            Dim currentFileInfo As FileInfo
            Dim afi As RemoteFileInfo
            Dim relativePath As String

            For Each afi In Me._files

                If afi.Name.Equals(fileName, Me._fileSystemCompare) Then
                    Dim uri As Uri =
                            Me.GetFileUri(afi.FullName, True)
                    relativePath = uri.AbsolutePath

                    If relativePath.StartsWith(Me.RemoteRoot) Then
                        relativePath = relativePath.Remove(0,
                                                           Me.RemoteRoot.Length)
                    End If

                    currentFileInfo =
                            New FileInfo _
                                    (Path.Combine _
                                            (Me.LocalRoot,
                                             Misc.FileSystem.FixRelativeFilePath _
                                                     (relativePath,
                                                      Misc.Server.GetCurrentOperatingSystem)))
                    If currentFileInfo.Exists AndAlso
                       currentFileInfo.Length = afi.Length _
                        And DateTime.Compare _
                                (currentFileInfo.LastWriteTime,
                                 afi.LastWriteTime) = 0 Then
                        Return currentFileInfo.FullName
                    Else
                        If currentFileInfo.Exists Then
                            currentFileInfo.Delete()
                        End If

                        Me._totalBytes = afi.Length
                        Return uri.ToString()
                    End If
                End If
            Next
            Return Nothing
        End Function
        ''' <summary>
        ''' Same as the one-argument form with no parent directory.
        ''' </summary>
        Public Function GetDirectories() As RemoteDirectoryInfo() Implements IFileProviderClient.GetDirectories
            Return GetDirectories(String.Empty)
        End Function
        ''' <summary>
        ''' Returns the cached array itself rather than a copy, so a caller changing its elements
        ''' changes the cache until the next reload.
        ''' </summary>
        Public Function GetDirectories _
            (ByVal parentDirectory As String) _
            As RemoteDirectoryInfo() Implements IFileProviderClient.GetDirectories
            Me.LoadDirectory(parentDirectory)
            Return Me._directories
        End Function
        ''' <summary>
        ''' Same as the one-argument form with no parent directory.
        ''' </summary>
        Public Function GetFiles() As RemoteFileInfo() Implements IFileProviderClient.GetFiles
            Return GetFiles(String.Empty)
        End Function
        ''' <summary>
        ''' Returns the cached file array itself. A later reload of a different path assigns a new
        ''' array and leaves this one unchanged.
        ''' </summary>
        Public Function GetFiles _
            (ByVal parentDirectory As String) _
            As RemoteFileInfo() Implements IFileProviderClient.GetFiles
            Me.LoadDirectory(parentDirectory)
            Return Me._files
        End Function
        ''' <summary>
        ''' Lists one remote folder and splits the entries into file and directory descriptors
        ''' stored in the shared fields. A rooted parentDirectory replaces RemoteRoot instead of
        ''' being appended to it, because of how Path.Combine treats rooted paths.
        ''' </summary>
        Private Sub LoadDirectory _
            (ByVal parentDirectory As String)
            parentDirectory = CombinePath _
                (Me.RemoteRoot,
                 parentDirectory)

            ' The cache key is the combined path, compared case-sensitively. Asking again for the
            ' same directory returns the cached arrays without contacting the server, so remote
            ' changes show only after another directory is loaded, after DeleteFile or after Disconnect.
            If Not Me._currentPath.Equals(parentDirectory) Then
                Dim isClosedByUs As Boolean = False

                ' Leaves the server's current directory at parentDirectory, which
                ' CreateDirectoryPath later records and returns to.
                Try
                    isClosedByUs = Me.OpenConnection()
                    Me._ftp.ChangeCurrentDir(parentDirectory)
                    Dim Files() As String = Me._ftp.GetList()

                    Dim DirectoryList() As RemoteDirectoryInfo = Nothing
                    Dim fileList() As RemoteFileInfo = Nothing

                    ' Each LIST line is parsed by FtpFileInfo. Both arrays grow by one slot per
                    ' entry through ReDim Preserve, so a folder of n entries copies the arrays
                    ' about n times.
                    For Each s As String In Files
                        Dim fi As New FtpFileInfo
                        fi.Parse(s)

                        If fi.IsDirectory Then
                            If DirectoryList Is Nothing Then
                                ReDim DirectoryList(0)
                            Else
                                ReDim Preserve DirectoryList(DirectoryList.Length)
                            End If

                            ' Directory entries get name, full path, time, extension and the
                            ' read-only flag, but no length.
                            DirectoryList(DirectoryList.Length - 1) = New RemoteDirectoryInfo
                            DirectoryList(DirectoryList.Length - 1).Name = fi.FileName
                            DirectoryList(DirectoryList.Length -
                                          1).FullName =
                                    Me.CombinePath _
                                    (parentDirectory,
                                     fi.FileName)
                            DirectoryList(DirectoryList.Length - 1).LastWriteTime = fi.ModifiedDate
                            DirectoryList(DirectoryList.Length -
                                          1).Extension = Path.GetExtension _
                                    (fi.FileName)
                            If fi.IsReadOnly Then
                                DirectoryList(DirectoryList.Length -
                                              1).Attributes = Web.References.FileSystem.FileAttributes.ReadOnly
                            End If

                            LogManager.WriteDebug _
                                (Crypto.Decrypt("1iLHppDknyzSqF1QFFzdPdFX968Lno4llS8CxRBnqGw="),
                                 New Object() {fi.FileName, fi.ModifiedDate})
                        Else
                            If fileList Is Nothing Then
                                ReDim fileList(0)
                            Else
                                ReDim Preserve fileList(fileList.Length)
                            End If

                            fileList(fileList.Length - 1) = New RemoteFileInfo
                            fileList(fileList.Length - 1).Name = fi.FileName
                            fileList(fileList.Length -
                                     1).FullName =
                                    Me.CombinePath _
                                    (parentDirectory,
                                     fi.FileName)
                            fileList(fileList.Length - 1).LastWriteTime = fi.ModifiedDate
                            fileList(fileList.Length -
                                     1).Extension = Path.GetExtension _
                                    (fi.FileName)
                            fileList(fileList.Length - 1).Length = fi.Size
                            If fi.IsReadOnly Then
                                fileList(fileList.Length -
                                         1).Attributes = Web.References.FileSystem.FileAttributes.ReadOnly
                            End If

                            LogManager.WriteDebug _
                                (Crypto.Decrypt("1iLHppDknyzSqF1QFFzdPVg+kS4zlVN5+ao0UWrYE1w="),
                                 New Object() {fi.FileName, fi.ModifiedDate, fi.Size})
                        End If
                    Next

                    ' Empty arrays stand in for "none", so callers can loop or test Length without
                    ' checking for Nothing.
                    If DirectoryList Is Nothing Then
                        Array.Resize(DirectoryList, 0)
                    End If

                    If fileList Is Nothing Then
                        Array.Resize(fileList, 0)
                    End If

                    ' The cache fields change only after every line has been parsed, so if the
                    ' listing throws, the previous arrays and their path stay consistent with each
                    ' other.
                    Me._directories = DirectoryList
                    Me._files = fileList
                    Me._currentPath = parentDirectory

                Finally
                    If isClosedByUs Then
                        Me.CloseConnection()
                    End If
                End Try
            End If
        End Sub
        ''' <summary>
        ''' The forced passive IP is set only by FileSource, so it is saved before teardown and
        ''' applied again to the replacement. Close errors are ignored, and a new Ftp instance is
        ''' always created, so the next OpenConnection starts from a clean component.
        ''' </summary>
        Private Sub CloseConnection()
            Dim forcedPassiveIp As String = Nothing
            If _ftp IsNot Nothing Then forcedPassiveIp = _ftp.ForcePassiveIp
            Try
                If _ftp IsNot Nothing AndAlso _ftp.Active Then
                    _ftp.Close()
                    _ftp.Dispose()
                End If
            Catch
            Finally
                Me._ftp = New Ftp()
                If forcedPassiveIp IsNot Nothing Then Me._ftp.ForcePassiveIp = forcedPassiveIp
            End Try
        End Sub
        ''' <summary>
        ''' Returns False when a session is already active, telling the caller not to close it, and
        ''' True after opening one that the caller must close. Every open reloads server, port and
        ''' decoded credentials from the Uri, sets the batch size from this server's module settings
        ''' and chooses passive or active mode from the settings file.
        ''' </summary>
        Private Function OpenConnection() As Boolean
            If Me._ftp.Active Then
                Return False
            Else
                Me._ftp.TimeOut = 300000
                Me._ftp.Port = Me._ftpServerUri.Port
                Me._ftp.Server = Me._ftpServerUri.Host
                Me._ftp.UserName = HttpUtility.UrlDecode(Me._ftpServerUri.UserInfo.Split(":"c)(0))
                Me._ftp.Password = HttpUtility.UrlDecode(Me._ftpServerUri.UserInfo.Split(":"c)(1))

                If (Not MonitorConfiguration.ThisServer Is Nothing) Then
                    ' The batch size defaults to 196608 bytes and is raised to at least 65536, so
                    ' a configured 32768 becomes 65536 while 262144 stays as it is.
                    Dim FileBuffer As Integer = CInt(MonitorConfiguration.ThisServer.GetModuleSettings(Crypto.Decrypt("LrPKLB0qavdfDl/VbhQhCdZ/fzHVNjPD")).GetValue(Crypto.Decrypt("wmoCqeSTj9iqL52ylB4OvA=="), 196608))
                    If FileBuffer < 65536 Then FileBuffer = 65536
                    Me._ftp.BatchSize = FileBuffer
                End If
                Try
                    ' An open failure is rethrown with a message built from the server and port
                    ' and with the original exception as inner exception.
                    Me._ftp.Open()
                Catch ex As Exception
                    Throw New Exception _
                        (String.Format _
                                (Crypto.Decrypt("5xXPYsAE47ubmreXa+7txDeo8VCJNBc4hFXMuKNkZ29ejRUt12j68yMm3X/Ek5IyQY7B6oM+m7554DKDy1OnUw=="),
                                 ex.Message,
                                 Me._ftp.Server,
                                 Me._ftp.Port),
                         ex)
                End Try


                Dim filePath As String = Crypto.Decrypt("ItUQSxUY3il4LeCmqW6rrUnNjF+mnExbMrO1/BqEvEo9tho9wHjCulFloUocqCoV")
                ' When the file at the decrypted path is missing and the code runs inside a web
                ' request, the path is mapped from the web application instead.
                If Not System.IO.File.Exists(filePath) AndAlso System.Web.HttpContext.Current IsNot Nothing Then
                    filePath = HttpContext.Current.Server.MapPath(Crypto.Decrypt("1h1m1dEAC8bZbh18F9qqTgroBLgLakL8"))
                End If

                If System.IO.File.Exists(filePath) Then
                    Dim monitor As New Database.XmlField

                    monitor.LoadFromFile(filePath)
                    If monitor.HasValue(Crypto.Decrypt("bigM5UdsbEc7U/OHwxYpkR077Jqnwmzv")) Then Me._uriPrefix = CStr(monitor(Crypto.Decrypt("bigM5UdsbEc7U/OHwxYpkR077Jqnwmzv")))

                    If monitor.HasValue(Crypto.Decrypt("zaJiwdJTKCBvlOeuCcCl7hXO8gs6PA+l")) Then
                        LogManager.WriteDebug _
                            (Crypto.Decrypt("mWTgZqiKGLFDvtEnC06vDVoHN9TgF7q8ey27Ff0m9K5wzRxUTNo7rYSUb/obLC9sFkYmDafCkt9PPz+e"),
                             New Object() {filePath})

                        ' Mode is chosen from the lowercased setting. A value matching neither
                        ' case leaves PassiveMode as the component had it. The mode is set after
                        ' Open, so it applies to the data transfers that follow.
                        Select Case CStr _
                                            (monitor _
                                             (Crypto.Decrypt("zaJiwdJTKCBvlOeuCcCl7hXO8gs6PA+l"))).ToLower
                            Case Crypto.Decrypt("pmrCSIr6W6ww+570VDD2+A==")
                                Me._ftp.PassiveMode = True
                            Case Crypto.Decrypt("LY+Ac8ho7bY="), Crypto.Decrypt("WD+IJCdNEvNdFfxLn0IoRw==")
                                Me._ftp.PassiveMode = False
                        End Select
                    Else
                        'Passive is the default
                        Me._ftp.PassiveMode = True
                    End If
                Else
                    'Passive is the default
                    Me._ftp.PassiveMode = True
                End If
                Return True
            End If
        End Function
        ''' <summary>
        ''' Builds a Uri for a remote path on the same server. With removeCreds True, login and
        ''' password are cleared, so the Uri strings returned by GetFile and GetCompressedFile carry
        ''' no password. Every call in this class passes True.
        ''' </summary>
        Private Function GetFileUri _
            (ByVal arg As String,
             ByVal removeCreds As Boolean) _
            As Uri
            Dim ub As New UriBuilder(Me._ftpServerUri)
            If removeCreds Then
                ub.UserName = String.Empty
                ub.Password = String.Empty
            End If
            ub.Path = arg

            Return ub.Uri
        End Function

        ''' <summary>
        ''' Turns arg into a path relative to RemoteRoot. Input starting with the decrypted prefix,
        ''' compared without regard to case, is parsed as a URI and its path is used. Other input is
        ''' taken as a path. In both cases a leading RemoteRoot is removed once.
        ''' </summary>
        Private Function GetRelativePath _
            (ByVal arg As String) _
            As String
            If arg.StartsWith _
                       (Crypto.Decrypt("atpLbILhdcc+KEKd0BW/2g=="),
                        StringComparison.InvariantCultureIgnoreCase) Then
                Dim ub As New UriBuilder(arg)
                If ub.Path.StartsWith(Me.RemoteRoot) Then ub.Path = ub.Path.Remove(0, Me.RemoteRoot.Length)
                Return ub.Path
            Else
                If arg.StartsWith(Me.RemoteRoot) Then
                    arg = arg.Remove(0,
                                     Me.RemoteRoot.Length)
                End If
                Return arg
            End If
        End Function
        ''' <summary>
        ''' Makes repeated Dispose calls do nothing after the first.
        ''' </summary>
        Private disposedValue As Boolean = False ' To detect redundant calls

        ''' <summary>
        ''' Closes and disposes the component only when its session is active, then sets the flag,
        ''' so a second call does nothing.
        ''' </summary>
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)

            If Not Me.disposedValue Then
                If _ftp IsNot Nothing AndAlso
                   _ftp.Active Then
                    _ftp.Close()
                    _ftp.Dispose()
                    _ftp =
                            Nothing
                End If
            End If
            Me.disposedValue = True
        End Sub

        ''' <summary>
        ''' Raised from Ftp_Progress with a whole-number percentage and the running byte count.
        ''' </summary>
        Public Event Progress As IFileProviderClient.ProgressEventHandler Implements IFileProviderClient.Progress

        ''' <summary>
        ''' Uploads a local file to a remote path. A relative destination is appended to RemoteRoot,
        ''' and missing parent folders are created first. A source that exists as given, or any
        ''' source when LocalRoot is empty, is used unchanged. Otherwise the source is taken
        ''' relative to LocalRoot.
        ''' </summary>
        Public Sub WriteFile _
            (ByVal sourceFileName As String,
             ByVal destinationFileName As String) _
            Implements IFileProviderClientWriteExtension.WriteFile
            Dim ftpForLinux As FtpWebRequest
            Dim isCloseByUs As Boolean = False
            Try
                Dim destinationFullPath As String = destinationFileName.Replace _
                    ("\"c,
                     "/"c)
                If Not destinationFullPath.StartsWith _
                           (Crypto.Decrypt(
                                   "xDa6AUI7wLUtUV2//nahAw==")) _
                    Then
                    ' RemoteRoot as kept by its setter ends with the separator constant, so plain
                    ' concatenation joins the two parts.
                    destinationFullPath =
                            (Me.RemoteRoot & destinationFullPath)
                End If
                isCloseByUs = Me.OpenConnection()

                ' When the last '/' is at index 0, the file goes straight into that top folder and
                ' no folders are created.
                If destinationFullPath.LastIndexOf("/"c) > 0 Then
                    Me.CreateDirectoryPath _
                        (destinationFullPath.Substring _
                                 (0,
                                  destinationFullPath.LastIndexOf _
                                          ("/"c)))
                End If

                Dim fiLocal As FileInfo
                If File.Exists(sourceFileName) _
                    Or String.IsNullOrEmpty(Me.LocalRoot) _
                    Then

                    fiLocal = New FileInfo(sourceFileName)
                Else
                    fiLocal =
                            New FileInfo _
                                    (Path.Combine _
                                            (Me.LocalRoot,
                                             sourceFileName))
                End If

                ' Setting the total and clearing the transferred count before the stream opens
                ' lets Ftp_Progress report a percentage of this one file.
                Me._totalBytes = fiLocal.Length
                Me._transferredBytes = 0
                Using fs As FileStream = fiLocal.OpenRead

                    Me._uploading = True
                    ' 09/05/2014: found by the way that Linux transfers are about 200x times faster.
                    ' That is because they are using active mode vs passive, while Windows dont show less than 3Mb/s transfer.
                    If 0 And Misc.Server.GetCurrentOperatingSystem =
                       Objects.OperatingSystem.Linux AndAlso
                       Utility.GetMonoVersion >= New Version("2.8") Then
                        ' ftp a file under windows to a linux server.

                        Dim uriString As String = String.Format _
                            (Crypto.Decrypt(
                                    "4feuAdnhTQR2ubWESpsOQ+8PQNWckZinEoInIniwPjvYPDutGmDoEd0kT7gdWBJKEiPm2X5E7jMMdTsq8qT/kw=="),
                             Me._ftp.Server,
                             Me._ftp.Port,
                             destinationFullPath)
                        If Not String.IsNullOrEmpty _
                                   (Me._uriPrefix) _
                            Then uriString = uriString.
                                Replace _
                                (Me._uriPrefix,
                                 String.Empty)
                        LogManager.Write _
                            (uriString,
                             LogType.Debug)
                        ftpForLinux = DirectCast(WebRequest.Create(uriString), FtpWebRequest)
                        ftpForLinux.Method = Crypto.Decrypt("ES0jHKKlj/a/IixRSiOtig==")

                        ftpForLinux.UsePassive = Me._ftp.PassiveMode
                        ftpForLinux.Credentials = New NetworkCredential _
                            (Me._ftp.UserName,
                             Me._ftp.Password)


                        Dim buff(Me._ftp.BatchSize - 1) As Byte
                        Dim bytesSent As Integer = 0
                        Using ftpstreamLinux As IO.Stream = ftpForLinux.GetRequestStream
                            Do
                                bytesSent = fs.Read _
                                    (buff,
                                     0,
                                     Me._ftp.BatchSize)
                                ftpstreamLinux.Write _
                                    (buff,
                                     0,
                                     bytesSent)
                            Loop While bytesSent <> 0
                            ftpstreamLinux.Close()
                        End Using
                    Else
                        ' PutFile reads the upload from the open stream. Its Progress events are
                        ' counted because _uploading is set.
                        Me._ftp.PutFile _
                            (fs,
                             destinationFullPath)
                    End If
                End Using

            Finally
                ' The flags are reset and the session closed even when the upload fails. Errors
                ' while closing are ignored, so the original exception is the one that propagates.
                Me._uploading = False
                Me._lastBytesProceed = 0
                Try
                    If isCloseByUs Then Me.CloseConnection()
                Catch

                End Try
            End Try
        End Sub
        ''' <summary>
        ''' Makes sure a remote folder path exists. Changing into it and back proves it exists.
        ''' Otherwise each cumulative prefix is tried in turn and created when changing into it
        ''' fails, and the server is returned to the starting folder. For "a/b" the prefixes are
        ''' "a", then "a" followed by the separator constant and "b".
        ''' </summary>
        Private Sub CreateDirectoryPath(ByVal path As String)
            Dim currentDirectory As String = Me._ftp.CurrentDir
            Try
                Me._ftp.ChangeCurrentDir(path)
                Me._ftp.ChangeCurrentDir(currentDirectory)
            Catch
                GoTo createpath
            End Try
            Exit Sub
createpath:
            If Not String.IsNullOrEmpty _
                       (path) AndAlso
               path <> Crypto.Decrypt(
                       "xDa6AUI7wLUtUV2//nahAw==") Then
                ' Leading and trailing '/' are trimmed before splitting, so no empty segments are
                ' produced. The separator constant is then put back on the first segment when the
                ' path started with it, so every prefix keeps the original rooted form.
                Dim temppaths() As String = path.TrimStart("/"c).TrimEnd("/"c).Split("/"c)

                If path.StartsWith _
                           (Crypto.Decrypt(
                                   "xDa6AUI7wLUtUV2//nahAw==")) _
                    Then
                    temppaths(0) = Crypto.Decrypt(
                            "xDa6AUI7wLUtUV2//nahAw==") & temppaths(0)
                End If
                Dim rpath As String = Nothing
                For Each dir As String In temppaths
                    If rpath Is Nothing Then
                        rpath = dir
                    Else
                        rpath =
                            (rpath & (Crypto.Decrypt(
                                    "xDa6AUI7wLUtUV2//nahAw==") & dir))
                    End If
                    Try
                        Me._ftp.ChangeCurrentDir(rpath)
                    Catch
                        Me._ftp.MakeDir(rpath)
                    End Try
                Next

                Me._ftp.ChangeCurrentDir(currentDirectory)
            End If
        End Sub
        ''' <summary>
        ''' Deletes one remote file, given relative to RemoteRoot or as a path starting with the
        ''' separator constant. Clearing _currentPath afterwards makes the next LoadDirectory fetch
        ''' again even for the same folder. This matters to DeleteDirectory, which deletes files and
        ''' then lists again.
        ''' </summary>
        Public Sub DeleteFile(ByVal destinationFileName As String) Implements IFileProviderClientWriteExtension.DeleteFile
            Dim isCloseByUs As Boolean = Nothing
            Try
                Dim destinationFullPath As String = destinationFileName.Replace _
                    ("\"c,
                     "/"c)
                If Not destinationFullPath.StartsWith _
                           (Crypto.Decrypt(
                                   "xDa6AUI7wLUtUV2//nahAw==")) _
                    Then
                    destinationFullPath =
                            (Me.RemoteRoot &
                             destinationFullPath)
                End If
                isCloseByUs =
                        Me.OpenConnection()
                ' The cached listing is marked stale by this delete.
                Me._ftp.Delete(destinationFullPath)
                Me._currentPath = String.Empty

            Finally
                If (isCloseByUs) Then
                    Me.CloseConnection()

                End If
            End Try

        End Sub
        ''' <summary>
        ''' Moves a remote file. Both names are normalized the same way as in DeleteFile, and the
        ''' target's parent folders are created first. _currentPath is not cleared here, so a cached
        ''' listing of either folder still shows the old name until a different folder is loaded.
        ''' </summary>
        Public Sub RenameFile _
            (ByVal destinationFileName As String,
             ByVal newDestinationFileName As String) _
            Implements IFileProviderClientWriteExtension.RenameFile
            Dim isCloseByUs As Boolean = Nothing
            Try
                Dim destinationFullPath As String = destinationFileName.Replace _
                    ("\"c,
                     "/"c)
                If Not destinationFullPath.StartsWith _
                           (Crypto.Decrypt(
                                   "xDa6AUI7wLUtUV2//nahAw==")) _
                    Then
                    destinationFullPath =
                            (Me.RemoteRoot &
                             destinationFullPath)
                End If

                Dim newdestinationFullPath As String = newDestinationFileName.Replace _
                    ("\"c,
                     "/"c)
                If Not newdestinationFullPath.StartsWith _
                           (Crypto.Decrypt(
                                   "xDa6AUI7wLUtUV2//nahAw==")) _
                    Then
                    newdestinationFullPath =
                            (Me.RemoteRoot &
                             newdestinationFullPath)
                End If


                isCloseByUs =
                        Me.OpenConnection()

                If newdestinationFullPath.LastIndexOf("/"c) > 0 Then
                    Me.CreateDirectoryPath _
                        (newdestinationFullPath.Substring _
                                 (0,
                                  newdestinationFullPath.LastIndexOf _
                                          ("/"c)))
                End If
                Me._ftp.Rename _
                    (destinationFullPath,
                     newdestinationFullPath)

            Finally
                If (isCloseByUs) Then
                    Me.CloseConnection()

                End If
            End Try
        End Sub
        ''' <summary>
        ''' Walks upward from startDirectory and removes each folder whose listing has no files and
        ''' no subfolders, stopping at the first non-empty one. Nothing is removed when
        ''' startDirectory is not under parentDirectory. With parentDirectory ".../data/" and
        ''' startDirectory ".../data/a/b", empty b and then empty a are removed. ".../data" no
        ''' longer starts with ".../data/", so the parent itself survives.
        ''' </summary>
        Public Sub DeleteEmptyDirectories _
            (ByVal parentDirectory As String,
             ByVal startDirectory As String) _
            Implements IFileProviderClientWriteExtension.DeleteEmptyDirectories
            Dim isCloseByUS As Boolean = Nothing
            Try
                parentDirectory = parentDirectory.Replace _
                    ("\"c,
                     "/"c)
                If Not parentDirectory.StartsWith _
                           (Crypto.Decrypt(
                                   "xDa6AUI7wLUtUV2//nahAw==")) _
                    Then
                    parentDirectory =
                            (Me.RemoteRoot &
                             parentDirectory)
                End If
                ' The trailing separator is trimmed so that cutting at the last '/' gives the
                ' parent folder in each step.
                startDirectory = startDirectory.Replace _
                    ("\"c,
                     "/"c).TrimEnd("/"c)
                If (Not startDirectory.StartsWith _
                            (Crypto.Decrypt("xDa6AUI7wLUtUV2//nahAw=="))) Then
                    startDirectory = (Me.RemoteRoot & startDirectory)
                End If
                isCloseByUS =
                        Me.OpenConnection()

                If Not startDirectory.StartsWith _
                           (parentDirectory,
                            Me.FileSystemStringComparison) _
                    Then
                    Exit Sub
                End If

                Dim currentDir As String = startDirectory
                Do
                    ' The first pass loads startDirectory, and each later pass loads a different
                    ' parent, so a cached listing is never reused here.
                    Me.LoadDirectory(currentDir)

                    If Me._directories.Length = 0 And Me._files.Length = 0 Then
                        _ftp.RemoveDir(currentDir)
                    Else
                        Exit Do
                    End If

                    currentDir =
                            currentDir.Substring _
                                    (0,
                                     currentDir.LastIndexOf _
                                             ("/"c))


                    ' The walk also ends when the path has been cut down to nothing or ends with
                    ' the decrypted suffix.
                    If String.IsNullOrEmpty(currentDir) Then Exit Sub

                    If currentDir.EndsWith(Crypto.Decrypt("zOV27hdZIGwIiqYmBZW4zg==")) Then
                        Exit Sub
                    End If

                    Me._ftp.ChangeCurrentDir _
                        (currentDir)
                Loop While currentDir.StartsWith _
                    (parentDirectory)
            Finally
                If (isCloseByUS) Then
                    Me.CloseConnection()

                End If
            End Try
        End Sub
        ''' <summary>
        ''' Removes a remote folder. The path is normalized to start and end with the separator
        ''' constant. With recursive True, the folder's files are deleted, its subfolders other than
        ''' the two decrypted names are removed depth-first, and then the folder itself is removed.
        ''' </summary>
        Public Sub DeleteDirectory _
            (ByVal directory As String,
             ByVal recursive As Boolean) _
            Implements _
                IFileProviderClientWriteExtension _
                .DeleteDirectory
            directory =
                    directory.Replace _
                        ("\"c,
                         "/"c)


            If Not directory.StartsWith _
                       (Crypto.Decrypt(
                               "xDa6AUI7wLUtUV2//nahAw==")) _
                Then directory =
                    (Me.RemoteRoot &
                     directory)

            If Not directory.EndsWith _
                       (Crypto.Decrypt(
                               "xDa6AUI7wLUtUV2//nahAw==")) _
                Then directory +=
                     Crypto.Decrypt(
                             "xDa6AUI7wLUtUV2//nahAw==")

            Dim isClosedByUs As Boolean = Nothing
            Try
                isClosedByUs =
                        Me.OpenConnection()

                If recursive Then
                    Me.LoadDirectory(directory)

                    ' Each DeleteFile clears _currentPath, so the recursive call's LoadDirectory
                    ' fetches a fresh listing for the subfolder.
                    If Me._files IsNot Nothing Then
                        For Each fi As RemoteFileInfo In Me._files
                            Me.DeleteFile _
                                (directory &
                                 fi.Name)
                        Next
                    End If

                    ' For Each keeps the array it started with, so the recursive calls replacing
                    ' _directories do not change the folders this loop visits.
                    If Me._directories IsNot Nothing Then
                        For Each dir As RemoteDirectoryInfo In _
                            Me._directories
                            If dir.Name <> Crypto.Decrypt("zOV27hdZIGwIiqYmBZW4zg==") And dir.Name <> Crypto.Decrypt(
                                       "uQhIv4rhaOxZ6Pv/9Z5dZg==") _
                                Then
                                Me.DeleteDirectory _
                                    (directory & dir.Name,
                                     recursive)
                            End If
                        Next
                    End If

                    Me._ftp.RemoveDir(directory)
                    ' Moves the server to the parent folder. For "R/a/b/", trimming gives "R/a/b",
                    ' and cutting at its last '/' gives "R/a".
                    Me._ftp.ChangeCurrentDir _
                        (directory.Substring _
                                 (0,
                                  directory.TrimEnd("/"c).LastIndexOf("/"c)))
                Else
                    Me._ftp.RemoveDir(directory)
                End If

            Finally
                If (isClosedByUs) Then
                    Me.CloseConnection()

                End If
            End Try
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            ' The class declares no finalizer, so this call only follows the standard dispose
            ' pattern.
            GC.SuppressFinalize(Me)
        End Sub

#Region "Events"

        ''' <summary>
        ''' Logs every command sent to the server. When the text starts with the decrypted prefix
        ''' and debug is off, a fixed message is logged in place of the command text.
        ''' </summary>
        Private Sub Ftp_CommandSent _
            (
            ByVal sender As Object,
            ByVal e As TcpTextEventArgs) Handles _ftp.CommandSent

            If e.Text.StartsWith(Crypto.Decrypt("x1aC3wT8SHa8yVGCisS5qw==")) And Not Utility.IsDebugEnabled Then
                LogManager.WriteDebug _
                    (Crypto.Decrypt("pnNTirpYrV6X8GvBjqfaHgBX5itUw8Wni+aRuRifBms="))
            Else
                LogManager.WriteDebug _
                    (Crypto.Decrypt("blfU0aplJj8Ww3O8Ee0DIeasdj7YSn8xiE80Nywt7Fo="),
                     New Object() {e.Text.TrimEnd})
            End If
        End Sub

        ''' <summary>
        ''' BytesProceed counts bytes for the current file only, so only its growth since the last
        ''' event is added. Events of 100, 250 and 400 after a reset add 100, 150 and 150. With 400
        ''' bytes moved of 1600 in total, the event reports 25.
        ''' </summary>
        Private Sub Ftp_Progress _
            (
            ByVal sender As Object,
            ByVal e As ProgressEventArgs) Handles _ftp.Progress
            If Me._downloading Or Me._uploading Then
                Me._transferredBytes = Me._transferredBytes + e.BytesProceed - Me._lastBytesProceed
                Me._lastBytesProceed = e.BytesProceed
                If Me._totalBytes > 0 Then
                    Dim percentage As Double = Math.
                            Round(((CDbl(Me._transferredBytes) / CDbl(Me._totalBytes)) * 100),
                                  0)
                    If Not Double.IsInfinity(percentage) Then _
                        RaiseEvent _
                            Progress _
                            (Me,
                             New Misc.ProgressArgs(percentage, True, Me._transferredBytes))
                End If
            End If
        End Sub

        ''' <summary>
        ''' Logs every server reply, with trailing whitespace trimmed.
        ''' </summary>
        Private Sub Ftp_ResponseReceived _
            (
            ByVal sender As Object,
            ByVal e As TcpListEventArgs) Handles _ftp.ResponseReceived
            LogManager.WriteDebug _
                (Crypto.Decrypt("4A5g/yn4Xnyy4zsdvfNluu70b75PrLZd7hur081ogoY="),
                 New Object() {e.List.ToString.TrimEnd})
        End Sub

#End Region

    End Class
End Namespace
