' Runs an FTP/FTPS server as a service managed by a monitor. Initialize stores the monitor proxy
' and an XmlField of settings. Start copies those settings into the FTP component, starts
' listening, and can start a second IPv6 instance of the same class. Stop closes the sessions and
' the listener. While running, the component raises events that this class handles: connections
' are tracked in SessionInfos by the connection's hash code, Authenticate checks the monitor
' account or a user record with optional time-based two-step codes, ApplyVirtualDirectories builds
' each session's directory map, and a TLS certificate is loaded or generated on the first
' handshake and then reused.
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Threading
Imports CleverComponents.InetSuite
Imports SolneZa.FtpServer.ModuleApi
Imports SolneZa.Helper.TwoFactor
Imports SolneZa.Interfaces.Logging
Imports SolneZa.Interfaces.Server
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Integration
Imports SolneZa.SDK.Mail
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Misc.uPnP
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Proxies
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.VirtualFileSystem


Public Class ServiceV2
    Implements IMonitorService

    ''' <summary>
    ''' True only for the companion that Start creates on a non-IPv6 instance. It makes Start set
    ''' UseIpV6 and skip the bind address and passive host, and it stops Start and Stop from writing
    ''' their log lines a second time.
    ''' </summary>
    Public Property IpV6Instance As Boolean = False

    ''' <summary>
    ''' Holds the IPv6 companion that this instance creates in Start, despite the name; the non-IPv6
    ''' instance stops it in Stop. It stays Nothing when enable_ipv6 is off, and on the companion
    ''' itself.
    ''' </summary>
    Private Property ParentInstance As ServiceV2 = Nothing

    ''' <summary>
    ''' The whole argument array from Initialize, kept so the companion is initialized with the very
    ''' same objects. Both instances therefore share one settings XmlField, and a value one Start
    ''' writes back, such as the forced use_tls, is seen by the other.
    ''' </summary>
    Private _monitorArgs() As Object = Nothing

    ''' <summary>
    ''' Per-session download limit read in Start from max_download (default 0). Authenticate copies
    ''' it into SessionInfo when the flags below allow it.
    ''' </summary>
    Public Property MaxUpload As Integer = 0

    Public Property MaxDownload As Integer = 0

    ''' <summary>
    ''' When set, the trusted monitor account also receives the speed limits; otherwise it gets none
    ''' assigned.
    ''' </summary>
    Public Property ApplySpeedLimitsInternal As Boolean = False

    ''' <summary>
    ''' When set, admin users also receive the limits; non-admin users always receive them.
    ''' </summary>
    Public Property ApplySpeedLimitsAdmins As Boolean = False

    ''' <summary>
    ''' Turned on in Start from the FtpServerDebug app setting; it controls logging of commands,
    ''' replies and component errors.
    ''' </summary>
    Private _isDebugEnabled As Boolean = False

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to this component. It is created once with
    ''' the object, so a Stop and Start reuse the same component.
    ''' </summary>
    Private WithEvents _ftpServer As CleverComponents.InetSuite.FtpServer = New CleverComponents.InetSuite.FtpServer()

    ''' <summary>
    ''' Monitor proxy from Initialize; only its Name is used here, in log messages.
    ''' </summary>
    Private _serviceInfo As MonitorServiceProxy

    Private _status As ServiceStatus = ServiceStatus.Unknown

    ''' <summary>
    ''' Live sessions keyed by the FTP connection's GetHashCode. ConnectionAccepted adds the entry,
    ''' Authenticate fills in its flags, limits and virtual directories, and ConnectionClosed or
    ''' Stop closes and removes it. The connection events and Stop lock the dictionary itself.
    ''' </summary>
    Public Property SessionInfos As Dictionary(Of Integer, SessionInfo) = New Dictionary(Of Integer, SessionInfo)()

    ''' <summary>
    ''' Created in Start with a reference to this service; its VirtualRoot becomes the root
    ''' directory of every account that is authorized.
    ''' </summary>
    Private _virtualFileHandler As VirtualFileHandlerV2

    ''' <summary>
    ''' Settings read by Start. On Windows, Start may write use_tls back into this object.
    ''' </summary>
    Private _databaseArgs As XmlField

    ''' <summary>
    ''' Filled by the GetCertificate handler on its first call. Once the store holds an item, later
    ''' handshakes reuse Items(0) without touching disk.
    ''' </summary>
    Private _certs As CertificateStore = New CertificateStore()

    ''' <summary>
    ''' Marker that splits an FTP password into the account password and a two-step code.
    ''' Authenticate splits at the last occurrence, so "pw&lt;TCA-G-Auth&gt;123456" gives the
    ''' password "pw" and the code "123456".
    ''' </summary>
    Private _twoFactorLoginDivider As String = "<TCA-G-Auth>"

    ''' <summary>
    ''' Set in Start only when this server supports and allows direct transfers and has a hostname.
    ''' While it is Nothing, GetCertificate does not run the external key tool.
    ''' </summary>
    Private _directFileTransferHostname As String = Nothing

    Public ReadOnly Property ConfigurationKey As String Implements IMonitorService.ConfigurationKey
        Get
            Return "FTPServerV2"
        End Get
    End Property

    Public ReadOnly Property Status As ServiceStatus Implements IMonitorService.Status
        Get
            Return _status
        End Get
    End Property

    ''' <summary>
    ''' Expects at least two arguments: the monitor proxy first and the settings XmlField second.
    ''' The whole array is kept for the IPv6 companion. No other setup happens here; Start does the
    ''' work.
    ''' </summary>
    Public Sub Initialize(ByVal ParamArray args() As Object) Implements IMonitorService.Initialize
        _monitorArgs = args
        _serviceInfo = CType(args(0), MonitorServiceProxy)
        _databaseArgs = CType(args(1), XmlField)
    End Sub

    Public Sub Start() Implements IMonitorService.Start
        ' Records whether this call opened the thread's database connection, so the Finally closes
        ' only a connection this call created.
        Dim createdDatabaseManager As Boolean = False

        Try
            'initialize the database connection
            createdDatabaseManager = DatabaseManager.CreateDatabaseManagerForThread()
            ' Marks the calling thread as a background thread, so it does not keep the process
            ' alive on its own.
            Thread.CurrentThread.IsBackground = True

            If MonitorConfiguration.ThisServer.SupportsDirectFileTransfer AndAlso
               MonitorConfiguration.ThisServer.AllowDirectFileTransfer AndAlso Not [String].IsNullOrEmpty(MonitorConfiguration.ThisServer.DirectFileTransferHostname) Then
                _directFileTransferHostname = MonitorConfiguration.ThisServer.DirectFileTransferHostname
            End If

            ' A disabled service reports Running but never configures or starts the listener and
            ' creates no IPv6 companion. The Finally still releases the database connection.
            If CBool(_databaseArgs.GetValue("disabled", False)) Then
                _status = ServiceStatus.Running
                LogManager.Write("The " & _serviceInfo.Name & " service is disabled on this server.", LogType.Information)
                Return
            Else
                LogManager.Write("Initializing the " & _serviceInfo.Name & " service...", LogType.Information)
            End If

            _status = ServiceStatus.Starting

            ' Debug logging is on only when the FtpServerDebug app setting equals "true" in any
            ' letter case. A missing or empty setting leaves it off.
            If Not String.IsNullOrEmpty(Utility.AppSettings("FtpServerDebug")) Then
                _isDebugEnabled = Utility.AppSettings("FtpServerDebug").ToLower().Equals("true")
            End If

            Dim bindAddress As String = CStr(_databaseArgs.GetValue("bind_address"))
            ' An empty or missing bind_address makes the server listen on all IPv4 interfaces.
            If String.IsNullOrEmpty(bindAddress) Then
                bindAddress = "0.0.0.0"
            End If

            ' This value is replaced further down, where the timeout is converted to milliseconds.
            _ftpServer.SessionTimeOut = CInt(_databaseArgs.GetValue("general_timeout", 300))
            MaxDownload = CInt(_databaseArgs.GetValue("max_download", 0))
            MaxUpload = CInt(_databaseArgs.GetValue("max_upload", 0))
            ApplySpeedLimitsInternal = CBool(_databaseArgs.GetValue("apply_speed_limits_internal", False))
            ApplySpeedLimitsAdmins = CBool(_databaseArgs.GetValue("apply_speed_limits_admins", False))

            _ftpServer.ServerName = CStr(_databaseArgs.GetValue("server_name", "SolneZa2 Secure File Server V2 with KeyPoint.net"))

            ' A new handler is created on every Start, so a restart gets a fresh handler bound to
            ' this instance.
            _virtualFileHandler = New VirtualFileHandlerV2(Me)
            _ftpServer.CharSet = "UTF-8"
            ' Any listing style other than the exact text "Unix Style Listing" selects DOS-style
            ' listings.
            If _databaseArgs.GetValue("DirListingStyle", "Unix Style Listing").ToString() = "Unix Style Listing" Then
                _ftpServer.DirListingStyle = DirListingStyle.UnixStyle
            Else
                _ftpServer.DirListingStyle = DirListingStyle.DosStyle
            End If

            ' The IPv6 companion neither binds to the configured IPv4 address nor advertises the
            ' public passive IP; only the non-IPv6 instance sets these.
            If IpV6Instance Then
                _ftpServer.UseIpV6 = True
            Else
                _ftpServer.LocalBinding = bindAddress
                _ftpServer.PassiveHost = _databaseArgs.GetValue("general_public_ip", String.Empty).ToString()
            End If

            ' Defaults are control port 8821 and a data port range of 0 to 0 when
            ' general_data_port_begin and general_data_port_end are unset.
            _ftpServer.Port = DirectCast(_databaseArgs.GetValue("bind_port", 8821), Integer)
            _ftpServer.DataPortBegin = CInt(_databaseArgs.GetValue("general_data_port_begin", 0))
            _ftpServer.DataPortEnd = CInt(_databaseArgs.GetValue("general_data_port_end", 0))

            ' The component gets no root directory and no anonymous access. Accounts get their
            ' root from the virtual file handler in Authenticate.
            _ftpServer.RootDir = Nothing
            _ftpServer.AllowAnonymousAccess = False

            ' Path matching ignores case only on Windows.
            _ftpServer.CaseInsensitive = SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Windows

            If SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Windows Then
                'TLS will be enabled by default for all windows servers! No exceptions!
                If CInt(_databaseArgs.GetValue("use_tls", SecureFtpMode.Tls)) = SecureFtpMode.None Then
                    ' After this write, the use_tls value read on the next line is never None on
                    ' Windows.
                    _databaseArgs.SetValue("use_tls", SecureFtpMode.Tls)
                End If
                _ftpServer.UseTls = CInt(_databaseArgs.GetValue("use_tls", 0))
                ' Enables TLS 1.0, 1.1 and 1.2 and allows client renegotiation.
                _ftpServer.TlsFlags = Sspi.TlsFlags.Tls10 Or Sspi.TlsFlags.Tls11 _
                                     Or Sspi.TlsFlags.Tls12 Or Sspi.TlsFlags.ClientRenegotiation
            Else
                ' On any other operating system TLS is off, whatever use_tls holds.
                _ftpServer.UseTls = ServerTlsMode.None
            End If
            ' Allows server-to-server transfers (FXP).
            _ftpServer.UseFxp = True
            ' The timeout is general_timeout in seconds times 1000, so 300 gives 300000 ms. A
            ' configured 0 gives 0, which is replaced by Integer.MaxValue so idle sessions do not
            ' time out in practice.
            _ftpServer.SessionTimeOut = IIf(CInt(_databaseArgs.GetValue("general_timeout", 300)) * 1000 = 0, Integer.MaxValue, CInt(_databaseArgs.GetValue("general_timeout", 300)) * 1000)

            ' The batch size is raised to at least 3145728 bytes. A configured 1048576 becomes
            ' 3145728, while 4194304 is kept.
            Dim batchSize As Integer = CInt(_databaseArgs.GetValue("general_batchsize", 3145728))
            If batchSize < 3145728 Then
                batchSize = 3145728
            End If
            _ftpServer.BatchSize = batchSize

            ' The listener starts before the TLS label, uPnP and the companion are handled. If it
            ' fails, all of these are skipped and the Catch sets StartError.
            _ftpServer.Start()
            Dim currentmode As String = Nothing
            ' Builds only the suffix of the listening log line. For any other mode value it stays
            ' Nothing, which the & operator joins as empty text.
            Select Case _ftpServer.UseTls
                Case ServerTlsMode.None
                    currentmode = [String].Empty
                Case ServerTlsMode.Explicit
                    currentmode = "- Explicit "
                Case ServerTlsMode.Implicit
                    currentmode = "- Implicit "
                Case ServerTlsMode.Both
                    currentmode = "- Both "
            End Select

            ' The handlers are attached before discovery starts, so they are in place when
            ' discovery raises its events; Stop detaches the same handlers.
            If MonitorConfiguration.ThisServer.uPnPPortForwardingEnabled Then
                'When the device is discovered, call the method that creates the corresponding mapping
                AddHandler uPnP.DeviceFound, AddressOf Me.PortMapping
                'Once the mapping is created (or verified), call the method that verifies it
                AddHandler uPnP.VerifyForwardedPorts, AddressOf Me.VerifyPortMapping
                'Starts the discovery process
                uPnP.StartDiscovery()
            End If

            ' Clears the last console line before the listening message is written.
            ConsoleUtilities.ClearLastLine()

            ' Only a non-IPv6 instance creates the companion, so this never recurses. The
            ' companion shares the same monitor and database arguments and is started before
            ' this instance reports Running.
            If CBool(_databaseArgs.GetValue("enable_ipv6", False)) And IpV6Instance = False Then
                ParentInstance = New ServiceV2()
                ParentInstance.IpV6Instance = True
                ParentInstance.Initialize(_monitorArgs)
                ParentInstance.Start()
            End If

            ' Only the non-IPv6 instance logs the port, so a dual-stack setup writes a single
            ' line.
            If IpV6Instance = False Then
                LogManager.Write("The " & _serviceInfo.Name & " service is listening on port " & CStr(_ftpServer.Port) & " " & currentmode, LogType.Information)
            End If
            ' Running is set only after the companion's Start returns. The companion catches its
            ' own failures in its Start, so they do not change this instance's status.
            _status = ServiceStatus.Running
        Catch ex As Exception
            ' Any exception up to this point leaves the status at StartError and is written to the
            ' log.
            _status = ServiceStatus.StartError
            LogManager.WriteError(ex)
        Finally
            If createdDatabaseManager Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Handler for uPnP device discovery. It forwards the control port and only the first data
    ''' port, each to the same internal port number.
    ''' </summary>
    Private Sub PortMapping(ByVal sender As Object, ByVal e As EventArgs)
        'Creates a mapping between the external and internal ports
        uPnP.CreatePortMap(IpProtocol.TCP, _ftpServer.Port, _ftpServer.Port)
        uPnP.CreatePortMap(IpProtocol.TCP, _ftpServer.DataPortBegin, _ftpServer.DataPortBegin)
    End Sub

    ''' <summary>
    ''' Handler for the uPnP verify event. It checks the same two ports that PortMapping forwarded.
    ''' </summary>
    Private Sub VerifyPortMapping(ByVal sender As Object, ByVal e As EventArgs)
        'Verifies that the port is open and listening on our machine
        uPnP.VerifyForwardedPort(IpProtocol.TCP, _ftpServer.Port, _ftpServer.Port)
        uPnP.VerifyForwardedPort(IpProtocol.TCP, _ftpServer.DataPortBegin, _ftpServer.DataPortBegin)
    End Sub

    ''' <summary>
    ''' Runs on both instances. Only the non-IPv6 one stops its companion, sets Disabled and logs,
    ''' so after a normal stop the companion's status stays Stopping.
    ''' </summary>
    Public Sub [Stop]() Implements IMonitorService.Stop
        Try
            If IpV6Instance = False Then
                LogManager.Write("Shutting down the " & _serviceInfo.Name & " service...", LogType.Information)
            End If
            _status = ServiceStatus.Stopping
            ' Removes the same two mappings that PortMapping created.
            If MonitorConfiguration.ThisServer.uPnPPortForwardingEnabled Then
                'Stops the discovery process
                uPnP.StopDiscovery()
                RemoveHandler uPnP.DeviceFound, AddressOf Me.PortMapping
                RemoveHandler uPnP.VerifyForwardedPorts, AddressOf Me.VerifyPortMapping
                'Removes the mapping when the service stops
                uPnP.DeletePortMap(IpProtocol.TCP, _ftpServer.Port, _ftpServer.Port)
                uPnP.DeletePortMap(IpProtocol.TCP, _ftpServer.DataPortBegin, _ftpServer.DataPortBegin)
            End If

            Try
                ' The keys are copied first because removing entries while enumerating
                ' Dictionary.Keys throws. A session that fails to close is skipped, and the
                ' loop goes on to the next one. The lock is the one ConnectionClosed takes, so a
                ' closing session's handler sees either its live entry or none.
                SyncLock SessionInfos
                    For Each hash As Integer In New List(Of Integer)(SessionInfos.Keys)
                        Try
                            SessionInfos(hash).Close()
                            SessionInfos(hash) = Nothing
                            SessionInfos.Remove(hash)
                        Catch

                        End Try
                    Next
                End SyncLock

                ' The listener is stopped after the sessions are cleared, inside the same inner
                ' Try, so a failure here is ignored and shutdown carries on.
                _ftpServer.Stop()
            Catch
            End Try

            If IpV6Instance = False Then
                If ParentInstance IsNot Nothing Then
                    ParentInstance.Stop()
                End If

                ' Disabled is set only here, on the non-IPv6 instance, after its companion has
                ' been stopped.
                _status = ServiceStatus.Disabled
                ConsoleUtilities.ClearLastLine()
                LogManager.Write("The " & _serviceInfo.Name & " service has shut down.", LogType.Information)
            End If
        Catch ex As Exception
            ' A failure during shutdown is also reported as StartError.
            _status = ServiceStatus.StartError
            LogManager.WriteError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the status changes. The listener keeps accepting connections, and Authenticate refuses
    ''' logins while the status is Paused.
    ''' </summary>
    Public Sub Pause() Implements IMonitorService.Pause
        _status = ServiceStatus.Paused
        LogManager.Write("The " & _serviceInfo.Name & " service is no longer accepting connections.", LogType.Information)
    End Sub

    Public Sub [Resume]() Implements IMonitorService.Resume
        ' Has no effect unless the service is Paused, so it cannot move a stopped or failed
        ' service to Running.
        If _status = ServiceStatus.Paused Then
            _status = ServiceStatus.Running
            LogManager.Write("The " & _serviceInfo.Name & " service is now accepting connections.", LogType.Information)
        End If
    End Sub

    Public Sub Restart() Implements IMonitorService.Restart
        ' Stop runs from Running or Paused (a paused server still listens). Start runs in every case.
        If _status = ServiceStatus.Running OrElse _status = ServiceStatus.Paused Then
            [Stop]()
        End If
        Start()
    End Sub

    Public ReadOnly Property FtpServer As CleverComponents.InetSuite.FtpServer
        Get
            Return _ftpServer
        End Get
    End Property

    ''' <summary>
    ''' Decides each login. It rejects while paused or for banned IPs, accepts the configured
    ''' monitor account from trusted IPs, and otherwise finds a user by name or by a unique email.
    ''' It then checks login rules, password, two-step code and demo mode, then FTP permission and
    ''' suspension, runs the login hook and maps virtual directories. Every early Return leaves
    ''' IsAuthorized False.
    ''' </summary>
    Private Sub ftpServer_Authenticate(ByVal sender As Object, ByVal e As FtpAuthenticateEventArgs) Handles _ftpServer.Authenticate
        Dim password As String = Nothing
        Dim createdDatabaseManager As Boolean = False
        Try
            ' The password is copied because the two-step branch strips the code from this local
            ' copy, while e.Password keeps the text as sent.
            password = e.Password
            ' Marks the event handled and rejected up front, so any early Return or thrown
            ' exception leaves the session unauthorized.
            e.Handled = True
            e.IsAuthorized = False

            If Status = ServiceStatus.Paused Then
                SendMessage("Sorry, the system is temporarily not accepting new connections.", e.Connection)
                Return
            End If

            ' This method has no Catch, so this exception passes to the FTP component after the
            ' Finally runs.
            If Network.IsBannedIp(e.Connection.PeerIP) Then
                Throw New Exception("Your connection was rejected.")
            End If
            ' Opens a thread database connection only if the thread has none; the Finally closes
            ' it only in that case.
            createdDatabaseManager = DatabaseManager.CreateDatabaseManagerForThread()
            Dim db As DatabaseManager = DatabaseManager.CreateDatabaseManager()
            db.EnableQueryCache = True

            ' ConnectionAccepted has normally added the entry already; this adds one for a
            ' connection that reaches authentication without it.
            If Not SessionInfos.ContainsKey(e.Connection.GetHashCode()) Then
                SessionInfos.Add(e.Connection.GetHashCode(), New SessionInfo(e.Connection))
            End If

            ' The monitor account needs the exact login, the exact password and a trusted IP. A
            ' wrong password or an untrusted IP is logged as a warning and then falls through to
            ' the normal user lookup below instead of returning.
            If e.UserName = MonitorConfiguration.ThisServer.MonitorLogin Then
                If e.Password = MonitorConfiguration.ThisServer.MonitorPassword Then
                    If SolneZa.SDK.Misc.Server.IsTrustedIp(e.Connection.PeerIP) Then
                        ' IsSystemAccount has to be set before ApplyVirtualDirectories below,
                        ' so the override blacklist is skipped for the monitor account.
                        SessionInfos(e.Connection.GetHashCode()).IsSystemAccount = True
                        e.IsAuthorized = True
                        ' The monitor account gets full permissions rooted at the virtual root.
                        ' Its directory list comes from the module command of a new, blank User,
                        ' keyed by the connection IP.
                        Dim cultem As FtpUserAccountItem = New FtpUserAccountItem(e.UserName, password, e.UserName, _virtualFileHandler.VirtualRoot, FtpServerPermissions.All)
                        e.Account = cultem
                        Dim response As CommandResponseList = New User().ExecuteModuleCommand("GetVirtualDirectories", e.Connection.IP.ToString())
                        ApplyVirtualDirectories(response, e)
                        If ApplySpeedLimitsInternal = True Then
                            SessionInfos(e.Connection.GetHashCode()).DownloadLimit = MaxDownload
                            SessionInfos(e.Connection.GetHashCode()).UploadLimit = MaxUpload
                        End If
                        Return
                    Else
                        LogManager.Write(String.Format("User connected from untrusted IP ""{0}"" using monitor account ""{1}""", e.Connection.PeerIP, e.UserName), LogType.Warning)
                    End If
                Else
                    LogManager.Write(String.Format("Rejected connection using monitor account ""{1}""", password, e.UserName, e.Connection.PeerIP), LogType.Warning)
                End If
            End If

            Dim lu As User = Nothing
            ' Lookup by email succeeds only when exactly one user has that address. Zero or
            ' several matches leave lu Nothing, and the login is rejected as unknown.
            If User.IsValidUserName(e.UserName) Then
                lu = User.GetUserByUserName(e.UserName)
            ElseIf User.IsValidEmail(e.UserName) Then
                Dim users As ObjectList = User.GetUsersByEmail(e.UserName)
                If users.Count = 1 Then
                    lu = CType(users(0), User)
                End If
            End If

            'is login information is valid
            If lu IsNot Nothing Then
                Dim securityConfig As SecurityConfig = New SecurityConfig()
                Dim validatedTwoFactorLogin As Boolean = False
                Dim twoFactorLoginFailureReason As String = String.Empty
                ' The two-step check applies only when the user requires it both in general and
                ' for FTP; otherwise the code check counts as passed.
                If lu.RequiresTwoStepVerification And lu.FtpRequiresTwoStepVerification Then
                    'Check for half auth
                    Dim knownIP As Boolean = lu.LastLoginIp = e.Connection.PeerIP.ToString()
                    ' A known IP with the skip option passes without a code, and the password is
                    ' then compared exactly as sent.
                    If knownIP And lu.FtpSkipTwoStepVerificationIfKnownIp Then
                        validatedTwoFactorLogin = True
                    ElseIf Not (password.IndexOf(_twoFactorLoginDivider) = -1) And Not password.EndsWith(_twoFactorLoginDivider) Then
                        'Check for full auth
                        Dim providedOneTimePad As String = password.Substring(password.LastIndexOf(_twoFactorLoginDivider) + _twoFactorLoginDivider.Length)
                        ' The full form needs the divider followed by at least one character. Text
                        ' after the last divider is the code and text before it is the password,
                        ' so a divider inside the password itself is kept. The code is checked
                        ' against the user's secret with the TimeBasedOneTimePassword helper,
                        ' passing 1 as its last argument.
                        password = password.Substring(0, password.LastIndexOf(_twoFactorLoginDivider))
                        validatedTwoFactorLogin = TimeBasedOneTimePassword.IsValid(lu.TwoStepVerificationSecret, providedOneTimePad, 1)
                    ElseIf Not knownIP And lu.FtpSkipTwoStepVerificationIfKnownIp Then
                        ' Reached only for an unknown IP with the skip option and no usable code.
                        ' When the skip option is off and no code is given, no branch matches, so
                        ' the check stays failed with an empty reason and the generic disconnect
                        ' message is logged.
                        If password.IndexOf(_twoFactorLoginDivider) = -1 Then
                            'No OTP (One-Time Pad), two factor needed
                            twoFactorLoginFailureReason = String.Format("Two-step verification code required for login from unknown IP ""{0}""", e.Connection.PeerIP.ToString())
                        Else
                            'No OTP (One-Time Pad), two factor needed
                            twoFactorLoginFailureReason = String.Format("Empty two-step verification code supplied for login from unknown IP ""{0}""", e.Connection.PeerIP.ToString())
                        End If
                    End If
                Else
                    validatedTwoFactorLogin = True
                End If

                ' Login rules from SecurityConfig are checked before the password. A refusal
                ' counts as an invalid login for the IP and returns without a log entry and
                ' without calling the login hook.
                If Not securityConfig.IsAllowedToLogin(lu, e.Connection.PeerIP.ToString()) Then
                    Network.RegisterInvalidLogin(e.Connection.PeerIP.ToString())
                    Return
                End If

                ' All three must hold: the password matches, the two-step check passed, and the
                ' account is not in demo mode, so demo accounts never log in over FTP. And
                ' evaluates both sides.
                If lu.ComparePassword(password) And validatedTwoFactorLogin And Not lu.DemoMode Then
                    ' Records this IP and time; the known-IP test above compares against this IP
                    ' on the next login.
                    lu.SetLastLogin(e.Connection.PeerIP.ToString(), Now)
                    Network.RegisterValidLogin(e.Connection.PeerIP.ToString())
                    e.IsAuthorized = True
                    ' The account is named by the numeric user id rather than the user name and
                    ' has full permissions at the virtual root. The checks below can still reset
                    ' the authorization.
                    e.Account = New FtpUserAccountItem(CStr(lu.UserId), lu.Password, lu.FullName, _virtualFileHandler.VirtualRoot, FtpServerPermissions.All)

                    If lu.UserType <> UserType.Admin Then
                        Cache.ClearCache("AutoLogin")

                        ' Non-admin users need the FTPServerV2 permission at level 2, the same key
                        ' as ConfigurationKey; admins skip this check.
                        If Not SecurityManager.UserHasPermission(lu.UserId, "FTPServerV2", 2) Then
                            e.IsAuthorized = False
                            SendMessage("Your account has not been configured to use the hosting service via FTP.", e.Connection)
                            LogManager.WriteToLog(String.Empty,
                                                      String.Format(
                                                          "Rejected automatic login for user ""{0}"" via {1} from ""{2}"" because they do not have FTP access",
                                                          lu.UserName, "FTP", e.Connection.PeerIP),
                                                      True, LogType.Security,
                                                      String.Format("TypeTryingToAutoLogin", LogType.Security.ToString().ToLower()))

                            Return
                        End If
                    End If

                    ' Suspension is checked after the password, so a suspended user with the right
                    ' password has the last login and the valid login recorded before being turned
                    ' away.
                    If lu.Status = UserStatus.Suspended Then
                        e.IsAuthorized = False
                        SendMessage("Your account has been suspended.", e.Connection)
                        LogManager.WriteToLog(String.Empty,
                                                      String.Format("Rejected automatic login for user ""{0}"" via {1} from ""{2}"" because their account is suspended.",
                                                                    lu.UserName, "FTP", e.Connection.PeerIP),
                                                      True, LogType.Security, String.Format("TypeTryingToAutoLogin", LogType.Security.ToString().ToLower()))
                        Return
                    End If

                    'Trigger virtualserver refresh because we are about to check the FTP web space via VirtualFileHandlerV2
                    Try
                        ' The hook runs with True for a successful login. If it throws, the login
                        ' is refused and the error text is sent to the client.
                        lu.ExecuteModuleCommand("user_login", e.Connection.PeerIP, True)
                    Catch ex As Exception
                        e.IsAuthorized = False
                        SendMessage("Failed to initialize virtual directories: " & ex.Message, e.Connection)
                        LogManager.WriteToLog(String.Empty,
                                                      String.Format("Failed to initialize virtual directories for automatic login for user ""{0}"": {1} via {2} from ""{3}""",
                                                                    lu.UserName, ex.Message, "FTP", e.Connection.PeerIP),
                                                      True, LogType.Security, String.Format("TypeTryingToAutoLogin", LogType.Security.ToString().ToLower()))
                        Return
                    End Try

                    ' Directories come from the same user's module command. A Nothing result, or
                    ' no directory that exists on disk, makes ApplyVirtualDirectories refuse the
                    ' login.
                    Dim virtualDirectories As CommandResponseList = lu.ExecuteModuleCommand("GetVirtualDirectories", e.Connection.PeerIP)
                    ' Must be set before ApplyVirtualDirectories, which reads
                    ' IsFileServerAccount to decide whether the override file applies to this
                    ' session.
                    SessionInfos(e.Connection.GetHashCode()).IsFileServerAccount = SecurityManager.RoleHasPermission(lu.RoleId, "folder_manager", 28)

                    ApplyVirtualDirectories(virtualDirectories, e)

                    ' Non-admin users always get the limits; admins get them only when
                    ' ApplySpeedLimitsAdmins is set.
                    If (ApplySpeedLimitsAdmins = True And lu.UserType = UserType.Admin) Or (lu.UserType <> UserType.Admin) Then
                        SessionInfos(e.Connection.GetHashCode()).DownloadLimit = MaxDownload
                        SessionInfos(e.Connection.GetHashCode()).UploadLimit = MaxUpload
                    End If

                    LogManager.WriteToLog(String.Empty,
                                          String.Format("User ""{0}"" logged in via {1} from ""{2}""",
                                                        lu.UserName, "FTP", e.Connection.PeerIP),
                                          True, LogType.Security, String.Format("TypeTryingToAutoLogin", LogType.Login.ToString().ToLower()))
                Else
                    ' Failure path for a known user: it counts an invalid login for the IP, runs
                    ' the login hook with False, and logs either the specific two-step reason or a
                    ' generic disconnect.
                    Network.RegisterInvalidLogin(e.Connection.PeerIP.ToString())
                    lu.ExecuteModuleCommand("user_login", e.Connection.PeerIP, False)
                    If String.IsNullOrEmpty(twoFactorLoginFailureReason) Then
                        LogManager.WriteToLog(String.Empty,
                                                  String.Format("User ""{0}"" via {1} forced to disconnect from ""{2}""",
                                                                lu.UserName, "FTP", e.Connection.PeerIP),
                                                  True, LogType.Security, String.Format("TypeTryingToAutoLogin", LogType.Security.ToString().ToLower()))
                    Else
                        LogManager.WriteToLog(String.Empty,
                                              twoFactorLoginFailureReason, True, LogType.Security, String.Format("TypeTryingToAutoLogin", LogType.Security.ToString().ToLower()))
                    End If

                End If

            Else
                ' Unknown user name or ambiguous email: the login is counted as invalid for the
                ' IP, then a throwaway User carrying the given name runs the same failed-login
                ' hook.
                Network.RegisterInvalidLogin(e.Connection.PeerIP.ToString())

                lu = New User()
                Try
                    ' Any exception from assigning the name is ignored, so the hook still runs.
                    lu.UserName = e.UserName
                Catch
                End Try
                lu.ExecuteModuleCommand("user_login", e.Connection.PeerIP, False)

                LogManager.WriteToLog(String.Empty,
                                      String.Format("User ""{0}"" via {1} forced to disconnect from ""{2}""",
                                                    e.UserName, "FTP", e.Connection.PeerIP),
                                      True, LogType.Security, String.Format("TypeTryingToAutoLogin", LogType.Security.ToString().ToLower()))

            End If

        Finally
            If createdDatabaseManager Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Builds the session's virtual directory collection from module responses. Only OK responses
    ''' with data are used, only directories whose root path exists on disk are added, and each gets
    ''' file and subdirectory permissions from its AdditionalPermissions. For sessions that are
    ''' neither system nor file-server accounts, an override file can add executable restrictions
    ''' and a read-deny blacklist. Expects the session entry to exist already.
    ''' </summary>
    Private Sub ApplyVirtualDirectories(value As CommandResponseList, e As FtpAuthenticateEventArgs)
        Dim sessionKey As Integer = e.Connection.GetHashCode()

        ' A Nothing response refuses the login and sends the invalid-login message.
        If value Is Nothing Then
            e.IsAuthorized = False
            HandleInvalidLogin(e.UserName, e.Connection)
            Return
        End If
        Dim vdirCol As New VirtualDirectories()

        Dim vdeny As Boolean = False
        Dim LinuxRestrictExe As Boolean = False
        Dim ServiceRestrictExe As Boolean = False
        Dim vdenyfor As String
        Dim vDenyPermSet As VirtualDirectorySecurity = Nothing

        ' The override file is read on every login from a path relative to the current directory.
        ' It applies only to sessions that Authenticate did not flag as system or file-server
        ' accounts.
        If File.Exists("SecurityConfig/OverridePopup") And Not SessionInfos(sessionKey).IsSystemAccount And Not SessionInfos(sessionKey).IsFileServerAccount Then
            Dim VDX2 As New XmlField()
            VDX2.LoadFromFile("SecurityConfig/OverridePopup")
            ' The Linux executable restriction takes effect only when running on Linux, even if
            ' the file turns it on.
            LinuxRestrictExe = CBool(VDX2.GetValue("RestrictLinuxExe", False)) And SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Linux
            ServiceRestrictExe = CBool(VDX2.GetValue("RestrictServiceExe", False))
            vdenyfor = CStr(VDX2.GetValue("Blacklist", String.Empty))
            ' A non-empty Blacklist becomes one extra File-type entry with mode None and the
            ' ReadFile permission, using the blacklist text as its filters.
            If Not String.IsNullOrEmpty(vdenyfor) Then
                vdeny = True
                vDenyPermSet = New VirtualDirectorySecurity()
                vDenyPermSet.PermissionMode = PermissionMode.None
                vDenyPermSet.Permissions = SolneZa.SDK.VirtualFileSystem.Permission.ReadFile
                vDenyPermSet.PermissionType = SolneZa.SDK.VirtualFileSystem.PermissionType.File
                vDenyPermSet.Filters = vdenyfor
            End If
        End If

        For Each valuePermission As CommandResponse In value
            If valuePermission.ReturnStatus = ReturnStatus.OK And valuePermission.ReturnData IsNot Nothing Then
                Dim virtualDirs As VirtualDirectorySecurity() = CType(valuePermission.ReturnData, VirtualDirectorySecurity())
                For Each virtualDir As VirtualDirectorySecurity In virtualDirs
                    If Directory.Exists(virtualDir.RootPhysicalPath) Then
                        ' Add returns the new item's index, which is used here to fetch the
                        ' VirtualDirectory just created.
                        Dim vdirObj As VirtualDirectory = CType(vdirCol(vdirCol.Add(SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem(), virtualDir.RootPhysicalPath, virtualDir.RealPhysicalPath, virtualDir.Permissions, virtualDir.VirtualDirectoryName, virtualDir.RelativeExecutable, virtualDir.Attributes, virtualDir.DisableSymlinkCheck)), VirtualDirectory)
                        vdirObj.RestrictLinuxExe = LinuxRestrictExe
                        vdirObj.RestrictServiceExe = ServiceRestrictExe

                        If vdeny = True Then
                            ' Appends the blacklist entry as the last element. A Nothing array
                            ' becomes one element, and an array of 2 grows to 3 with index 2 set.
                            ' This changes the array inside the response object itself.
                            If virtualDir.AdditionalPermissions Is Nothing Then
                                ReDim virtualDir.AdditionalPermissions(0)
                            Else
                                ReDim Preserve virtualDir.AdditionalPermissions(virtualDir.AdditionalPermissions.Length)
                            End If
                            virtualDir.AdditionalPermissions(virtualDir.AdditionalPermissions.Length - 1) = vDenyPermSet
                        End If

                        If virtualDir.AdditionalPermissions IsNot Nothing Then
                            For Each additionalVirtualDir As VirtualDirectorySecurity In virtualDir.AdditionalPermissions
                                ' Filters that are Nothing, empty or only white space are skipped;
                                ' TrimEnd with an empty char array trims white space.
                                If additionalVirtualDir.Filters IsNot Nothing AndAlso
                    Not additionalVirtualDir.Filters.TrimEnd(New Char() {}).Equals(String.Empty) Then
                                    Select Case additionalVirtualDir.PermissionType
                                        Case SolneZa.SDK.VirtualFileSystem.PermissionType.File, SolneZa.SDK.VirtualFileSystem.PermissionType.FilePath
                                            ' Filters are separated by semicolons. File-type
                                            ' entries pass the pattern as given. FilePath-type
                                            ' entries are combined with the directory's physical
                                            ' path.
                                            For Each filter As [String] In additionalVirtualDir.Filters.Split(";"c)
                                                ' For example, "*.exe; *.bat ;" yields "*.exe" and
                                                ' "*.bat", and the empty piece after the last
                                                ' semicolon is dropped.
                                                filter = filter.Trim()
                                                If filter <> [String].Empty Then
                                                    If additionalVirtualDir.PermissionType = SolneZa.SDK.VirtualFileSystem.PermissionType.File Then
                                                        vdirObj.SetFilePermissions(filter, additionalVirtualDir.Permissions)
                                                    Else
                                                        ' Path.Combine returns the filter unchanged when it
                                                        ' is an absolute path, so only relative filters are
                                                        ' placed under the directory.
                                                        vdirObj.SetFilePermissions(Path.Combine(vdirObj.PhysicalPath, filter), additionalVirtualDir.Permissions)
                                                    End If
                                                End If
                                            Next
                                        Case SolneZa.SDK.VirtualFileSystem.PermissionType.SubDirectoryPath
                                            ' SubDirectoryPath entries are likewise semicolon separated
                                            ' and resolved against the physical path.
                                            For Each subDirectory As [String] In additionalVirtualDir.Filters.Split(";"c)
                                                subDirectory = subDirectory.Trim()
                                                If subDirectory <> [String].Empty Then
                                                    vdirObj.SetSubDirectoryPermissions(Path.Combine(vdirObj.PhysicalPath, subDirectory), additionalVirtualDir.Permissions)
                                                End If
                                            Next
                                    End Select
                                End If
                            Next
                        End If
                    End If
                Next
            End If
        Next

        ' Reached when every response failed, had no data, or named only root paths that do not
        ' exist.
        If vdirCol.Count = 0 Then
            'no virtual directories mapped
            e.IsAuthorized = False
            HandleInvalidLogin(e.UserName, e.Connection)
            Return
        End If

        ' Stored only on success, so a refused login does not replace the session's VirtualDirs.
        SessionInfos(sessionKey).VirtualDirs = vdirCol
    End Sub

    ''' <summary>
    ''' Adds one session entry per accepted connection, keyed by its hash code, under the same lock
    ''' that Stop and ConnectionClosed use.
    ''' </summary>
    Private Sub ftpServer_ConnectionAccepted(ByVal sender As Object, ByVal e As ConnectionEventArgs) Handles _ftpServer.ConnectionAccepted
        SyncLock SessionInfos
            SessionInfos.Add(e.Connection.GetHashCode(), New SessionInfo(e.Connection))
        End SyncLock
    End Sub

    ''' <summary>
    ''' Closes and forgets the session. A connection with no entry, for example one that Stop
    ''' already removed, is ignored.
    ''' </summary>
    Private Sub ftpServer_ConnectionClosed(ByVal sender As Object, ByVal e As ConnectionEventArgs) Handles _ftpServer.ConnectionClosed
        SyncLock SessionInfos
            Dim hash As Integer = e.Connection.GetHashCode()
            'Service stopping removes the sessions under this same lock
            If SessionInfos.ContainsKey(hash) Then
                SessionInfos(hash).Close()
                SessionInfos(hash) = Nothing
                SessionInfos.Remove(hash)
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Supplies the TLS certificate for a handshake. On the first call it refreshes files, discards
    ''' expired ones, and imports or generates a certificate. Any exception in that work is caught
    ''' and replaced by a newly generated self-signed certificate. Every call ends by handing
    ''' Items(0) to the component and marking the event handled.
    ''' </summary>
    Private Sub ftpServer_GetCertificate(sender As Object, e As GetCertificateEventArgs) Handles _ftpServer.GetCertificate

        Try
            ' Certificates are loaded once and then reused. Any later handshake skips straight
            ' to Items(0). The order of preference is default.crt, then solneza.crt, then
            ' solneza.pfx, and otherwise a newly generated certificate.
            If _certs.Items.Count = 0 Then
                'Try our best to get a valid security certificate.
                If File.Exists("solneza.key") Then
                    ' solneza.key is removed before the tool runs.
                    File.Delete("solneza.key")
                End If
                ' The external key tool runs only on Windows NT-family systems and only when Start
                ' found a direct-transfer hostname. It receives the hostname and a base file name
                ' as arguments, and the handshake waits until it exits. If it fails to run, the
                ' error is logged and loading continues.
                If Environment.OSVersion.Platform = PlatformID.Win32NT And Not String.IsNullOrEmpty(_directFileTransferHostname) Then
                    Try
                        Dim certProcess As Process = New Process()
                        Try
                            certProcess.StartInfo.FileName = "TCAgentKeyReader.exe"
                            certProcess.StartInfo.Arguments = String.Format(" {0} solneza", _directFileTransferHostname)
                            certProcess.StartInfo.WorkingDirectory = Directory.GetCurrentDirectory()
                            certProcess.Start()
                            certProcess.WaitForExit()
                        Finally
                            If certProcess IsNot Nothing Then
                                CType(certProcess, IDisposable).Dispose()
                            End If
                        End Try
                    Catch ex As Exception
                        LogManager.WriteError(New Exception("Error while trying to run TCAgentKeyReader.", ex))
                    End Try
                End If
                ' An expired .crt is deleted. Unless the company name is still the placeholder, a
                ' new self-signed certificate for the company name plus .net is then created,
                ' saved to the .crt and added to the store directly.
                If File.Exists("solneza.crt") Then
                    Dim gcacert As System.Security.Cryptography.X509Certificates.X509Certificate = Nothing
                    gcacert = X509Certificate.CreateFromCertFile("solneza.crt")

                    Dim gcacerti As X509Certificate2 = New X509Certificate2(gcacert)

                    ' DateTime.Compare above 0 means the current time is later than NotAfter, so
                    ' the certificate has expired.
                    If DateTime.Compare(DateTime.UtcNow, gcacerti.NotAfter) > 0 Then
                        File.Delete(Path.GetFullPath("solneza.crt"))
                    End If

                    If Not File.Exists("solneza.crt") Then
                        Dim companyInfo As CompanyInfo = New CompanyInfo()
                        ' With the placeholder company name, no certificate is created here.
                        ' Loading then falls back to solneza.pfx or generation below.
                        If companyInfo.CompanyName <> "Unknown Company" Then
                            Dim certificate As Certificate = _certs.CreateSelfSigned([String].Format("{0}.net", companyInfo.CompanyName), 0)
                            _certs.ExportToPFX(certificate, Path.GetFullPath("solneza.crt"), String.Empty)
                            _certs.Items.Add(certificate)
                        End If
                    End If
                End If

                ' default.crt is only checked for expiry here; an expired one is deleted so the
                ' chain below skips it.
                If File.Exists("default.crt") Then
                    'Make sure the default certificate is not expired, if so delete it
                    Dim defcert As System.Security.Cryptography.X509Certificates.X509Certificate = Nothing
                    defcert = X509Certificate.CreateFromCertFile("default.crt")

                    Dim defcerti As X509Certificate2 = New X509Certificate2(defcert)

                    If DateTime.Compare(DateTime.UtcNow, defcerti.NotAfter) > 0 Then
                        File.Delete(Path.GetFullPath("default.crt"))
                    End If
                End If
                If File.Exists("default.crt") Then
                    ' Files are read with ImportFromPFX and an empty password, so the .crt files
                    ' here must hold PFX data, which is what ExportToPFX writes.
                    _certs.ImportFromPFX(Path.GetFullPath("default.crt"), String.Empty)
                Else
                    If File.Exists("solneza.crt") Then
                        _certs.ImportFromPFX(Path.GetFullPath("solneza.crt"), String.Empty)
                    Else
                        If File.Exists("solneza.pfx") Then
                            Dim defcert As System.Security.Cryptography.X509Certificates.X509Certificate = Nothing
                            defcert = X509Certificate.CreateFromCertFile(Path.GetFullPath("solneza.pfx"))

                            Dim defcerti As X509Certificate2 = New X509Certificate2(defcert)

                            ' An expired .pfx is deleted, and the throw sends control to the
                            ' Catch, which generates a new default.net certificate and saves it in
                            ' its place.
                            If DateTime.Compare(DateTime.UtcNow, defcerti.NotAfter) > 0 Then
                                File.Delete(Path.GetFullPath("solneza.pfx"))
                                Throw New Exception("Encrypted File Transfer Service Certificate is expired, recreating it.")
                            End If
                            _certs.ImportFromPFX(Path.GetFullPath("solneza.pfx"), String.Empty)
                        Else
                            'We failed to get the advanced cert, and we need to create a self signed cert

                            'Lets delete the items from the certificate collection
                            _certs.Items.Clear()

                            'Lets generate the self signed certificates for secure FTP
                            Dim certificate As Certificate = _certs.CreateSelfSigned("default.net", 0)
                            ' The basic default.net certificate is saved as the .pfx and added
                            ' first, so it is Items(0) for this handshake if nothing below throws.
                            _certs.ExportToPFX(certificate, Path.GetFullPath("solneza.pfx"), String.Empty)
                            _certs.Items.Add(certificate)

                            'Check if user just installed SolneZa
                            Dim companyInfo As CompanyInfo = New CompanyInfo()
                            ' The exception thrown here goes to the Catch below, which clears the
                            ' store and generates a new default.net certificate.
                            If companyInfo.CompanyName = "Unknown Company" Then
                                'Prevent issuing self signed cert with subject "Unknown"
                                'Client will be expected to receive error during connection attempt and display
                                'connection error to user
                                'We will re-evaluate when Company Information has been filled in via the CMS.
                                Throw New Exception("Cannot generate proper certificate; you must fill in your Company Information first.")
                            End If

                            'Create the new self signed cert for the C/S agreement cert
                            Dim bettercert As Certificate = _certs.CreateSelfSigned([String].Format("{0}.net", companyInfo.CompanyName), 0)
                            ' A second certificate named after the company is saved as the .crt,
                            ' so a later load with an empty store imports it before the .pfx. For
                            ' this handshake, Items(0) is still the default.net certificate.
                            _certs.ExportToPFX(bettercert, Path.GetFullPath("solneza.crt"), String.Empty)
                            _certs.Items.Add(bettercert)
                        End If
                    End If
                End If
            End If
        Catch 'If any unforeseen exception is thrown, let's regenerate to be safe
            'Lets delete the items from the certificate collection
            _certs.Items.Clear()

            'Lets generate the self signed certificates for secure FTP
            Dim certificate As Certificate = _certs.CreateSelfSigned("default.net", 0)
            ' The fallback overwrites the .pfx each time it runs.
            _certs.ExportToPFX(certificate, Path.GetFullPath("solneza.pfx"), String.Empty)
            _certs.Items.Add(certificate)

        End Try

        ' Always the first item, whichever path filled the store.
        e.Certificate = _certs.Items(0)
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Component errors are logged only in debug mode; otherwise they are dropped.
    ''' </summary>
    Private Sub ftpServer_ServerError(ByVal sender As Object, ByVal e As ServerErrorEventArgs) Handles _ftpServer.ServerError
        If _isDebugEnabled Then
            LogManager.WriteError(e.Exception)
        End If
    End Sub

    Private Sub HandleInvalidLogin(ByVal userName As String, ByVal connection As FtpCommandConnection)
        SendMessage(String.Format("Invalid login attempt for {0}.", userName), connection)
    End Sub

    Public Sub SendMessage(ByVal message As String, ByVal connection As FtpCommandConnection)
        ' Adds CR LF and writes the text directly to the control connection in the system's
        ' default encoding. Login refusals and status messages use this.
        message += Chr(13) + Chr(10)
        Dim m As MemoryStream = New MemoryStream(Encoding.[Default].GetBytes(message))
        connection.WriteData(m)
    End Sub

    Private Sub ftpServer_CommandReceived(ByVal sender As Object, ByVal e As TcpCommandEventArgs) Handles _ftpServer.CommandReceived
        If _isDebugEnabled Then
            ' PASS lines are matched in any letter case and logged without their argument, which
            ' keeps passwords and two-step codes out of this debug log.
            If e.CommandParams.RawCommand.StartsWith("PASS ", StringComparison.InvariantCultureIgnoreCase) Then
                LogManager.WriteDebug("Received FTP command: PASS (password omitted)")
            Else
                LogManager.WriteDebug("Received FTP command: " + e.CommandParams.RawCommand)
            End If
        End If
    End Sub

    Private Sub ftpServer_ResponseSent(ByVal sender As Object, ByVal e As TcpResponseEventArgs) Handles _ftpServer.ResponseSent
        ' Replies are logged only in debug mode, and only when the component supplies a response
        ' text.
        If _isDebugEnabled Then
            If e.Response IsNot Nothing Then
                LogManager.WriteDebug("Sent FTP reply: " + e.Response)
            End If
        End If
    End Sub

End Class
