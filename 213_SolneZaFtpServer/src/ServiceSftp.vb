Imports SolneZa.SDK.Security
Imports SolneZa.SDK.VirtualFileSystem
Imports Rebex.IO.FileSystem
Imports Rebex.IO.FileSystem.Notifications
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.FtpServer.ModuleApi
Imports SolneZa.Interfaces.Logging
Imports SolneZa.Interfaces.Server
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Proxies
Imports SolneZa.SDK.Integration
Imports SolneZa.SDK.Resources
Imports SolneZa.Helper
Imports SolneZa.Helper.TwoFactor
Imports SolneZa.Helper.ThreadPool
Imports System.IO
Imports System.Net
Imports System.Threading
Imports Rebex
Imports System.Text
Imports Rebex.Net
Imports Rebex.Net.Servers
Imports Rebex.IO

Public Class ServiceSftp
    Implements IMonitorService

    ''' <summary>
    ''' Shared by every instance, this pool runs file-event notifications away from the SFTP worker
    ''' threads. Start replaces it with a new pool capped at 10 threads. The file handlers queue
    ''' into it, so they depend on Start having run first.
    ''' </summary>
    Private Shared _threadPool As CustomThreadPool = Nothing

    ''' <summary>
    ''' Read from MaxUploadSpeed and MaxDownloadSpeed at Start, with 0 as the default. They are
    ''' copied into a session at login and scaled by 1024 when a file stream is opened.
    ''' </summary>
    Public Property MaxUpload As Integer = 0
    Public Property MaxDownload As Integer = 0
    ''' <summary>
    ''' ApplySpeedLimitsInternal decides whether the monitor login gets the limits.
    ''' ApplySpeedLimitsAdmins does the same for admin users. Ordinary users always get MaxDownload
    ''' and MaxUpload.
    ''' </summary>
    Public Property ApplySpeedLimitsInternal As Boolean = False
    Public Property ApplySpeedLimitsAdmins As Boolean = False
    ''' <summary>
    ''' Set from the DebugConsoleOutput app setting. When true, shell commands are written to the
    ''' debug log and server errors to the console and error log.
    ''' </summary>
    Private _strictFtps As Boolean = False

    ''' <summary>
    ''' WithEvents binds the Handles clauses of server_Authentication, Server_ShellCommand and
    ''' Server_ErrorOccurred to this instance. The FtpServer property exposes this same object.
    ''' </summary>
    Private WithEvents Server As Rebex.Net.Servers.FileServer = New Rebex.Net.Servers.FileServer

    Private _monitorService As MonitorServiceProxy
    Private _status As ServiceStatus = ServiceStatus.Uninstalled
    Private _configuration As XmlField
    Private _certificateStore As CleverComponents.InetSuite.CertificateStore = New CleverComponents.InetSuite.CertificateStore
    ''' <summary>
    ''' True when the LogEvent app setting equals "true", ignoring case. The file handlers queue
    ''' integration file events only while this stays False.
    ''' </summary>
    Private _logEvent As Boolean = False
    ''' <summary>
    ''' Marks where the password ends and a two-factor PIN begins in the password field.
    ''' Authentication splits at its last occurrence.
    ''' </summary>
    Private _passwordSeparator As String = "$#255;"

    Public ReadOnly Property ConfigurationKey As String Implements IMonitorService.ConfigurationKey
        Get
            Return "Ftp"
        End Get
    End Property

    Public ReadOnly Property Status As ServiceStatus Implements IMonitorService.Status
        Get
            Return Me._status
        End Get
    End Property

    Public Sub Initialize(ParamArray args() As Object) Implements IMonitorService.Initialize
        ' args(0) must be the MonitorServiceProxy and args(1) the XmlField configuration. Start,
        ' Stop and the uPnP handlers read both fields, so Initialize has to run before any of
        ' them.
        Me._monitorService = CType(args(0), MonitorServiceProxy)
        Me._monitorService.Name = My.Resources.Message_ServiceFtpName
        Me._configuration = CType(args(1), XmlField)
    End Sub

    Public Sub Start() Implements IMonitorService.Start
        ' Records whether this call opened the thread's database connection, so that Finally
        ' closes only a connection created here.
        Dim createdDatabaseManager As Boolean = False

        Try
            _threadPool = New CustomThreadPool With {
                .MaxThreads = 10
                }
            createdDatabaseManager = DatabaseManager.CreateDatabaseManagerForThread()
            Thread.CurrentThread.IsBackground = True

            ' A disabled service reports Running without binding an endpoint or starting the
            ' server.
            If CBool(Me._configuration.GetValue("Disable", False)) Then
                Me._status = ServiceStatus.Running
                LogManager.Write(My.Resources.Message_ServiceIsDisabled1 & Me._monitorService.Name & My.Resources.Message_ServiceIsDisabled2, LogType.Information)
                Return
            End If

            LogManager.Write(My.Resources.Message_ServiceIsStarting1 & Me._monitorService.Name & My.Resources.Message_ServiceIsStarting2, LogType.Information)

            If Not String.IsNullOrEmpty(Utility.AppSettings("LogEvent")) Then
                _logEvent = Utility.AppSettings("LogEvent").ToLower().Equals("true")
            End If

            Me._status = ServiceStatus.Starting

            If Not String.IsNullOrEmpty(Utility.AppSettings("DebugConsoleOutput")) Then
                _strictFtps = Utility.AppSettings("DebugConsoleOutput").ToLower().Equals("true")
            End If

            Dim tempIp As String = CStr(_configuration.GetValue("IP"))
            If (String.IsNullOrEmpty(tempIp)) Then
                tempIp = "0.0.0.0"
            End If

            ' CInt and CBool convert whatever type the configuration returns. The second argument
            ' is the default used when a key is absent.
            Me.MaxDownload = CInt(_configuration.GetValue("MaxDownloadSpeed", 0))
            Me.MaxUpload = CInt(_configuration.GetValue("MaxUploadSpeed", 0))
            Me.ApplySpeedLimitsInternal = CBool(_configuration.GetValue("ApplySpeedLimitsInternalNetwork", False))
            Me.ApplySpeedLimitsAdmins = CBool(_configuration.GetValue("ApplySpeedLimitsAdmins", False))

            Server.Settings.SftpEncoding = Encoding.UTF8
            Server.Settings.ShellEncoding = Encoding.UTF8
            Server.Settings.MaxIdleDuration = CInt(_configuration.GetValue("MaxIdleDuration", 300))
            Server.Settings.SshParameters.Compression = CBool(_configuration.GetValue("UseCompression", True))
            Server.Settings.SshParameters.CompressionLevel = CInt(_configuration.GetValue("CompressionLevel", 5))
            ' The buffer size has a floor of 3145728 bytes (3 × 1024 × 1024). A configured 1048576
            ' is raised to 3145728, while 8388608 is kept. The same value is then used for both
            ' the receive and the send buffer.
            Dim i As Integer = CInt(_configuration.GetValue("BufferSize", 3145728))
            If i < 3145728 Then
                i = 3145728
            End If
            Server.Settings.ReceiveBufferSize = i
            Server.Settings.SendBufferSize = i
            Server.Settings.KeepSessionsAlive = False

            ' DirectCast requires the stored TcpPort to be a boxed Integer, unlike the CInt
            ' conversions above. Any other type throws InvalidCastException, which the Catch turns
            ' into StartError. The default is 8822.
            Dim tcpPort As Integer = DirectCast(_configuration.GetValue("TcpPort", 8822), Integer)

            ' IPAddress.Parse throws FormatException on a malformed IP setting, which also ends in
            ' StartError.
            Server.Bind(New IPEndPoint(IPAddress.Parse(tempIp), tcpPort), Rebex.Net.Servers.FileServerProtocol.Sftp)
            ' With UseIPv6 set, the same port is bound a second time on IPv6Any, alongside the
            ' IPv4 binding.
            If CBool(_configuration.GetValue("UseIPv6", False)) Then
                Server.Bind(New IPEndPoint(IPAddress.IPv6Any, tcpPort), Rebex.Net.Servers.FileServerProtocol.Sftp)
            End If
            ' The license key is assigned before the key handling and Server.Start use the
            ' library.
            Licensing.Key = FtpHelper.RebexLicense
            ' The SSH host key is kept in private.key in the working directory. It is generated
            ' and saved on the first start and loaded on later starts, so clients see the same
            ' host key across restarts. Removing the file makes the next start generate a new key.
            If Not File.Exists("private.key") Then
                Dim sskp = Rebex.Net.SshPrivateKey.Generate()
                sskp.Save("private.key", "<PRIVATE_KEY_PASSWORD>", Rebex.Net.SshPrivateKeyFormat.Pkcs8)
                Server.Keys.Add(sskp)
            Else
                Dim sk As New SshPrivateKey("private.key", "<PRIVATE_KEY_PASSWORD>")
                Server.Keys.Add(sk)
            End If

            ' Server.Start runs only after all settings, bindings and keys are in place.
            Server.Start()

            ' The handlers are attached before discovery starts, so no DeviceFound event arrives
            ' without a handler. Stop detaches them and deletes the mapping.
            If MonitorConfiguration.ThisServer.uPnPPortForwardingEnabled Then
                AddHandler Misc.uPnP.DeviceFound, AddressOf port_DeviceFound
                AddHandler Misc.uPnP.VerifyForwardedPorts, AddressOf port_VerifyForwardedPorts
                Misc.uPnP.StartDiscovery()
            End If
            ConsoleUtilities.ClearLastLine()
            LogManager.Write(My.Resources.Message_ServiceIsStarted1 & Me._monitorService.Name & My.Resources.Message_ServiceIsStarted2 & tcpPort & My.Resources.Message_ServiceIsStarted3, LogType.Information)
            ' Running is set only after the server has started. Any exception above leaves the
            ' status at StartError instead.
            Me._status = ServiceStatus.Running
        Catch ex As Exception
            Me._status = ServiceStatus.StartError
            LogManager.WriteError(ex)
        Finally
            ' Closes the thread connection only when this call created it. A connection that
            ' existed before Start is left open.
            If createdDatabaseManager Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Each discovered device gets a TCP mapping from the configured port to the same internal
    ''' port. The port is re-read from configuration on every event.
    ''' </summary>
    Private Sub port_DeviceFound(sender As Object, e As EventArgs)
        Dim tcpPort As Integer = DirectCast(_configuration.GetValue("TcpPort", 8822), Integer)
        Misc.uPnP.CreatePortMap(Misc.uPnP.IpProtocol.Tcp, tcpPort, tcpPort)
    End Sub

    ''' <summary>
    ''' Re-checks the TCP mapping for the configured port, using the same external and internal
    ''' number that port_DeviceFound created.
    ''' </summary>
    Private Sub port_VerifyForwardedPorts(sender As Object, e As EventArgs)
        Dim tcpPort As Integer = DirectCast(_configuration.GetValue("TcpPort", 8822), Integer)
        Misc.uPnP.VerifyForwardedPort(Misc.uPnP.IpProtocol.Tcp, tcpPort, tcpPort)
    End Sub

    ''' <summary>
    ''' Errors from Server.Stop are ignored, so the status still reaches Stopped. An exception
    ''' elsewhere, such as in the uPnP cleanup, sets StartError instead.
    ''' </summary>
    Public Sub [Stop]() Implements IMonitorService.Stop
        Try
            LogManager.Write(My.Resources.Message_ServiceIsStopping1 & Me._monitorService.Name & My.Resources.Message_ServiceIsStarting2, LogType.Information)
            Me._status = ServiceStatus.Stopping

            ' Discovery is stopped and both handlers detached before the mapping is deleted, so no
            ' handler of this class re-creates it afterwards.
            If MonitorConfiguration.ThisServer.uPnPPortForwardingEnabled Then
                Dim tcpPort As Integer = DirectCast(_configuration.GetValue("TcpPort", 8822), Integer)
                Misc.uPnP.StopDiscovery()
                RemoveHandler Misc.uPnP.DeviceFound, AddressOf port_DeviceFound
                RemoveHandler Misc.uPnP.VerifyForwardedPorts, AddressOf port_VerifyForwardedPorts
                Misc.uPnP.DeletePortMap(Misc.uPnP.IpProtocol.Tcp, tcpPort, tcpPort)
            End If

            Try
                Server.Stop()
            Catch
            End Try

            Me._status = ServiceStatus.Stopped
            ConsoleUtilities.ClearLastLine()
            LogManager.Write(My.Resources.Message_ServiceIsStopped1 & Me._monitorService.Name & My.Resources.Message_ServiceIsStopped2, LogType.Information)
        Catch exception As Exception
            Me._status = ServiceStatus.StartError
            LogManager.WriteError(exception)
        End Try
    End Sub

    ''' <summary>
    ''' Pause changes only the status; the listener keeps running. server_Authentication rejects new
    ''' logins for as long as the status is Paused.
    ''' </summary>
    Sub Pause() Implements IMonitorService.Pause
        Me._status = ServiceStatus.Paused
        LogManager.Write(My.Resources.Message_ServiceIsPaused1 & Me._monitorService.Name & My.Resources.Message_ServicePausedResumed2, LogType.Information)
    End Sub

    Sub [Resume]() Implements IMonitorService.Resume
        ' Resume acts only from Paused and leaves every other status unchanged.
        If Me._status = ServiceStatus.Paused Then
            Me._status = ServiceStatus.Running
            LogManager.Write(My.Resources.Message_ServiceHasResumed1 & Me._monitorService.Name & My.Resources.Message_ServicePausedResumed2, LogType.Information)
        End If
    End Sub

    Sub Restart() Implements IMonitorService.Restart
        ' A paused server still listens, so it is stopped as a running one is.
        If Me._status = ServiceStatus.Running OrElse Me._status = ServiceStatus.Paused Then
            [Stop]()
        End If
        Start()
    End Sub

    Public ReadOnly Property FtpServer As Rebex.Net.Servers.FileServer
        Get
            Return Server
        End Get
    End Property

