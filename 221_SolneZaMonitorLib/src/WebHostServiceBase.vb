' Runs a monitored web site either inside this process, with the SolneZa.WebServer.Server hosted
' on a background thread, or as external FastCGI worker processes under Mono. Initialize binds the
' component and realm, Start picks a path through StartWebServer, and Stop (and Restart when
' Running) tears it down through StopWebServer. Worker processes are tracked by pid lock files,
' and dead workers are relaunched from those files: by ProcessExited outside run-once mode, or by
' a 3-second timer in ProcessTimeElapsed within it. All paths share _status, which the restart
' logic reads, and the protected fields that subclasses set before Start, such as _webRoot,
' _virtualDir and _requireAuthentication.
Imports System.IO
Imports System.Threading
Imports SolneZa.WebServer
Imports System.Security.Principal
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Misc
Imports System.Timers
Imports System.Web

''' <summary>
''' Subclasses fill the protected fields before Start. With _setStatusManually True the start paths
''' leave _status alone, so the subclass decides when to report Running or StartError.
''' </summary>
Public Class WebHostServiceBase
    Implements Interfaces.Server.IMonitorService

    ''' <summary>
    ''' The service starts with no alternate identity, so StartWebServerWindows skips
    ''' SetWindowsIdentity until SetIdentity is called.
    ''' </summary>
    Public Sub New()
        _identity.HasIdentity = False
        _identity.Domain = String.Empty
        _identity.User = String.Empty
        _identity.Password = String.Empty
    End Sub

    ''' <summary>
    ''' Declared WithEvents so Authenticate and ProcessErrored attach to whichever server instance
    ''' is assigned. It stays Nothing on the worker-process paths, and StopWebServer uses that to
    ''' choose its branch.
    ''' </summary>
    Private WithEvents _myServer As SolneZa.WebServer.Server
    ''' <summary>
    ''' Runs _myServer.Start. StopWebServer joins it after stopping the server.
    ''' </summary>
    Private _serverThread As Thread
    Protected _thisComponent As ServerEnabledComponent
    Protected _status As Interfaces.Server.ServiceStatus = Interfaces.Server.ServiceStatus.Unknown

    Protected _webRoot As String
    Protected _requireAuthentication As Boolean = False
    Protected _realm As String = "SolneZa"
    Protected _virtualDir As String = "/"
    ''' <summary>
    ''' Applied only to the in-process server thread, not to worker processes.
    ''' </summary>
    Protected _priority As ThreadPriority = ThreadPriority.Normal
    ''' <summary>
    ''' Assigned in StartWebServerWindows once the port is chosen. On Unix, StopWebServer kills
    ''' whatever process the lookup finds on this port. It keeps its default of 0 if that method
    ''' never ran and no subclass set it.
    ''' </summary>
    Protected _standardPort As Integer
    ''' <summary>
    ''' Empty when bound to all addresses, otherwise the primary IP.
    ''' </summary>
    Protected _ip As String
    Protected _setStatusManually As Boolean = False
    ''' <summary>
    ''' {0} takes the component name, in this message and the error message below.
    ''' </summary>
    Protected _startedMessage As String = "{0} started."
    Protected _startedErrorMessage As String = "There was an error starting {0}."

    ''' <summary>
    ''' Set once the single-worker Linux path runs. StopWebServer then kills the pid in LockFile
    ''' when neither HA mode nor an in-process server applies.
    ''' </summary>
    Private _setRebootOnFailure As Boolean = False
    ''' <summary>
    ''' Turns True when a worker prints "Listening on port: ", which switches on stdout logging.
    ''' StopWebServer clears it.
    ''' </summary>
    Private _haveStarted As Boolean = False

    ''' <summary>
    ''' Only the single-worker path assigns this field. Because it is WithEvents, each new Process
    ''' gets the stdout, stderr and exit handlers. HA instances get the same handlers through
    ''' AddHandler in StartFastCgi.
    ''' </summary>
    Private WithEvents _webProcess As Process
    ''' <summary>
    ''' Replaced by a new 3000 ms timer whenever run-once mode is armed. Reassigning the WithEvents
    ''' field moves the Elapsed handler to the new timer, and Stop stops whichever timer is current.
    ''' </summary>
    Private WithEvents _timer As New System.Timers.Timer
    Private _fastCgiIp As String = ""
    ''' <summary>
    ''' Holds the pid of the single Linux worker. It is read when that worker is cleaned up, stopped
    ''' and watched.
    ''' </summary>
    Private _lockFile As String = ""
    ''' <summary>
    ''' A composite format whose {0} is the instance number. For example, "fcgi{0}.pid" gives
    ''' "fcgi2.pid" for instance 2.
    ''' </summary>
    Private _fastCgiLockFileFormat As String = ""

    Private _isMvc As Boolean = False

    Private _isAspx As Boolean = False

    Public Const FastCgiStartPort As Integer = 1

    Private _fastCgiHaProxy As Boolean = False
    ''' <summary>
    ''' Overwritten from SOLNEZA_FASTCGI_INSTANCES. Every HA loop runs from 1 To this value.
    ''' </summary>
    Private _fastCgiInstances As Integer = 1
    ''' <summary>
    ''' These two fields are filled only in HA mode, copied from the same-named locals in
    ''' StartWebServerLinux. StartFastCgi and later relaunches reuse them, so every instance runs
    ''' the same command.
    ''' </summary>
    Private fastcgiPath As String = Nothing
    Private fastcgiArgs As String = Nothing

    ''' <summary>
    ''' Substituted as {0} into the HA argument text by StartFastCgi, and shown in the HA restart
    ''' log lines.
    ''' </summary>
    Public Property FastCgiIp As String
        Get
            Return _fastCgiIp
        End Get
        Set(value As String)
            _fastCgiIp = value
        End Set
    End Property

    Public Property LockFile As String
        Get
            Return _lockFile
        End Get
        Set(value As String)
            _lockFile = value
        End Set
    End Property

    Public Property FastCgiLockFileFormat As String
        Get
            Return _fastCgiLockFileFormat
        End Get
        Set(value As String)
            _fastCgiLockFileFormat = value
        End Set
    End Property

    ''' <summary>
    ''' Selects the MVC command lines in StartWebServerLinux and makes Start skip the hotfix search.
    ''' </summary>
    Public Property IsMVC() As Boolean
        Get
            Return _isMvc
        End Get
        Set(value As Boolean)
            _isMvc = value
        End Set
    End Property

    ''' <summary>
    ''' Consulted only in HA mode, and only when IsMVC is False.
    ''' </summary>
    Public Property IsAspx As Boolean
        Get
            Return _isAspx
        End Get
        Set(value As Boolean)
            _isAspx = value
        End Set
    End Property

    Private _identity As Credentials

    Private Structure Credentials
        Public HasIdentity As Boolean
        Public User As String
        Public Password As String
        Public Domain As String
    End Structure

    ''' <summary>
    ''' Applied only on Windows, by StartWebServerWindows. A failed switch is logged as a warning,
    ''' and the server then starts under the current account.
    ''' </summary>
    Public Sub SetIdentity(user As String, password As String, domain As String)
        _identity.User = user
        _identity.Password = password
        _identity.Domain = domain
        _identity.HasIdentity = True
    End Sub

    Public ReadOnly Property ConfigurationKey As String Implements Interfaces.Server.IMonitorService.ConfigurationKey
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Status As Interfaces.Server.ServiceStatus Implements Interfaces.Server.IMonitorService.Status
        Get
            Return _status
        End Get
    End Property

    ''' <summary>
    ''' args(0) must be a ServerEnabledComponent. An empty array throws IndexOutOfRangeException,
    ''' and any other type throws InvalidCastException. The realm becomes the component's name,
    ''' replacing the "SolneZa" default.
    ''' </summary>
    Public Overridable Sub Initialize(ByVal ParamArray args As Object()) Implements Interfaces.Server.IMonitorService.Initialize
        _thisComponent = DirectCast(args(0), ServerEnabledComponent)
        _realm = _thisComponent.Name
    End Sub

    ''' <summary>
    ''' An empty web root reports Running without running any server. A Nothing web root throws
    ''' on Equals and ends in the Catch with StartError status.
    ''' </summary>
    Public Overridable Sub Start() Implements Interfaces.Server.IMonitorService.Start
        Try
            If _webRoot.Equals(String.Empty) Then
                _status = Interfaces.Server.ServiceStatus.Running
                Exit Sub
            End If

            ' Before the server starts, hotfix files are searched in the top level of
            ' <webRoot>/hotfix, except for MVC sites.
            If (Not Me.IsMVC) Then
                Monitor.InvokeFileSearchHook(Path.Combine(_webRoot, "hotfix"), SearchOption.TopDirectoryOnly)
            End If

            LogManager.Write("Starting " & _thisComponent.Name & "." & vbNewLine, Interfaces.Logging.LogType.Information)
            ' Starting remains until a start path sets Running or StartError. With
            ' _setStatusManually True it can stay Starting after a successful start.
            _status = Interfaces.Server.ServiceStatus.Starting
            ' For a non-Nothing root this is always true here, since the empty case has already
            ' returned.
            If Not String.IsNullOrEmpty(_webRoot) Then
                StartWebServer()
            End If

        Catch ex As Exception
            ' Every start failure ends here, including the server exception rethrown by
            ' StartWebServerWindows, so Start itself never throws.
            _status = Interfaces.Server.ServiceStatus.StartError
            LogManager.WriteError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hosts the site in-process. It picks the HTTP port, builds the server with an optional HTTPS
    ''' prefix, applies the identity, starts the server on a background thread, and blocks until it
    ''' reports Started or Errored. This path is used off Mono, and also under Mono whenever
    ''' authentication is required.
    ''' </summary>
    Private Sub StartWebServerWindows()
        ' IIf evaluates both arms and returns Object, hence the ToString. "*" binds every address.
        Dim bindAddress As String = IIf(MonitorConfiguration.ThisServer.BindAllIps, "*", MonitorConfiguration.ThisServer.PrimaryIp).ToString()
        Dim standardPort As Integer = MonitorConfiguration.ThisServer.StandardPort


        ' On Unix without authentication, the port is 8080 unless SOLNEZA_PORT holds a number.
        ' With authentication it is the configured standard port.
        If Misc.Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Linux Then
            If _requireAuthentication Then
                standardPort = MonitorConfiguration.ThisServer.StandardPort
            Else
                standardPort = 8080
                Dim set80varStr As String = Environment.GetEnvironmentVariable("SOLNEZA_PORT")
                If Not String.IsNullOrEmpty(set80varStr) Then
                    If IsNumeric(set80varStr) Then
                        standardPort = CInt(set80varStr)
                    End If
                End If

            End If

        End If

        If standardPort > 0 Then
            ' The web root is made a full path, so a relative root resolves against the current
            ' directory at start time.
            _myServer = New SolneZa.WebServer.Server("http://" & bindAddress, standardPort, _virtualDir, Path.GetFullPath(_webRoot), SolneZa.WebServer.Server.DefaultDefaultDocuments, SolneZa.WebServer.Server.DefaultRestrictedDirs, _requireAuthentication, _realm)

            ' On Unix without authentication, HTTPS comes only from SOLNEZA_SECURE_PORT. A
            ' non-numeric value there makes CInt throw.
            If (Misc.Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Windows) Or _requireAuthentication Then
                ' On Windows, or with authentication, HTTPS is added only when the configured
                ' SecurePort is positive.
                If MonitorConfiguration.ThisServer.SecurePort > 0 Then
                    _myServer.AddPrefix("https://" & bindAddress, MonitorConfiguration.ThisServer.SecurePort, _virtualDir)
                End If
            ElseIf (Misc.Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Linux And Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("SOLNEZA_SECURE_PORT"))) Then

                Dim secureport As Integer = CInt(Environment.GetEnvironmentVariable("SOLNEZA_SECURE_PORT"))

                If secureport > 0 Then
                    _myServer.AddPrefix("https://" & bindAddress, secureport, _virtualDir)
                End If
            End If

        Else
            _myServer = New SolneZa.WebServer.Server("https://" & bindAddress, MonitorConfiguration.ThisServer.SecurePort, _virtualDir, Path.GetFullPath(_webRoot), SolneZa.WebServer.Server.DefaultDefaultDocuments, SolneZa.WebServer.Server.DefaultRestrictedDirs, _requireAuthentication, _realm)
        End If


        ' And evaluates both sides. The identity is applied only on Windows, even when SetIdentity
        ' was called elsewhere.
        If _identity.HasIdentity And Misc.Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Windows Then
            If Not _myServer.SetWindowsIdentity(_identity.User, _identity.Password, _identity.Domain) Then
                LogManager.Write(String.Format("Could not change windows identity to {0}\{1}.", _identity.Domain, _identity.User), Interfaces.Logging.LogType.Warning)
            End If
        End If

        ' Start our thread
        _serverThread = New Thread(AddressOf _myServer.Start)
        ' A background thread does not keep the process alive on exit. StopWebServer still stops
        ' the server and joins this thread.
        _serverThread.Priority = _priority
        _serverThread.IsBackground = True
        _serverThread.Start()

        ' Recorded only after the thread has started. "*" is stored as an empty _ip.
        _ip = IIf(bindAddress = "*", "", bindAddress)
        _standardPort = standardPort
        ' Polls every 100 ms with no time limit. Or evaluates both flags on each round.
        Do
            Thread.Sleep(100)
        Loop While Not (_myServer.Started Or _myServer.Errored)

        ' Started wins if both flags are set.
        If _myServer.Started Then
            If Not _setStatusManually Then
                ConsoleUtilities.ClearLastLine()
                LogManager.Write(String.Format(_startedMessage, _thisComponent.Name), Interfaces.Logging.LogType.Information)
                _status = Interfaces.Server.ServiceStatus.Running
            End If
        Else
            ' The server's own start exception goes back to Start, whose Catch records StartError.
            Throw _myServer.StartException
        End If
    End Sub

    ''' <summary>
    ''' Launches the site as external Mono processes. Without authentication, it clears any stale
    ''' worker and then chooses a command line from: the Mono version; whether MonoFastCgi.exe
    ''' exists; SOLNEZA_SECURE_PORT; HA mode; IsMVC and IsAspx; and whether a sudo switch is needed.
    ''' It then starts either _fastCgiInstances HA instances or one worker. With authentication
    ''' required it hands off to StartWebServerWindows.
    ''' </summary>
    Private Sub StartWebServerLinux()
        ' These locals shadow the fields of the same name. Only the HA branch copies them into the
        ' fields.
        Dim fastcgiPath As String
        Dim fastcgiArgs As String
        ' Mono must be strictly newer than this version for the FastCGI command lines to be used.
        Dim monoVersion As New Version("4.8.0.472")

        Dim nobody As String = Environment.GetEnvironmentVariable("SOLNEZA_USER")
        ' nobody is also written into the single worker's USER variable and passed to GetUserHome
        ' for HOME.
        If nobody Is Nothing Then nobody = String.Empty
        ' createLockFile stays False, so the branch below depends only on _requireAuthentication.
        Dim createLockFile As Boolean = False


        ' Only the text "true", in any letter case, turns HA mode on. Values such as "1" or "yes"
        ' leave it off.
        _fastCgiHaProxy = Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("SOLNEZA_FASTCGI_HA_PROXY")) AndAlso Environment.GetEnvironmentVariable("SOLNEZA_FASTCGI_HA_PROXY").ToLower.Equals("true") 'Convert Env_Var to boolean

        If (Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("SOLNEZA_FASTCGI_INSTANCES"))) Then
            If IsNumeric(Environment.GetEnvironmentVariable("SOLNEZA_FASTCGI_INSTANCES")) Then
                _fastCgiInstances = CInt(Environment.GetEnvironmentVariable("SOLNEZA_FASTCGI_INSTANCES")) 'Set FASTCGI_INSTANCES Env_Var to integer
                ' Only negative values are reset. A value of 0 is kept, and every 1 To
                ' _fastCgiInstances loop then runs zero times, so HA mode launches no instances. A
                ' non-numeric value keeps the previous count, 1 at first.
                If _fastCgiInstances < 0 Then 'If set to less than Zero than set SolneZa_FastCGI_Instances to 1
                    _fastCgiInstances = 1
                End If
            End If
        End If
        If (Not _requireAuthentication) And Not createLockFile Then
            ' The worker runs through sudo -u whenever SOLNEZA_USER differs from the current
            ' identity name. That includes the case where the variable is unset, which turns
            ' it into an empty string.
            Dim isNotMonoUser As Boolean = Not nobody = WindowsIdentity.GetCurrent.Name 'This variable checks to see if we have runasuser set
            _setRebootOnFailure = True

            ' In HA mode this single lock file is left alone, and StartFastCgi cleans each
            ' instance's file instead. A pid gets kill -9 only when /proc/<pid> exists, and errors
            ' from the kill or the delete are swallowed.
            If System.IO.File.Exists(LockFile) And Not _fastCgiHaProxy Then
                Dim pid As String = FileSystem.ReadAllText(LockFile)
                Try
                    If Directory.Exists("/proc/" & pid) Then
                        Process.Start("kill", "-9 " & pid).WaitForExit()
                    End If
                    System.IO.File.Delete(LockFile)
                Catch

                End Try
            End If

            ' As root, the lock file is created beforehand and given to SOLNEZA_USER, the
            ' account the worker may run under.
            If Linux.IsRoot Then
                File.Create(LockFile).Close()
                Linux.SetFileOwner(LockFile, Environment.GetEnvironmentVariable("SOLNEZA_USER"))
            End If

            Dim secure_port As Integer = 0

            If (Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("SOLNEZA_SECURE_PORT"))) Then
                ' A set but non-numeric SOLNEZA_SECURE_PORT makes CInt throw, and Start then
                ' records Error.
                secure_port = CInt(Environment.GetEnvironmentVariable("SOLNEZA_SECURE_PORT"))
            End If

            If Utility.GetMonoVersion > monoVersion And (File.Exists("MonoFastCgi.exe") Or secure_port > 0 Or _fastCgiHaProxy) Then
                ' File.Copy without overwrite throws when the target exists, so the old copy is
                ' removed first.
                If File.Exists("fcgirunner.exe") Then
                    File.Delete("fcgirunner.exe")
                End If
                'copy mono fastcgi control.
                File.Copy("fcgi-control.exe", "fcgirunner.exe")

                ' As root, the copied runner and the worker binaries are handed to SOLNEZA_USER
                ' before they are made executable.
                If Linux.IsRoot Then
                    Linux.SetFileOwner("fcgirunner.exe", Environment.GetEnvironmentVariable("SOLNEZA_USER"))
                    Linux.SetFileOwner("MonoFastCgi.exe", Environment.GetEnvironmentVariable("SOLNEZA_USER"))
                    Linux.SetFileOwner("monoDispatch.exe", Environment.GetEnvironmentVariable("SOLNEZA_USER"))
                    Linux.SetFileOwner("TC_Fetch.exe", Environment.GetEnvironmentVariable("SOLNEZA_USER"))
                    Linux.SetFileOwner("lighttpd", Environment.GetEnvironmentVariable("SOLNEZA_USER"))
                End If

                If (Not Linux.IsExecutable("MonoFastCgi.exe")) Then
                    Linux.MakeExecutable("MonoFastCgi.exe")
                End If

                If (Not Linux.IsExecutable("monoDispatch.exe")) Then
                    Linux.MakeExecutable("monoDispatch.exe")
                End If

                If (Not Linux.IsExecutable("TC_Fetch.exe")) Then
                    Linux.MakeExecutable("TC_Fetch.exe")
                End If

                If (Not Linux.IsExecutable("lighttpd")) Then
                    Linux.MakeExecutable("lighttpd")
                End If

                ' IIf returns Object, which is converted implicitly to String here.
                Dim ipaddress As String = IIf(MonitorConfiguration.ThisServer.BindAllIps, "*", MonitorConfiguration.ThisServer.PrimaryIp)


                ' Six command shapes follow, three with sudo and three without. Each set covers
                ' MVC without HA, HA (dispatcher chosen by IsMVC, then IsAspx), and the plain
                ' runner with the site options.
                If isNotMonoUser Then
                    fastcgiPath = "sudo"
                    If (Not _fastCgiHaProxy) And IsMVC Then
                        ' For MVC without HA, the arguments are -u <user>, then the SOLNEZA_PORT
                        ' value, then -lockfile=<LockFile>. The direct variant below runs
                        ' /usr/bin/mono with the same two trailing values.
                        fastcgiArgs = String.Format("-u {0} {1} -lockfile={2}", nobody, Environment.GetEnvironmentVariable("SOLNEZA_PORT"), LockFile)
                    ElseIf _fastCgiHaProxy Then
                        If (IsMVC) Then
                            ' The app dir is the current directory with trailing slashes trimmed
                            ' and one "/" added back. For example, "/opt/site/" gives
                            ' "--appdir=/opt/site/".
                            fastcgiArgs = String.Format("-u {0} ./MonoFastCgi.exe --executable=./TC_Dispatch.exe --appdir={1}/ --applicationhost=/", nobody, Directory.GetCurrentDirectory.TrimEnd("/"c))
                        ElseIf (IsAspx) Then
                            fastcgiArgs = String.Format("-u {0} ./MonoFastCgi.exe --executable=./aspx_dispatch.exe --appdir={1}/ --applicationhost=/", nobody, Directory.GetCurrentDirectory.TrimEnd("/"c))
                        Else
                            fastcgiArgs = String.Format("-u {0} ./MonoFastCgi.exe --executable=./monoDispatch.exe --appdir={1}/ --applicationhost=/", nobody, Directory.GetCurrentDirectory.TrimEnd("/"c))
                        End If
                    Else
                        ' Example: user svc, bind to all addresses, SOLNEZA_PORT 9000 and no
                        ' secure port give "-u svc ./fcgirunner.exe --ip=* --port=9000 ...
                        ' --require-authentication=0 ... --websockets=0". The flag is always 0
                        ' because this whole branch runs only without authentication. --websockets
                        ' carries the secure port number.
                        fastcgiArgs = String.Format("-u {0} ./fcgirunner.exe --ip={1} --port={2} --virtual-dir=""{3}"" --realm=""{4}"" --root-dir=""{5}"" --require-authentication={6} --app-dir=""{7}"" --websockets={8}", nobody, ipaddress, Environment.GetEnvironmentVariable("SOLNEZA_PORT"), _virtualDir, _realm, _webRoot, (If(_requireAuthentication, 1, 0)), Directory.GetCurrentDirectory.TrimEnd("/"c), secure_port)
                    End If
                Else
                    If (Not _fastCgiHaProxy) And IsMVC Then
                        fastcgiPath = "/usr/bin/mono"
                        fastcgiArgs = String.Format("{0} -lockfile={1}", Environment.GetEnvironmentVariable("SOLNEZA_PORT"), LockFile)
                    ElseIf _fastCgiHaProxy Then
                        If IsMVC Then
                            ' Direct HA mode runs the dispatcher binary itself, with only
                            ' --applicationhost=/ as its arguments.
                            fastcgiPath = Path.GetFullPath("TC_Fetch.exe")
                        ElseIf IsAspx Then
                            fastcgiPath = Path.GetFullPath("lighttpd")
                        Else
                            fastcgiPath = Path.GetFullPath("monoDispatch.exe")
                        End If
                        fastcgiArgs = "--applicationhost=/"
                    Else
                        fastcgiPath = Path.GetFullPath("MonoFastCgi.exe")
                        ' The indexes start at {1}, so the user name passed as {0} does not appear
                        ' in the arguments. This line also has no --app-dir, unlike the sudo
                        ' runner line.
                        fastcgiArgs = String.Format("--ip={1} --port={2} --virtual-dir=""{3}"" --realm=""{4}"" --root-dir=""{5}"" --require-authentication={6} --websockets={7}", nobody, ipaddress, Environment.GetEnvironmentVariable("SOLNEZA_PORT"), _virtualDir, _realm, _webRoot, (If(_requireAuthentication, 1, 0)), secure_port)
                    End If
                End If

            Else
                If isNotMonoUser Then
                    fastcgiPath = "sudo"
                    ' SOLNEZA_MONO_PATH must be set. TrimEnd on Nothing throws, and Start's
                    ' Catch turns that into StartError status.
                    fastcgiArgs = String.Format("-u {0} {1} {2} {3} -app-dir={4} -lockfile={5}",
                             nobody,
                             Environment.GetEnvironmentVariable("SOLNEZA_MONO_PATH").TrimEnd("/"c),
                             Environment.GetEnvironmentVariable("SOLNEZA_PORT"),
                             _webRoot,
                             Directory.GetCurrentDirectory,
                             LockFile)
                Else
                    ' Without sudo, the mono path itself is the program. The format starts at {2},
                    ' so the user and the path are left out of the argument text.
                    fastcgiPath = String.Format("{0}", Environment.GetEnvironmentVariable("SOLNEZA_MONO_PATH").TrimEnd("/"c))
                    fastcgiArgs = String.Format("{2} {3} -app-dir={4} -lockfile={5}",
                             nobody,
                             Environment.GetEnvironmentVariable("SOLNEZA_MONO_PATH").TrimEnd("/"c),
                             Environment.GetEnvironmentVariable("SOLNEZA_PORT"),
                             _webRoot,
                             Directory.GetCurrentDirectory,
                             LockFile)
                End If
            End If

            ' In HA mode the command is kept in the fields, and each instance is launched through
            ' StartFastCgi, which formats the arguments per instance.
            If _fastCgiHaProxy Then
                Me.fastcgiPath = fastcgiPath
                Me.fastcgiArgs = fastcgiArgs


                For i As Integer = 1 To _fastCgiInstances
                    StartFastCgi(i)
                Next

                ' Running is reported once the loop finishes, even if some instance's
                ' Process.Start returned False, because StartFastCgi reports nothing back.
                If Not _setStatusManually Then
                    ConsoleUtilities.ClearLastLine()
                    LogManager.Write(String.Format(_startedMessage, _thisComponent.Name), Interfaces.Logging.LogType.Information)
                    _status = Interfaces.Server.ServiceStatus.Running
                End If

                ' poll pid files, make sure they are running.
                If (Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("SOLNEZA_RUN_ONCE"))) Then
                    ' Run-once mode arms an auto-resetting 3000 ms watchdog that polls the lock
                    ' files through ProcessTimeElapsed.
                    If Environment.GetEnvironmentVariable("SOLNEZA_RUN_ONCE").ToLower.Equals("true") Then
                        _timer = New Timers.Timer(3000)
                        _timer.AutoReset = True
                        _timer.Enabled = True
                        _timer.Start()
                    End If
                End If
            Else
                ' Assigning the WithEvents field wires the stdout, stderr and exit handlers to
                ' this worker.
                _webProcess = New Process
                _webProcess.EnableRaisingEvents = True
                _webProcess.StartInfo.FileName = fastcgiPath
                _webProcess.StartInfo.Arguments = fastcgiArgs
                _webProcess.StartInfo.WorkingDirectory = Directory.GetCurrentDirectory
                _webProcess.StartInfo.UseShellExecute = False

                ' The current environment is copied key by key into the child's environment.
                For Each evar As DictionaryEntry In Environment.GetEnvironmentVariables
                    _webProcess.StartInfo.EnvironmentVariables(evar.Key) = evar.Value
                Next

                ' The current directory is appended to each search path. "/usr/lib" becomes
                ' "/usr/lib:<cwd>", and an unset variable gives ":<cwd>" because Format renders
                ' Nothing as empty.
                _webProcess.StartInfo.EnvironmentVariables("LD_LIBRARY_PATH") = String.Format("{0}:{1}", _webProcess.StartInfo.EnvironmentVariables("LD_LIBRARY_PATH"), Directory.GetCurrentDirectory)
                _webProcess.StartInfo.EnvironmentVariables("PKG_CONFIG_PATH") = String.Format("{0}:{1}", _webProcess.StartInfo.EnvironmentVariables("PKG_CONFIG_PATH"), Directory.GetCurrentDirectory)
                ' USER and HOME are set to SOLNEZA_USER, even when no sudo is used.
                _webProcess.StartInfo.EnvironmentVariables("USER") = nobody
                _webProcess.StartInfo.EnvironmentVariables("HOME") = Linux.GetUserHome(nobody)
                ' Both streams are redirected so they reach the log through the DataReceived
                ' handlers. The asynchronous reads are begun only after a successful Start.
                _webProcess.StartInfo.CreateNoWindow = True
                _webProcess.StartInfo.RedirectStandardOutput = True
                _webProcess.StartInfo.RedirectStandardError = True

                If _webProcess.Start Then
                    _webProcess.BeginErrorReadLine()
                    _webProcess.BeginOutputReadLine()

                    ' Running is reported after a fixed 500 ms without waiting for the worker
                    ' to listen. _haveStarted is set separately once "Listening on port: "
                    ' appears on stdout.
                    Thread.Sleep(500)

                    If Not _setStatusManually Then
                        ConsoleUtilities.ClearLastLine()
                        LogManager.Write(String.Format(_startedMessage, _thisComponent.Name), Interfaces.Logging.LogType.Information)
                        _status = Interfaces.Server.ServiceStatus.Running
                    End If

                    If (Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("SOLNEZA_RUN_ONCE"))) Then
                        If Environment.GetEnvironmentVariable("SOLNEZA_RUN_ONCE").ToLower.Equals("true") Then
                            _timer = New Timers.Timer(3000)
                            _timer.AutoReset = True
                            _timer.Enabled = True
                            _timer.Start()
                        End If
                    End If

                Else
                    ' A False return from Process.Start is logged at Information level. The
                    ' watchdog is still armed, so run-once mode keeps retrying.
                    LogManager.Write("There was an error starting Process.", Interfaces.Logging.LogType.Information)
                    If (Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("SOLNEZA_RUN_ONCE"))) Then
                        If Environment.GetEnvironmentVariable("SOLNEZA_RUN_ONCE").ToLower.Equals("true") Then
                            _timer = New Timers.Timer(3000)
                            _timer.AutoReset = True
                            _timer.Enabled = True
                            _timer.Start()
                        End If
                    End If
                    If Not _setStatusManually Then
                        ConsoleUtilities.ClearLastLine()
                        LogManager.Write(String.Format(_startedErrorMessage, _thisComponent.Name), Interfaces.Logging.LogType.Information)
                        _status = Interfaces.Server.ServiceStatus.StartError
                    End If
                End If
            End If

        Else
            StartWebServerWindows()
        End If
    End Sub

    ''' <summary>
    ''' Launches HA instance InstanceNumber from the shared fastcgiPath and fastcgiArgs, after
    ''' clearing whatever its lock file records. In the argument text, {0} takes FastCgiIp and {1}
    ''' takes the instance number. On a successful start the child's pid goes into that instance's
    ''' lock file, which StopWebServer, ProcessExited and ProcessTimeElapsed read later.
    ''' </summary>
    Private Sub StartFastCgi(ByVal InstanceNumber As Integer)
        ' This code keeps no reference to the Process beyond its handlers, and ProcessExited
        ' disposes it.
        With New Process()
            .EnableRaisingEvents = True
            AddHandler .ErrorDataReceived, AddressOf ProcessStdErrReceived
            AddHandler .OutputDataReceived, AddressOf ProcessStdOutReceived
            AddHandler .Exited, AddressOf ProcessExited

            .StartInfo.FileName = fastcgiPath
            .StartInfo.Arguments = String.Format(fastcgiArgs, FastCgiIp, InstanceNumber)
            .StartInfo.WorkingDirectory = Directory.GetCurrentDirectory()
            .StartInfo.UseShellExecute = False
            .StartInfo.CreateNoWindow = True
            .StartInfo.RedirectStandardOutput = True
            .StartInfo.RedirectStandardError = True

            For Each evar As DictionaryEntry In Environment.GetEnvironmentVariables()
                .StartInfo.EnvironmentVariables(evar.Key) = evar.Value
            Next

            .StartInfo.EnvironmentVariables("LD_LIBRARY_PATH") = String.Format("{0}:{1}",
                                                                               .StartInfo.EnvironmentVariables("LD_LIBRARY_PATH"),
                                                                               Directory.GetCurrentDirectory)
            .StartInfo.EnvironmentVariables("PKG_CONFIG_PATH") = String.Format("{0}:{1}",
                                                                               .StartInfo.EnvironmentVariables("PKG_CONFIG_PATH"),
                                                                               Directory.GetCurrentDirectory)
            ' USER and HOME come straight from SOLNEZA_USER, with no empty-string substitution as
            ' in StartWebServerLinux.
            .StartInfo.EnvironmentVariables("USER") = Environment.GetEnvironmentVariable("SOLNEZA_USER")
            .StartInfo.EnvironmentVariables("HOME") = Linux.GetUserHome(Environment.GetEnvironmentVariable("SOLNEZA_USER"))


            Dim lockFileName As String = String.Format(FastCgiLockFileFormat, InstanceNumber)

            If File.Exists(lockFileName) Then
                Dim pid As String = FileSystem.ReadAllText(lockFileName)
                Try
                    If Directory.Exists("/proc/" & pid) Then
                        Linux.KillProcessTree(CInt(pid))
                    End If
                    File.Delete(lockFileName)
                    Dim lostPID = Linux.GetProcessIdByIpAndPort("127.0.0.1", InstanceNumber)
                    If lostPID > 0 Then
                        Linux.KillProcessTree(lostPID)
                    End If
                Catch
                End Try
            End If

            ' If the process does not start, no lock file is written, so the watchdog treats the
            ' instance as dead on its next tick.
            If Not .Start() Then
                Return
            End If
            ' The pid is written before the output readers begin. The timer and ProcessExited
            ' check it against /proc.
            File.WriteAllText(lockFileName, CStr(.Id))
            .BeginErrorReadLine()
            .BeginOutputReadLine()
        End With
    End Sub

    ''' <summary>
    ''' Mono hosts go to StartWebServerLinux, which can still fall back to the in-process server.
    ''' Other runtimes always use StartWebServerWindows.
    ''' </summary>
    Protected Overridable Sub StartWebServer()
        If Utility.IsMonoEnvironment Then
            StartWebServerLinux()
        Else
            StartWebServerWindows()
        End If
    End Sub
    ''' <summary>
    ''' Shuts down whichever start path ran, checking in this order: HA instances from their lock
    ''' files, then the in-process server, then the single worker from LockFile. Afterwards, on Unix
    ''' outside HA mode, the process found on _standardPort gets kill -9. Cleanup errors are
    ''' swallowed.
    ''' </summary>
    Protected Overridable Sub StopWebServer()
        ' A web root of the literal text "%SERVERPATH%" skips the HA cleanup and falls through to
        ' the later branches.
        If _fastCgiHaProxy And Not _webRoot = "%SERVERPATH%" Then
            For i = 1 To _fastCgiInstances
                Dim lockFileName As String = String.Format(FastCgiLockFileFormat, i)
                If File.Exists(lockFileName) Then
                    Dim pid As String = FileSystem.ReadAllText(lockFileName)
                    Try
                        If Directory.Exists("/proc/" & pid) Then
                            Linux.KillProcessTree(CInt(pid))
                        End If
                        File.Delete(lockFileName)
                    Catch
                    End Try
                End If
            Next i
        ElseIf _myServer IsNot Nothing Then
            _myServer.Stop()
            ' Join waits until the thread running _myServer.Start returns, so the server has
            ' finished before Stop reports Stopped.
            _serverThread.Join()
            ConsoleUtilities.ClearLastLine()
        ElseIf _setRebootOnFailure Then
            ' Cleared so that a later worker's output stays unlogged until it prints its listening
            ' line again.
            _haveStarted = False
            If File.Exists(LockFile) Then
                Dim pid As String = FileSystem.ReadAllText(LockFile)
                Try
                    If Directory.Exists("/proc/" & pid) Then
                        Process.Start("kill", "-9 " & pid).WaitForExit()
                    End If
                    File.Delete(LockFile)
                Catch

                End Try
            End If
        End If

        ' And evaluates both sides. The port lookup uses "*", and it runs even after the
        ' in-process server has been stopped.
        If Environment.OSVersion.Platform = PlatformID.Unix And Not _fastCgiHaProxy Then
            Try
                Dim procid As Integer = Linux.GetProcessIdByIpAndPort("*", _standardPort)

                If procid > 0 Then
                    Process.Start("kill", "-9 " & procid).WaitForExit()
                End If

            Catch

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Status moves through Stopping to Stopped. An exception anywhere, including from _timer.Stop
    ''' or StopWebServer, leaves StartError and is logged rather than thrown.
    ''' </summary>
    Public Overridable Sub [Stop]() Implements Interfaces.Server.IMonitorService.[Stop]
        Try
            _status = Interfaces.Server.ServiceStatus.Stopping
            ' The run-once watchdog would start the stopped workers again; Start arms a new one.
            _timer.Stop()
            LogManager.Write("Stopping " & _thisComponent.Name & "." & vbNewLine, Interfaces.Logging.LogType.Information)
            StopWebServer()
            LogManager.Write("Stopped " & _thisComponent.Name & ".", Interfaces.Logging.LogType.Information)
            _status = Interfaces.Server.ServiceStatus.Stopped
        Catch ex As Exception
            _status = Interfaces.Server.ServiceStatus.StartError
            LogManager.WriteError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stop runs only from Running. From any other status, Start is called directly.
    ''' </summary>
    Public Sub Restart() Implements Interfaces.Server.IMonitorService.Restart
        If _status = Interfaces.Server.ServiceStatus.Running Then
            Me.Stop()
        End If

        Me.Start()
    End Sub

    ''' <summary>
    ''' Pause and Resume always throw NotImplementedException.
    ''' </summary>
    Public Sub Pause() Implements Interfaces.Server.IMonitorService.Pause
        Throw New NotImplementedException("This plugin does not support pausing.")
    End Sub

    Public Sub [Resume]() Implements Interfaces.Server.IMonitorService.[Resume]
        Throw New NotImplementedException("This plugin does not support resuming.")
    End Sub

    ''' <summary>
    ''' Empty in this class. A subclass overrides it to act on the server's Authenticate event,
    ''' which receives e ByRef.
    ''' </summary>
    Protected Overridable Sub Authenticate(sender As Object, ByRef e As AuthenticateEventArgs) Handles _myServer.Authenticate
    End Sub

    ''' <summary>
    ''' Errors raised by the in-process server are logged under the realm, which is the component
    ''' name after Initialize.
    ''' </summary>
    Private Sub ProcessErrored(sender As Object, e As ServerErrorEventArgs) Handles _myServer.Error
        LogManager.Write(_realm & " encountered an error: " & e.Exception.ToString(), Interfaces.Logging.LogType.Error)
    End Sub

    ''' <summary>
    ''' Stderr lines are always logged as warnings. The last callback, at end of stream, carries
    ''' Nothing as its data.
    ''' </summary>
    Private Sub ProcessStdErrReceived(sender As Object, e As DataReceivedEventArgs) Handles _webProcess.ErrorDataReceived
        LogManager.Write(e.Data, Interfaces.Logging.LogType.Warning)
    End Sub

    ''' <summary>
    ''' Stdout stays silent until a line starts with "Listening on port: ", unless debug is on. The
    ''' marker is tested after the logging check, so "Listening on port: 9000" itself is not logged
    ''' but the lines after it are. _haveStarted is shared, so in HA mode the first instance to
    ''' print the marker switches logging on for all of them.
    ''' </summary>
    Private Sub ProcessStdOutReceived(sender As Object, e As DataReceivedEventArgs) Handles _webProcess.OutputDataReceived
        If _haveStarted Or Utility.IsDebugEnabled Then
            LogManager.Write(e.Data, Interfaces.Logging.LogType.Information)
        End If

        If e.Data IsNot Nothing AndAlso e.Data.StartsWith("Listening on port: ") Then
            _haveStarted = True
        End If
    End Sub

    ''' <summary>
    ''' Fires for the single worker through WithEvents and for every HA instance through AddHandler.
    ''' The exited Process is disposed before any restart decision is made.
    ''' </summary>
    Private Sub ProcessExited(sender As Object, e As System.EventArgs) Handles _webProcess.Exited
        Dim mono As Process = DirectCast(sender, Process)
        mono.EnableRaisingEvents = False
        mono.Dispose()
        ' A restart happens only while both this service and the monitor report Running. A
        ' deliberate Stop sets Stopping first, so a worker killed there is not brought back.
        If Me.Status = Interfaces.Server.ServiceStatus.Running And MonitorConfiguration.Status = Interfaces.Server.ServiceStatus.Running Then
            Dim i As Integer
            Dim writeLogAndRestart As Boolean

            Dim bRunOnce As Boolean = False

            If (Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("SOLNEZA_RUN_ONCE"))) Then
                If Environment.GetEnvironmentVariable("SOLNEZA_RUN_ONCE").ToLower.Equals("true") Then
                    bRunOnce = True
                End If
            End If

            ' In run-once mode this handler restarts nothing. The 3-second timer in
            ' ProcessTimeElapsed watches the lock files and restarts instead.
            If Not bRunOnce Then
                If _fastCgiHaProxy Then
                    ' Only the first instance whose lock file is missing, non-numeric or without a
                    ' /proc entry is relaunched, and then the handler returns. Each exit event
                    ' therefore restarts at most one instance, and instances with live pids are
                    ' left alone.
                    For i = 1 To _fastCgiInstances
                        Dim lockFileName As String = String.Format(FastCgiLockFileFormat, i)
                        writeLogAndRestart = True
                        If File.Exists(lockFileName) Then
                            Dim thepid As String = FileSystem.ReadAllText(lockFileName)
                            If IsNumeric(thepid) Then
                                Dim pid As Integer = CInt(thepid)
                                If Directory.Exists("/proc/" & pid) Then
                                    writeLogAndRestart = True
                                Else
                                    writeLogAndRestart = False
                                End If
                            Else
                                writeLogAndRestart = False
                            End If
                        Else
                            writeLogAndRestart = False
                        End If

                        If Not writeLogAndRestart Then
                            ' One /tmp marker file at most is deleted per restart, checked in this
                            ' order. The log lines name FastCgiIp and the instance number.
                            If File.Exists("/tmp/ha_404_default") Then
                                LogManager.Write(String.Format("Moving 404 page in place of default page for debugging on {0}:{1}.", FastCgiIp, i), Interfaces.Logging.LogType.Information)
                                File.Delete("/tmp/ha_404_default")
                            ElseIf File.Exists("/tmp/ha_default") Then
                                LogManager.Write(String.Format("Moving default page back in place of 404 page for non-debugging on {0}:{1}.", FastCgiIp, i), Interfaces.Logging.LogType.Information)
                                File.Delete("/tmp/ha_default")
                            Else
                                LogManager.Write(String.Format("Neither 404 page or default page were found. This is fine and can be ignored. Issue on {0}:{1}.", FastCgiIp, i), Interfaces.Logging.LogType.Information)
                            End If

                            Thread.Sleep(500)
                            StartFastCgi(i)
                            Return
                        End If
                    Next

                Else
                    If File.Exists("/tmp/ha_404_default") Then
                        LogManager.Write("Moving 404 page in place of default page for debugging.", Interfaces.Logging.LogType.Information)
                        File.Delete("/tmp/ha_404_default")
                    ElseIf File.Exists("/tmp/ha_default") Then
                        LogManager.Write("Moving default page back in place of 404 page for non-debugging.", Interfaces.Logging.LogType.Information)
                        File.Delete("/tmp/ha_default")
                    Else
                        LogManager.Write("Neither 404 page or default page were found. This is fine and can be ignored", Interfaces.Logging.LogType.Information)
                    End If
                    ' Stopped is set before Start, which reruns the whole start path, including
                    ' stale lock-file cleanup and a new _webProcess.
                    _status = Interfaces.Server.ServiceStatus.Stopped

                    Thread.Sleep(500) 'Half Second Sleep to allow Fastcgi to properly shutdown before restart is attempted
                    Start() 'Start our fastcgi process
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' In HA mode each instance's lock file is checked, and an instance whose file is missing,
    ''' holds a non-numeric pid or has no /proc entry is started again on its own. Otherwise the
    ''' single LockFile is checked the same way, and a dead worker leads to Stopped status and a
    ''' new Start. Exceptions are logged so the timer keeps ticking.
    ''' </summary>
    Private Sub ProcessTimeElapsed(sender As Object, e As ElapsedEventArgs) Handles _timer.Elapsed
        Try
            If _fastCgiHaProxy Then
                For i As Integer = 1 To _fastCgiInstances
                    Dim lockFileName As String = String.Format(FastCgiLockFileFormat, i)
                    ' A missing lock file gives Nothing, which IsNumeric rejects, so that instance
                    ' is relaunched.
                    Dim instancePid As String = If(File.Exists(lockFileName), FileSystem.ReadAllText(lockFileName), Nothing)
                    If Not IsNumeric(instancePid) OrElse Not Directory.Exists("/proc/" & instancePid) Then StartFastCgi(i)
                Next
                Exit Sub
            End If

            Dim thepid As String = Nothing
            Dim pidfounded As Boolean = False
            If File.Exists(LockFile) Then
                Dim foundpid As String = FileSystem.ReadAllText(LockFile)
                thepid = foundpid
            End If

            ' An empty or non-numeric lock file counts as no worker, and so does a pid with no
            ' /proc directory.
            If Not IsNumeric(thepid) Then
                pidfounded = False
            ElseIf Not Directory.Exists("/proc/" & thepid) Then
                pidfounded = False
            Else
                pidfounded = True
            End If

            If pidfounded = False Then
                LogManager.Write("Neither 404 page or default page were found. This is fine and can be ignored", Interfaces.Logging.LogType.Information)
                ' Stopped is set before the 1 s pause and the new Start. Start reruns the full
                ' start path and, in run-once mode, arms a new timer in place of this one.
                _status = Interfaces.Server.ServiceStatus.Stopped
                Thread.Sleep(1000)
                Start()
            End If
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub
End Class