#Region "ftpServer"

    ''' <summary>
    ''' Login checks run in this order: paused service, banned IP, monitor account, then regular
    ''' user lookup. A regular user is accepted only after the password, two-factor, access rule,
    ''' service permission, suspension and module-command checks all pass. Some failures call
    ''' e.Reject; the others return without calling Accept.
    ''' </summary>
    Private Sub server_Authentication(ByVal sender As Object, ByVal e As AuthenticationEventArgs) Handles Server.Authentication
        ' This session object collects the flags and limits that AssignVirtualDirectoriesRebex
        ' reads and that e.Accept attaches to the connection.
        Dim session As New RebexSessionInfo
        Dim databaseThreadWasCreated As Boolean = False
        Try
            ' The password is copied to a local so the two-factor branch can strip the PIN before
            ' it is compared and before it is stored in FileServerUser.
            Dim password = e.Password
            If Me.Status = ServiceStatus.Paused Then
                e.Session.SendMessage(My.Resources.Message_ServiceIsPaused3)
                e.Reject()
                Return
            End If

            'Check if IP address is banned
            If Misc.Network.IsBannedIp(e.ClientAddress.ToString) Then
                e.Session.SendMessage(My.Resources.Message_CustomRejectedIp)
                e.Reject()
                Return
            End If

            ' The per-thread database connection is opened only after the checks that need no
            ' database. Finally closes it only if it was created here.
            databaseThreadWasCreated = DatabaseManager.CreateDatabaseManagerForThread
            DatabaseManager.CreateDatabaseManager.EnableQueryCache = True

            ' The monitor account needs a matching name and password plus an address that passes
            ' Misc.Server.IsTrustedIp. Any mismatch is logged and then falls through to the
            ' regular user lookup rather than rejecting.
            If e.UserName = MonitorConfiguration.ThisServer.MonitorLogin Then
                If password = MonitorConfiguration.ThisServer.MonitorPassword Then
                    If Misc.Server.IsTrustedIp(e.ClientAddress.ToString) Then
                        session.IsSystemAccount = True
                        ' The monitor account's virtual directories come from a module command run
                        ' on a blank User, keyed by the client address.
                        Dim ret = New User().ExecuteModuleCommand("GetVirtualDirectories", e.ClientAddress.ToString)
                        If ApplySpeedLimitsInternal Then
                            session.DownloadLimit = MaxDownload
                            session.UploadLimit = MaxUpload
                        End If
                        Dim username As New Rebex.Net.Servers.FileServerUser(e.UserName, password)
                        AssignVirtualDirectoriesRebex(ret, e, session, username)
                        e.Accept(username, session)
                        Return
                    Else
                        LogManager.Write($"Unauthorized login attempt from {e.ClientAddress.ToString}, UserName: {e.UserName}", LogType.Warning)
                    End If
                Else
                    LogManager.Write($"Authentication failed, UserName: {e.UserName}, Ip: {e.ClientAddress.ToString}", LogType.Warning)
                End If
            End If

            Dim obj As User = Nothing

            ' Lookup is by user name first. An email is accepted only when exactly one user has
            ' it, so zero or several matches leave obj as Nothing.
            If User.IsValidUserName(e.UserName) Then
                obj = User.GetUserByUserName(e.UserName)
            ElseIf User.IsValidEmail(e.UserName) Then
                Dim ol = User.GetUsersByEmail(e.UserName)
                If ol.Count = 1 Then
                    obj = CType(ol(0), User)
                End If
            End If


            If obj IsNot Nothing Then
                Dim sc As New SecurityConfig
                Dim twoFactorOk As Boolean = False

                ' Two-factor applies only when both the account flag and its FTP flag are set. It
                ' is satisfied either by a client IP equal to the last login IP with the known-IP
                ' skip enabled, or by a valid PIN appended to the password.
                If obj.RequiresTwoStepVerification And obj.FtpRequiresTwoStepVerification Then
                    If obj.LastLoginIp = e.ClientAddress.ToString And obj.FtpSkipTwoStepVerificationIfKnownIp Then
                        twoFactorOk = True
                    ElseIf password.IndexOf(_passwordSeparator) <> -1 And password.EndsWith(_passwordSeparator) = False Then
                        Dim twoStepVerificationPin As String = password.Substring(password.LastIndexOf(_passwordSeparator) + _passwordSeparator.Length)
                        'Remove pin from password
                        password = password.Substring(0, password.LastIndexOf(_passwordSeparator))

                        twoFactorOk = TimeBasedOneTimePassword.IsValid(obj.TwoStepVerificationSecret, twoStepVerificationPin, 1)
                    End If
                Else
                    twoFactorOk = True
                End If

                ' The access rule is checked before the password comparison. A refusal counts as
                ' an invalid login for the IP and returns without Accept.
                If sc.IsAllowedToLogin(obj, e.ClientAddress.ToString) = False Then
                    Misc.Network.RegisterInvalidLogin(e.ClientAddress.ToString)
                    Return
                End If

                ' All three conditions must hold: the password matches, two-factor passed and the
                ' account is not in demo mode. Only then are the last login and a valid login for
                ' the IP recorded.
                If obj.ComparePassword(password) And twoFactorOk And obj.DemoMode = False Then
                    obj.SetLastLogin(e.ClientAddress.ToString, Now)

                    Misc.Network.RegisterValidLogin(e.ClientAddress.ToString)

                    ' Admins skip the Ftp service permission check.
                    If obj.UserType <> UserType.Admin Then
                        ' Clears the cached permission result for this user before the check, so
                        ' the decision uses current permission data.
                        Cache.ClearCache($"HasPermission_{obj.UserId}_11_2")
                        If Not SecurityManager.UserHasPermission(obj.UserId, "Ftp", 2) Then
                            e.Session.SendMessage(My.Resources.Message_ServiceAccessDenied)
                            LogManager.WriteToLog("", $"User {obj.UserName} tried to login to 'Ftp' but doesn't have access to the service. Client IP: {e.ClientAddress}", True, LogType.UserActivity, $"Login to service refused for {LogType.UserActivity.ToString.ToLower}")
                            Return
                        End If
                    End If

                    ' Suspension is checked only after a correct password. A suspended user with a
                    ' wrong password takes the invalid-login branch below instead.
                    If obj.Status = UserStatus.Suspended Then
                        e.Session.SendMessage(My.Resources.Message_AccountIsDisabled)
                        LogManager.WriteToLog("", $"User {obj.UserName} tried to login to 'Ftp' but the account is marked as disabled. Client IP: {e.ClientAddress}", True, LogType.UserActivity, $"Login to service refused for {LogType.UserActivity.ToString.ToLower}")
                        Return
                    End If

                    Try
                        ' If this module command throws, the login is refused and the exception
                        ' message is sent to the client.
                        obj.ExecuteModuleCommand("SetUserLastFileServerAccessTime", e.ClientAddress, True)
                    Catch ex As Exception
                        e.Session.SendMessage($"{My.Resources.Message_AuthenticationFailed} - {ex.Message}")
                        LogManager.WriteToLog("", $"User {obj.UserName} received a login failure ({ex.Message}). Client IP: {e.ClientAddress}", True, LogType.UserActivity, $"Login to service refused for {LogType.UserActivity.ToString.ToLower}")
                        Return
                    End Try

                    Dim ret = obj.ExecuteModuleCommand("GetVirtualDirectories", e.ClientAddress)

                    ' Accounts whose role has the file server permission skip the web server
                    ' config rule in AssignVirtualDirectoriesRebex, just as the monitor account
                    ' does.
                    session.IsFileServerAccount = SecurityManager.RoleHasPermission(obj.RoleId, "Service - File Server", 28)
                    ' Non-admins always get the configured limits. Admins get them only when
                    ' ApplySpeedLimitsAdmins is set; otherwise the session keeps its own default
                    ' limits.
                    If (ApplySpeedLimitsAdmins And obj.UserType = UserType.Admin) Or obj.UserType <> UserType.Admin Then
                        session.DownloadLimit = MaxDownload
                        session.UploadLimit = MaxUpload
                    End If

                    ' The FileServerUser receives the password with any PIN already removed.
                    Dim username As New Rebex.Net.Servers.FileServerUser(obj.UserName, password)
                    AssignVirtualDirectoriesRebex(ret, e, session, username)
                    e.Accept(username, session)

                    LogManager.WriteToLog("", $"User {obj.UserName} successfully logged in. Client IP: {e.ClientAddress}", True, LogType.UserActivity, $"Login to service refused for {LogType.Login.ToString.ToLower}")
                Else
                    ' Reached on a wrong password, a failed two-factor check or demo mode. The
                    ' failure is counted for the IP and the access-time command records it for the
                    ' user.
                    Misc.Network.RegisterInvalidLogin(e.ClientAddress.ToString)
                    obj.ExecuteModuleCommand("SetUserLastFileServerAccessTime", e.ClientAddress, False)
                    LogManager.WriteToLog("", $"User {obj.UserName} tried to login to 'Ftp' but the user sent an invalid username. Client IP: {e.ClientAddress}", True, LogType.UserActivity, $"Login to service refused for {LogType.UserActivity.ToString.ToLower}")
                End If
            Else
                ' For an unknown name, a new User carries the supplied name so the access-time
                ' command can record the failed attempt. A name the setter refuses is ignored.
                Misc.Network.RegisterInvalidLogin(e.ClientAddress.ToString)
                obj = New User
                Try
                    obj.UserName = e.UserName
                Catch
                End Try
                obj.ExecuteModuleCommand("SetUserLastFileServerAccessTime", e.ClientAddress, False)
                LogManager.WriteToLog("", $"User {e.UserName} tried to login to 'Ftp' but the user sent an invalid username. Client IP: {e.ClientAddress}", True, LogType.UserActivity, $"Login to service refused for {LogType.UserActivity.ToString.ToLower}")
            End If
        Finally
            If databaseThreadWasCreated Then DatabaseManager.DisconnectThreadConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Turns module command responses into VirtualDirectories with permission rules, stores them on
    ''' the session, and mounts each one as a top-level folder of a single provider handed to the
    ''' user. With no response, or no usable directory, it sends a message and returns without
    ''' giving the user a file system.
    ''' </summary>
    Private Sub AssignVirtualDirectoriesRebex(virtualDirectories As CommandResponseList, e As AuthenticationEventArgs, session As RebexSessionInfo, username As Rebex.Net.Servers.FileServerUser)
        If virtualDirectories Is Nothing Then
            e.Session.SendMessage(String.Format(My.Resources.Message_UserHasNoVirtualDirectoriesAssigned, e.UserName))
            Return
        End If

        Dim directories = New VirtualDirectories
        Dim hasWebapacheConf As Boolean = False
        Dim restrictLinuxExe As Boolean = False
        Dim restrictServiceExe As Boolean = False
        Dim webapachDirectorySecurity As VirtualDirectorySecurity = New VirtualDirectorySecurity

            'add webapache config directory if applicable
            If System.IO.File.Exists("config\apacheWebServerModule.xml") And Not session.IsSystemAccount And Not session.IsFileServerAccount Then
            Dim fieldWebApacheConfig = New XmlField
            fieldWebApacheConfig.LoadFromFile("config\apacheWebServerModule.xml")
            restrictLinuxExe = CType(fieldWebApacheConfig.GetValue("RestrictLinuxExe", False), Boolean) And Misc.Server.GetCurrentOperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux
            restrictServiceExe = CType(fieldWebApacheConfig.GetValue("RestrictServiceExe", False), Boolean)

            Dim apacheConfigPath = CStr(fieldWebApacheConfig.GetValue("ConfigPath", String.Empty))
            ' A non-empty ConfigPath becomes a read-only File rule whose filter is that path. The
            ' rule is appended to every directory mounted below.
            If String.IsNullOrEmpty(apacheConfigPath) = False Then
                hasWebapacheConf = True
                webapachDirectorySecurity = New VirtualDirectorySecurity()
                    webapachDirectorySecurity.PermissionMode = PermissionMode.Advanced
                    webapachDirectorySecurity.Permissions = SolneZa.SDK.VirtualFileSystem.Permission.Read
                    webapachDirectorySecurity.PermissionType = SolneZa.SDK.VirtualFileSystem.PermissionType.File
                    webapachDirectorySecurity.Filters = apacheConfigPath
            End If
        End If

            ' Responses with a non-Ok status or no data are skipped. Each usable response carries
            ' an array of VirtualDirectorySecurity.
            For Each o In virtualDirectories

                If o.ReturnStatus <> ReturnStatus.Ok Or o.ReturnData Is Nothing Then Continue For

                Dim dirs = DirectCast(o.ReturnData, VirtualDirectorySecurity())
                For Each d In dirs
                    ' Directories whose root path does not exist are skipped. If every one is
                    ' skipped, the user gets the no-directories message.
                    If Directory.Exists(d.RootPhysicalPath) = False Then Continue For

                    ' Add returns the index of the new entry, which is used to fetch it back and
                    ' cast it to VirtualDirectory.
                    Dim dir As VirtualDirectory = DirectCast(directories(directories.Add(Misc.Server.GetCurrentOperatingSystem, d.RootPhysicalPath, d.RealPhysicalPath, d.Permissions, d.VirtualDirectoryName, d.RelativeExecutable, d.Attributes, d.DisableSymlinkCheck)), VirtualDirectory)
                    dir.RestrictLinuxExe = restrictLinuxExe
                    dir.RestrictServiceExe = restrictServiceExe

                    If hasWebapacheConf Then
                        ' The rule is appended by growing the array by one slot: an array of 2
                        ' becomes 3, with the rule at index 2. This changes the response object d
                        ' itself.
                        If d.AdditionalPermissions Is Nothing Then
                            d.AdditionalPermissions = New VirtualDirectorySecurity(0) {}
                        Else
                            ReDim Preserve d.AdditionalPermissions(d.AdditionalPermissions.Length)
                        End If
                        d.AdditionalPermissions(d.AdditionalPermissions.Length - 1) = webapachDirectorySecurity
                    End If

                    If (d.AdditionalPermissions IsNot Nothing) Then

                        For Each a In d.AdditionalPermissions
                            ' Rules whose filter is Nothing or only whitespace are ignored.
                            If a.Filters Is Nothing = False AndAlso a.Filters.TrimEnd.Equals(String.Empty) = False Then
                                Select Case a.PermissionType
                                    Case SolneZa.SDK.VirtualFileSystem.PermissionType.File, SolneZa.SDK.VirtualFileSystem.PermissionType.FilePath
                                        ' Filters are separated by semicolons and trimmed, so
                                        ' "a.txt; ;logs\b.txt" yields "a.txt" and "logs\b.txt".
                                        ' File rules pass each pattern as is, while FilePath rules
                                        ' resolve it against the directory's physical path.
                                        For Each fn In a.Filters.Split(";"c)
                                            fn = fn.Trim()
                                            If fn <> String.Empty Then
                                                If a.PermissionType = SolneZa.SDK.VirtualFileSystem.PermissionType.File Then
                                                    dir.SetFilePermissions(fn, a.Permissions)
                                                Else
                                                    ' Path.Combine returns fn unchanged when fn is
                                                    ' already a rooted path.
                                                    dir.SetFilePermissions(Path.Combine(dir.PhysicalPath, fn), a.Permissions)
                                                End If
                                            End If
                                        Next
                                    ' SubDirectoryPath entries are resolved the same way and
                                    ' applied as subdirectory permissions.
                                    Case SolneZa.SDK.VirtualFileSystem.PermissionType.SubDirectoryPath
                                        For Each fn In a.Filters.Split(";"c)
                                            fn = fn.Trim()
                                            If fn <> String.Empty Then
                                                dir.SetSubDirectoryPermissions(Path.Combine(dir.PhysicalPath, fn), a.Permissions)
                                            End If
                                        Next
                                End Select
                            End If
                        Next
                    End If
                Next
            Next

        If directories.Count = 0 Then
            e.Session.SendMessage(String.Format(My.Resources.Message_UserHasNoVirtualDirectoriesAssigned, e.UserName))
            Return
        End If

        ' The directory list is stored on the session before any mount is created.
        session.VirtualDirs = directories

        ' One task per directory mounts it on this shared provider. All tasks are awaited below
        ' before the provider is attached to the user.
        Dim provider = New Rebex.IO.FileSystem.MountCapableFileSystemProvider()
        Dim mountTasks As New List(Of Task)
        For Each d As VirtualDirectory In directories
            Dim mount = New Task(Sub()
                                     Dim local = New LocalFileSystemProvider(d.PhysicalPath, FileSystemType.ReadWrite)
                                     ' The Context layout is fixed: 0 is the VirtualDirectory, 1
                                     ' the user name, 2 the client IP, 3 the download limit and 4
                                     ' the upload limit. The Resolve functions read these indices,
                                     ' so any change here must match them. The limits are captured
                                     ' at login time.
                                     local.Root.Context = New Object() {d, username.Name, e.ClientAddress.ToString, session.DownloadLimit, session.UploadLimit}
                                     ' The mount point is "/" followed by the virtual directory
                                     ' name, for example "/docs".
                                     provider.Mount("/" & d.VirtualDirectoryName, local)
                                     Dim attachHandlers = New Task(Sub()
                                                                       Dim notifier = local.GetFileSystemNotifier()
                                                                       AddHandler notifier.GetChildrenPreview, AddressOf Client_GetChildrenPreview
                                                                       AddHandler notifier.GetChildrenCompleted, AddressOf Client_GetChildrenCompleted
                                                                       AddHandler notifier.DeletePreview, AddressOf Client_DeletePreview
                                                                       AddHandler notifier.DeleteCompleted, AddressOf Client_DeleteCompleted
                                                                       AddHandler notifier.CreatePreview, AddressOf Client_CreatePreview
                                                                       AddHandler notifier.CreateCompleted, AddressOf Client_CreateCompleted
                                                                       AddHandler notifier.RenamePreview, AddressOf Client_RenamePreview
                                                                       AddHandler notifier.RenameCompleted, AddressOf Client_RenameCompleted
                                                                       AddHandler notifier.MovePreview, AddressOf Client_MovePreview
                                                                       AddHandler notifier.MoveCompleted, AddressOf Client_MoveCompleted
                                                                       AddHandler notifier.CopyPreview, AddressOf Client_CopyPreview
                                                                       AddHandler notifier.CopyCompleted, AddressOf Client_CopyCompleted
                                                                       AddHandler notifier.SaveContentPreview, AddressOf Client_SaveContentPreview
                                                                       AddHandler notifier.SaveContentCompleted, AddressOf Client_SaveContentCompleted
                                                                       AddHandler notifier.GetContentCompleted, AddressOf Client_GetContentSurrogate
                                                                       AddHandler notifier.GetContentSurrogate, AddressOf Client_GetContentCompleted
                                                                   End Sub)
                                     ' RunSynchronously attaches the handlers on the mount task's
                                     ' own thread before that task ends, so the WaitAll below
                                     ' covers handler registration too.
                                     attachHandlers.RunSynchronously()
                                 End Sub)
            mount.Start()
            mountTasks.Add(mount)
        Next

        ' SetFileSystem runs only after every mount and handler registration has finished.
        Task.WaitAll(mountTasks.ToArray)

        username.SetFileSystem(provider, Nothing)


    End Sub

    ''' <summary>
    ''' Walks up from the node to the nearest ancestor with a Context, which is the mount root. The
    ''' node must lie under a root mounted in AssignVirtualDirectoriesRebex; otherwise Parent
    ''' reaches Nothing and the loop throws NullReferenceException.
    ''' </summary>
    Private Function ResolveVirtualDirectoryRebex(node As NodeBase) As VirtualDirectory
        Do Until node.Context IsNot Nothing
            node = node.Parent
        Loop
        Return DirectCast(DirectCast(node.Context, Object())(0), VirtualDirectory)
    End Function

    ''' <summary>
    ''' Same walk to the mount root; returns the user name stored at index 1 of its Context.
    ''' </summary>
    Private Function ResolveVirtualDirectoryUsernameRebex(node As NodeBase) As String
        Do Until node.Context IsNot Nothing
            node = node.Parent
        Loop
        Return CStr(DirectCast(node.Context, Object())(1))
    End Function

    ''' <summary>
    ''' Same walk to the mount root; returns the client IP stored at index 2 of its Context.
    ''' </summary>
    Private Function ResolveVirtualDirectoryClientIpRebex(node As NodeBase) As String
        Do Until node.Context IsNot Nothing
            node = node.Parent
        Loop
        Return CStr(DirectCast(node.Context, Object())(2))
    End Function

    ''' <summary>
    ''' Returns the stored download limit times 1024, so 512 becomes 524288 and 0 stays 0.
    ''' </summary>
    Private Function ResolveClientDownloadLimitRebex(node As NodeBase) As Long
        Do Until node.Context IsNot Nothing
            node = node.Parent
        Loop
        Return CLng(DirectCast(node.Context, Object())(3)) * 1024
    End Function

    ''' <summary>
    ''' Returns the stored upload limit times 1024, the same scaling as the download limit.
    ''' </summary>
    Private Function ResolveClientUploadLimitRebex(node As NodeBase) As Long
        Do Until node.Context IsNot Nothing
            node = node.Parent
        Loop
        Return CLng(DirectCast(node.Context, Object())(4)) * 1024
    End Function

    ''' <summary>
    ''' Writes shell commands to the debug log only while _strictFtps is true; it never changes how
    ''' the command runs.
    ''' </summary>
    Private Sub Server_ShellCommand(sender As Object, e As ShellCommandEventArgs) Handles Server.ShellCommand
        If Me._strictFtps Then
            If e.Command.StartsWith("PASS", StringComparison.InvariantCultureIgnoreCase) Then
                LogManager.WriteDebug("Authentication failed from unknown IP.")
            Else
                LogManager.WriteDebug($"Passive Data Transfer: {e.Command} IP Denied Access: on {e.RawArguments}")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes server errors to the console and error log only while _strictFtps is true.
    ''' </summary>
    Private Sub Server_ErrorOccurred(sender As Object, e As Rebex.Net.Servers.ErrorEventArgs) Handles Server.ErrorOccurred
        If Me._strictFtps Then
            Console.WriteLine(e.[Error].ToString())
            LogManager.WriteError(e.[Error])
        End If
    End Sub

    Private Sub Client_SaveContentPreview(ByVal sender As Object, ByVal e As Rebex.IO.FileSystem.Notifications.PreviewSaveContentEventArgs)
        Console.WriteLine("Client_SaveContentPreview")
        Throw New NotImplementedException()
    End Sub

    Private Sub Client_SaveContentCompleted(ByVal sender As Object, ByVal e As Rebex.IO.FileSystem.Notifications.SingleNodeOperationEventArgs)
        Console.WriteLine("Client_SaveContentCompleted")
        Throw New NotImplementedException()
    End Sub

    ''' <summary>
    ''' Throwing SecurityException here refuses the listing before the provider reads the folder.
    ''' </summary>
    Private Sub Client_GetChildrenPreview(ByVal sender As Object, ByVal e As Rebex.IO.FileSystem.Notifications.PreviewSingleNodeOperationEventArgs)
        Dim vdir = ResolveVirtualDirectoryRebex(e.Node)
        Dim physicalPath = vdir.CombineWithPhysicalPath(e.Node.Path.StringPath)

        If vdir.CanListDirectory(physicalPath) = False Then
            Throw New SecurityException(String.Format("{0}: {1}", GlobalMessages.Message_AccessDenied, e.Node.Path.StringPath))
        End If
    End Sub

    ''' <summary>
    ''' Unless the folder has SkipDirectoryListingSecurity, each child is kept only if the view
    ''' check for a directory or a file allows it. Where is lazy, so these checks run when the
    ''' result is enumerated. The listing is logged in both cases.
    ''' </summary>
    Private Sub Client_GetChildrenCompleted(ByVal sender As Object, ByVal e As Rebex.IO.FileSystem.Notifications.GetChildrenEventArgs)
        Dim vdir = ResolveVirtualDirectoryRebex(e.Node)
        Dim physicalPath = vdir.CombineWithPhysicalPath(e.Node.Path.StringPath)

        If vdir.FolderHasPermission(physicalPath, SolneZa.SDK.VirtualFileSystem.Permission.SkipDirectoryListingSecurity) = False Then
            e.ResultChildren = e.ResultChildren.Where(Function(x)
                                                          Dim Result As Boolean
                                                          Dim physicalPathOfFile = vdir.CombineWithPhysicalPath(x.Path.StringPath)
                                                          If x.IsDirectory Then
                                                              Result = vdir.CanViewDirectory(physicalPathOfFile)
                                                          Else
                                                              Result = vdir.CanViewFile(physicalPathOfFile)
                                                          End If
                                                          Return Result
                                                      End Function)
        End If
        LogManager.WriteUserActivity("Rebex Server - SFTP", ResolveVirtualDirectoryUsernameRebex(e.Node), ResolveVirtualDirectoryClientIpRebex(e.Node), physicalPath, "List directory")

    End Sub

    ''' <summary>
    ''' Opens the file streams itself for content requests and marks the request handled. Write and
    ''' ReadWrite access need create permission, while read access needs read permission.
    ''' </summary>
    Private Sub Client_GetContentCompleted(ByVal sender As Object, ByVal e As Rebex.IO.FileSystem.Notifications.GetContentEventArgs)
        Try
            Dim vdir = ResolveVirtualDirectoryRebex(e.Node)
            Dim physicalPath = vdir.CombineWithPhysicalPath(e.Node.Path.StringPath)

            If e.ContentParameters.AccessType = NodeContentAccess.Write Or e.ContentParameters.AccessType = NodeContentAccess.ReadWrite Then
                ' On Unix, an existing zero-length file is removed before the create check.
                If Environment.OSVersion.Platform = PlatformID.Unix AndAlso File.Exists(physicalPath) Then
                    Dim existingFile As New FileInfo(physicalPath)
                    If existingFile.Length = 0 Then
                        existingFile.Delete()
                    End If
                End If

                ' When creation is denied, an empty file at the path is deleted before the
                ' SecurityException, so the refused upload leaves no file behind.
                If Not (vdir.CanCreateFile(physicalPath)) Then
                    If File.Exists(physicalPath) AndAlso New FileInfo(physicalPath).Length = 0 Then
                        File.Delete(physicalPath)
                    End If
                    Throw New SecurityException(String.Format("{0}: {1}", GlobalMessages.Message_AccessDenied, e.Node.Path.StringPath))
                End If

                LogManager.WriteUserActivity("Rebex Server - SFTP", ResolveVirtualDirectoryUsernameRebex(e.Node), ResolveVirtualDirectoryClientIpRebex(e.Node), physicalPath, "Create file")
                ' FileMode.Create truncates an existing file, and FileShare.Read lets other
                ' readers open it during the upload. The stream is wrapped in ThrottledStream with
                ' the upload limit. MarkAsHandled makes this content the one used.
                e.ResultContent = NodeContent.CreateImmediateWriteContent(New ThrottledStream(New FileStream(physicalPath, FileMode.Create, FileAccess.Write, FileShare.Read), ResolveClientUploadLimitRebex(e.Node)))
                e.MarkAsHandled()
            Else
                If Not (vdir.CanReadFile(physicalPath)) Then
                    Throw New SecurityException(String.Format("{0}: {1}", GlobalMessages.Message_AccessDenied, e.Node.Path.StringPath))
                End If
                ' FileShare.ReadWrite lets other writers keep the file open during the download.
                ' The stream is wrapped with the download limit.
                e.ResultContent = NodeContent.CreateReadOnlyContent(New ThrottledStream(New FileStream(physicalPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite), ResolveClientDownloadLimitRebex(e.Node)))
                e.MarkAsHandled()
            End If

        Catch ex As SecurityException
            Throw
        Catch ex As Exception
            Console.WriteLine("Client_GetContentCompleted" + ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' For write access it sets file ownership and queues a Created file event; for read access it
    ''' logs the read. Every exception, including NotImplementedException on an unsupported OS, is
    ''' printed and swallowed.
    ''' </summary>
    Private Sub Client_GetContentSurrogate(ByVal sender As Object, ByVal e As Rebex.IO.FileSystem.Notifications.GetContentEventArgs)
        Try
            Dim vdir = ResolveVirtualDirectoryRebex(e.Node)
            Dim physicalPath = vdir.CombineWithPhysicalPath(e.Node.Path.StringPath)

            If e.ContentParameters.AccessType = NodeContentAccess.Write Or e.ContentParameters.AccessType = NodeContentAccess.ReadWrite Then

                Select Case Misc.Server.GetCurrentOperatingSystem
                    Case SolneZa.SDK.Objects.OperatingSystem.Windows
                        Try
                            ' The file takes the owner of its parent directory. Any failure is
                            ' ignored.
                            Misc.Windows.SetFileOwner(physicalPath, Misc.Windows.GetOwner(Path.GetDirectoryName(physicalPath)).ToString)
                        Catch
                        End Try
                    Case SolneZa.SDK.Objects.OperatingSystem.Linux
                        ' On Linux, ownership is changed only when running as root.
                        If Not Misc.Linux.IsRoot Then Exit Select
                        Try
                            Misc.Linux.SetFileOwnerAutoDetect(physicalPath)
                        Catch
                        End Try
                    Case Else
                        Throw New NotImplementedException(Misc.Server.GetCurrentOperatingSystem.ToString)
                End Select

                Dim attributeField = vdir.DirectorySecurity.Attributes
                ' Missing attributes become an empty XmlField, so the server user name and
                ' password default to empty strings.
                If attributeField Is Nothing Then attributeField = New XmlField()

                If Not _logEvent Then _threadPool.QueueWork(New FileEventInfo(Me.GetType().ToString(), CStr(attributeField.GetValue("ServerUserName", String.Empty)), CStr(attributeField.GetValue("ServerPassword", String.Empty)), physicalPath, FileAction.Created), AddressOf FileEventWorker.CallEvent)
            ElseIf e.ContentParameters.AccessType = NodeContentAccess.Read Then
                LogManager.WriteUserActivity("Rebex Server - SFTP", ResolveVirtualDirectoryUsernameRebex(e.Node), ResolveVirtualDirectoryClientIpRebex(e.Node), physicalPath, "Get/Read file")
            End If
        Catch ex As Exception
            Console.WriteLine("Client_GetContentSurrogate" + ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Throwing SecurityException refuses the delete. Files and directories are checked against
    ''' their own delete permission.
    ''' </summary>
    Private Sub Client_DeletePreview(ByVal sender As Object, ByVal e As Rebex.IO.FileSystem.Notifications.PreviewSingleNodeOperationEventArgs)
        Dim vdir = ResolveVirtualDirectoryRebex(e.Node)
        Dim physicalPath = vdir.CombineWithPhysicalPath(e.Node.Path.StringPath)

        If e.Node.IsFile Then
            If Not (vdir.CanDeleteFile(physicalPath)) Then
                Throw New SecurityException(String.Format("{0}: {1}", GlobalMessages.Message_AccessDenied, e.Node.Path.StringPath))
            End If
        Else
            If Not (vdir.CanDeleteDirectory(physicalPath)) Then
                Throw New SecurityException(String.Format("{0}: {1}", GlobalMessages.Message_AccessDenied, e.Node.Path.StringPath))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Logs the delete and, while LogEvent is not enabled, queues a Deleted file event with the
    ''' directory's server credentials.
    ''' </summary>
    Private Sub Client_DeleteCompleted(ByVal sender As Object, ByVal e As Rebex.IO.FileSystem.Notifications.SingleNodeOperationEventArgs)
        Dim vdir = ResolveVirtualDirectoryRebex(e.ResultNode)
        Dim physicalPath = vdir.CombineWithPhysicalPath(e.ResultNode.Path.StringPath)

        If e.ResultNode.IsFile Then
            LogManager.WriteUserActivity("Rebex Server - SFTP", ResolveVirtualDirectoryUsernameRebex(e.ResultNode), ResolveVirtualDirectoryClientIpRebex(e.ResultNode), physicalPath, "Delete file")
        Else
            LogManager.WriteUserActivity("Rebex Server - SFTP", ResolveVirtualDirectoryUsernameRebex(e.ResultNode), ResolveVirtualDirectoryClientIpRebex(e.ResultNode), physicalPath, "Delete directory")
        End If

        If Not _logEvent Then
            Dim attributeField = vdir.DirectorySecurity.Attributes
            If attributeField Is Nothing Then attributeField = New XmlField()

            _threadPool.QueueWork(New FileEventInfo(Me.GetType().ToString(), CStr(attributeField.GetValue("ServerUserName", String.Empty)), CStr(attributeField.GetValue("ServerPassword", String.Empty)), physicalPath, FileAction.Deleted), AddressOf FileEventWorker.CallEvent)
        End If

    End Sub

    ''' <summary>
    ''' Throwing SecurityException refuses the create. Files and directories are checked against
    ''' their own create permission.
    ''' </summary>
    Private Sub Client_CreatePreview(ByVal sender As Object, ByVal e As Rebex.IO.FileSystem.Notifications.PreviewSingleNodeOperationEventArgs)
        Dim vdir = ResolveVirtualDirectoryRebex(e.Node)
        Dim physicalPath = vdir.CombineWithPhysicalPath(e.Node.Path.StringPath)

        If e.Node.IsFile Then
            If Not (vdir.CanCreateFile(physicalPath)) Then
                Throw New SecurityException(String.Format("{0}: {1}", GlobalMessages.Message_AccessDenied, e.Node.Path.StringPath))
            End If
        Else
            If Not (vdir.CanCreateDirectory(physicalPath)) Then
                Throw New SecurityException(String.Format("{0}: {1}", GlobalMessages.Message_AccessDenied, e.Node.Path.StringPath))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets ownership for the new node. Files then queue a Created event, while directories are
    ''' only logged. On an OS other than Windows or Linux, this handler throws
    ''' NotImplementedException.
    ''' </summary>
    Private Sub Client_CreateCompleted(ByVal sender As Object, ByVal e As Rebex.IO.FileSystem.Notifications.SingleNodeOperationEventArgs)
        Dim vdir = ResolveVirtualDirectoryRebex(e.ResultNode)
        Dim physicalPath = vdir.CombineWithPhysicalPath(e.ResultNode.Path.StringPath)

        Select Case Misc.Server.GetCurrentOperatingSystem
            Case SolneZa.SDK.Objects.OperatingSystem.Windows
                Try
                    Misc.Windows.SetFileOwner(physicalPath, Misc.Windows.GetOwner(Path.GetDirectoryName(physicalPath)).ToString)
                Catch
                End Try
            Case SolneZa.SDK.Objects.OperatingSystem.Linux
                If Not Misc.Linux.IsRoot Then Exit Select
                Try
                    Misc.Linux.SetFileOwnerAutoDetect(physicalPath)
                Catch
                End Try
            Case Else
                Throw New NotImplementedException(Misc.Server.GetCurrentOperatingSystem.ToString)
        End Select

        If e.ResultNode.IsFile Then
            Dim attributeField = vdir.DirectorySecurity.Attributes
            If attributeField Is Nothing Then attributeField = New XmlField()
            If Not _logEvent Then _threadPool.QueueWork(New FileEventInfo(Me.GetType().ToString(), CStr(attributeField.GetValue("ServerUserName", String.Empty)), CStr(attributeField.GetValue("ServerPassword", String.Empty)), physicalPath, FileAction.Created), AddressOf FileEventWorker.CallEvent)
        Else
            LogManager.WriteUserActivity("Rebex Server - SFTP", ResolveVirtualDirectoryUsernameRebex(e.ResultNode), ResolveVirtualDirectoryClientIpRebex(e.ResultNode), physicalPath, "Create directory")
        End If
    End Sub

    ''' <summary>
    ''' Logs the rename with both physical paths joined by an arrow.
    ''' </summary>
    Private Sub Client_RenameCompleted(ByVal sender As Object, ByVal e As Rebex.IO.FileSystem.Notifications.RenameCompletedEventArgs)
        Dim vdir = ResolveVirtualDirectoryRebex(e.ResultNode)
        Dim oldPhysicalPath = vdir.CombineWithPhysicalPath(e.OriginalNode.Path.StringPath)
        Dim newPhysicalPath = vdir.CombineWithPhysicalPath(e.ResultNode.Path.StringPath)

        If e.ResultNode.IsFile Then
            LogManager.WriteUserActivity("Rebex Server - SFTP", ResolveVirtualDirectoryUsernameRebex(e.ResultNode), ResolveVirtualDirectoryClientIpRebex(e.ResultNode), $"{oldPhysicalPath} -> {newPhysicalPath}", "Rename file")
        Else
            LogManager.WriteUserActivity("Rebex Server - SFTP", ResolveVirtualDirectoryUsernameRebex(e.ResultNode), ResolveVirtualDirectoryClientIpRebex(e.ResultNode), $"{oldPhysicalPath} -> {newPhysicalPath}", "Rename directory")
        End If
    End Sub

    Private Sub Client_RenamePreview(ByVal sender As Object, ByVal e As Rebex.IO.FileSystem.Notifications.PreviewRenameEventArgs)
        Dim vdir = ResolveVirtualDirectoryRebex(e.Node)
        Dim oldPhysicalPath = vdir.CombineWithPhysicalPath(e.Node.Path.StringPath)
        Dim newPhysicalPath = Path.Combine(Path.GetDirectoryName(oldPhysicalPath), e.NewName)

        If e.Node.IsFile Then
            If Not (vdir.CanRenameFile(oldPhysicalPath, newPhysicalPath)) Then
                Throw New SecurityException(String.Format("{0}: {1}", GlobalMessages.Message_AccessDenied, e.Node.Path.StringPath))
            End If
        Else
            If Not (vdir.CanRenameDirectory(oldPhysicalPath, newPhysicalPath)) Then
                Throw New SecurityException(String.Format("{0}: {1}", GlobalMessages.Message_AccessDenied, e.Node.Path.StringPath))
            End If
        End If
    End Sub

    ''' <summary>
    ''' A move is checked with the rename permissions. The target is the new parent's physical path
    ''' plus the current file name, both resolved through the source node's virtual directory.
    ''' </summary>
    Private Sub Client_MovePreview(ByVal sender As Object, ByVal e As Rebex.IO.FileSystem.Notifications.PreviewCopyMoveEventArgs)
        Dim vdir = ResolveVirtualDirectoryRebex(e.Node)
        Dim oldPhysicalPath = vdir.CombineWithPhysicalPath(e.Node.Path.StringPath)
        Dim newPhysicalPath = Path.Combine(vdir.CombineWithPhysicalPath(e.NewParent.Path.StringPath), Path.GetFileName(oldPhysicalPath))

        If e.Node.IsFile Then
            If Not (vdir.CanRenameFile(oldPhysicalPath, newPhysicalPath)) Then
                Throw New SecurityException(String.Format("{0}: {1}", GlobalMessages.Message_AccessDenied, e.Node.Path.StringPath))
            End If
        Else
            If Not (vdir.CanRenameDirectory(oldPhysicalPath, newPhysicalPath)) Then
                Throw New SecurityException(String.Format("{0}: {1}", GlobalMessages.Message_AccessDenied, e.Node.Path.StringPath))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same ownership rules as CreateCompleted to the moved node's new path, then logs
    ''' the old and new paths.
    ''' </summary>
    Private Sub Client_MoveCompleted(ByVal sender As Object, ByVal e As Rebex.IO.FileSystem.Notifications.CopyMoveCompletedEventArgs)
        Dim vdir = ResolveVirtualDirectoryRebex(e.ResultNode)
        Dim oldPhysicalPath = vdir.CombineWithPhysicalPath(e.OldNode.Path.StringPath)
        Dim newPhysicalPath = vdir.CombineWithPhysicalPath(e.ResultNode.Path.StringPath)

        Select Case Misc.Server.GetCurrentOperatingSystem
            Case SolneZa.SDK.Objects.OperatingSystem.Windows
                Try
                    Misc.Windows.SetFileOwner(newPhysicalPath, Misc.Windows.GetOwner(Path.GetDirectoryName(newPhysicalPath)).ToString)
                Catch
                End Try
            Case SolneZa.SDK.Objects.OperatingSystem.Linux
                If Not Misc.Linux.IsRoot Then Exit Select
                Try
                    Misc.Linux.SetFileOwnerAutoDetect(newPhysicalPath)
                Catch
                End Try
            Case Else
                Throw New NotImplementedException(Misc.Server.GetCurrentOperatingSystem.ToString)
        End Select

        If e.ResultNode.IsFile Then
            LogManager.WriteUserActivity("Rebex Server - SFTP", ResolveVirtualDirectoryUsernameRebex(e.ResultNode), ResolveVirtualDirectoryClientIpRebex(e.ResultNode), $"{oldPhysicalPath} -> {newPhysicalPath}", "Move file")
        Else
            LogManager.WriteUserActivity("Rebex Server - SFTP", ResolveVirtualDirectoryUsernameRebex(e.ResultNode), ResolveVirtualDirectoryClientIpRebex(e.ResultNode), $"{oldPhysicalPath} -> {newPhysicalPath}", "Move directory")
        End If
    End Sub

    Private Sub Client_CopyPreview(ByVal sender As Object, ByVal e As Rebex.IO.FileSystem.Notifications.PreviewCopyMoveEventArgs)
        Console.WriteLine("Client_CopyPreview")
        Throw New NotImplementedException()
    End Sub

    Private Sub Client_CopyCompleted(ByVal sender As Object, ByVal e As Rebex.IO.FileSystem.Notifications.CopyMoveCompletedEventArgs)
        Console.WriteLine("Client_CopyCompleted")
        Throw New NotImplementedException()
    End Sub

    ''' <summary>
    ''' Bridges queued file events to the integration layer.
    ''' </summary>
    Private NotInheritable Class FileEventWorker
        ''' <summary>
        ''' Runs on a pool thread, and state must be a FileEventInfo. Every exception is logged
        ''' here, so none escapes the pool thread.
        ''' </summary>
        Public Shared Sub CallEvent(state As Object)
            Try
                Dim args As New IntegrationEventArgs(New Object() {CType(state, FileEventInfo)})
                args.Command = "FileEvent"
                ' Sends the FileEvent command for this server's cached record, with the
                ' FileEventInfo as its only argument.
                IntegrationManager.ExecuteCommand(SolneZa.SDK.Objects.Server.GetServerFromCache(MonitorConfiguration.ThisServerId), args)
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        End Sub
    End Class

#End Region

End Class
