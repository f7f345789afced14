' Starts and runs the monitor process and manages one service launcher process per user account.
' Start merges two app-setting files, opens the remoting endpoint, may search for a UPnP gateway,
' starts the controller-monitoring thread and, in some cases, a background DHCP sniffer.
' GetServiceLauncherProxy returns a remoting proxy for a user's launcher. It first tries the
' cached proxy, then an already running launcher found through its pid and port files, and
' otherwise installs and starts a new launcher. KillEmptyLaunchers ends idle launchers, and Stop
' tears the monitor down. The controller manager, packet manager and launcher dictionary are
' shared static state, and the first two stay Nothing until Start creates them.
Imports System.Configuration
Imports System.IO
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp
Imports System.ServiceProcess
Imports System.Threading
Imports SolneZa.ServiceLauncherInterface
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Logging
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Objects
Imports System.Timers
Imports SolneZa.Interfaces.Logging
Imports SolneZa.SDK.Extensions
Imports PacketDotNet
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports SolneZa.Interfaces.Server
Imports SolneZa.Helper

Public Class ServiceManager
    ''' <summary>
    ''' The Handles clause on OnMemoryCheck routes this timer's Elapsed events there; it only fires
    ''' once an instance is assigned and enabled.
    ''' </summary>
    Private WithEvents MemoryTimer As Timers.Timer
    ''' <summary>
    ''' Created by Start only after the remoting endpoint is up. Stop checks it for Nothing before
    ''' shutting controllers down, and OnVerifyForwardedPorts reads it through the
    ''' ProcessControllerManager property.
    ''' </summary>
    Private Shared _processControllerManager As ControllerManager
    ''' <summary>
    ''' Assigned only when Start decides to run the DHCP sniffer, so it can stay Nothing for the
    ''' whole run; Stop checks for that before calling Stop on it.
    ''' </summary>
    Private Shared _packetManager As PacketManager
    ''' <summary>
    ''' Runs ControllerManager.MonitorControllers. IsBackground is never set, so as a foreground
    ''' thread it keeps the process alive until it ends or Stop aborts it.
    ''' </summary>
    Private MonitorThread As Thread
    ''' <summary>
    ''' Keyed by the user name as passed, with the default case-sensitive comparer, so "Solneza" and
    ''' "solneza" are separate entries.
    ''' </summary>
    Private Shared ReadOnly ServiceLaunchersList As New Dictionary(Of String, ServiceLauncher)

    ''' <summary>
    ''' Nothing until Start reaches the step that creates the controller manager, including when
    ''' Start returns early because the server id is 0.
    ''' </summary>
    Public Shared ReadOnly Property ProcessControllerManager As ControllerManager
        Get
            Return _processControllerManager
        End Get
    End Property

    ''' <summary>
    ''' Nothing unless Start launched the sniffer thread.
    ''' </summary>
    Public Shared ReadOnly Property PacketManager As PacketManager
        Get
            Return _packetManager
        End Get
    End Property

    ''' <summary>
    ''' Returns the same dictionary instance, not a copy, so a Remove made through this property by
    ''' KillEmptyLaunchers changes the cache that GetServiceLauncherProxy reads.
    ''' </summary>
    Public Shared ReadOnly Property ServiceLaunchers As Dictionary(Of String, ServiceLauncher)
        Get
            Return ServiceLaunchersList
        End Get
    End Property

    ''' <summary>
    ''' The two public entry points differ only in the MonitorMode recorded. On Windows that mode
    ''' later decides how launchers for accounts other than "solneza" are started.
    ''' </summary>
    Public Sub StartConsole()
        Start(MonitorMode.Console)
    End Sub

    Public Sub StartService()
        Start(MonitorMode.Service)
    End Sub

    ''' <summary>
    ''' The whole body sits in one Try, so any failure is logged and Start simply returns, and every
    ''' step after the failing one is skipped. Settings must reach Utility.AppSettings before
    ''' Sys_thisServer or any later setting is read.
    ''' </summary>
    Private Sub Start(mode As MonitorMode)
        Try
            'Setup the UnhandledExceptionManager.
            Sdk.UnhandledExceptionManager.Register()
            ' The resolver is hooked before any configuration or SDK type loads, so assemblies the
            ' runtime cannot find by itself go through MonitorConfiguration's handler from the
            ' start.
            AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf MonitorConfiguration.AssemblyResolveEventHandler

            'Load the first appsettings file
            Dim settings = New Specialized.NameValueCollection
            ' Monitor.exe settings are added first and ServiceLauncher.exe settings second.
            ' NameValueCollection.Add appends rather than replaces, so a key present in both, for
            ' example X=1 and X=2, reads back from Get as "1,2".
            For Each kvp As KeyValueConfigurationElement In ConfigurationManager.OpenExeConfiguration("Monitor.exe").AppSettings.Settings
                settings.Add(kvp.Key, kvp.Value)
            Next

            'Add additional configurations
            For Each kvp As KeyValueConfigurationElement In ConfigurationManager.OpenExeConfiguration("ServiceLauncher.exe").AppSettings.Settings
                settings.Add(kvp.Key, kvp.Value)
            Next

            'Load the application settings
            Utility.AppSettings = settings

            'Set the current status of the Monitor to initializing
            MonitorConfiguration.Status = ServiceStatus.Starting
            'Set the monitor mode
            MonitorConfiguration.MonitorMode = mode

            'Set the console's foreground color
            CommandManager.SetConsoleForegroundColor(ConsoleColor.Gray)
            ' Integer.Parse throws when the key is missing or not numeric, and the outer Catch
            ' logs that. A value of 0 marks the monitor Running and returns without remoting, the
            ' controller thread or the sniffer.
            Dim localServerId As Integer = Integer.Parse(Utility.AppSettings.Get("Sys_thisServer"))
            If localServerId = 0 Then
                MonitorConfiguration.Status = ServiceStatus.Running
                Return
            End If

            MonitorConfiguration.ThisServerId = localServerId

            ' The stopped marker in the log folder is removed at startup, so its presence only
            ' reflects a stop that happened after this launch.
            If File.Exists(Path.Combine(Utility.GetLogPath, "Monitor.stopped")) Then File.Delete(Path.Combine(Utility.GetLogPath, "Monitor.stopped"))

            'Get the current username
            Dim username As String
            ' On Windows the identity reads "DOMAIN\name", so the part after the backslash is
            ' kept; "HOST\admin" gives "admin". A name without a backslash makes index 1 throw,
            ' which ends Start through the outer Catch.
            If Misc.Server.GetCurrentOperatingSystem = OperatingSystem.Windows Then
                username = WindowsIdentity.GetCurrent().Name.Split("\"c)(1)
            Else
                username = WindowsIdentity.GetCurrent().Name
            End If

            'Clear the last error file
            If File.Exists(Path.Combine(Utility.GetLogPath, "ServerMonitor.Errors.log")) Then File.Delete(Path.Combine(Utility.GetLogPath, "ServerMonitor.Errors.log"))

            ' This copy of the UPnP settings is used only for the log line below; DetectuPnPDevice
            ' loads its own copy through getuPnPConfig.
            Dim uPnPConfig = New XmlField
            If File.Exists("SolneZa-uPnP.xml") Then uPnPConfig.LoadFromFile("SolneZa-uPnP.xml")

            LogManager.Write("SolneZa Monitor", LogType.Information)
            LogManager.Write(String.Format("Version: {0}", Utility.GetSolneZaVersion), LogType.Information)

            If Utility.IsMonoEnvironment Then
                LogManager.Write(String.Format("Environment: Mono {0} on {1} {2}", Utility.GetMonoVersion, Misc.Server.GetCurrentOperatingSystem.ToString, IIf(Misc.Server.Is64Bits(), "x64", "x86")), LogType.Information)
            Else
                LogManager.Write(String.Format("Environment: .NET {0} on {1} {2}", Environment.Version.ToString, Misc.Server.GetCurrentOperatingSystem.ToString, IIf(Misc.Server.Is64Bits(), "x64", "x86")), LogType.Information)
            End If

            ' A missing file or a missing Enabled value falls back to the default False and logs
            ' "Disabled".
            LogManager.Write(String.Format("uPnP: {0}", IIf(CBool(uPnPConfig.GetValue("Enabled", False)), "Enabled", "Disabled")), LogType.Information)

            LogManager.Write(String.Format("Launching as {0}", username), LogType.Information)

            If Utility.IsDebugEnabled Then
                LogManager.Write(String.Format("Debug: {0}", IIf(Utility.IsDebugEnabled, "Enabled", "Disabled")), LogType.Information)
            End If

            LogManager.Write(String.Empty, LogType.Information)
            ' The status becomes Running before the remoting channel exists, so a failure in the
            ' next lines leaves Running set while the endpoint is absent.
            MonitorConfiguration.Status = ServiceStatus.Running
            RemotingConfiguration.Configure("Monitor.exe.config", True)
            Dim tcpChannel = CType(ChannelServices.GetChannel("SolneZaServiceMan"), TcpChannel)
            Dim i As Uri = New Uri(tcpChannel.GetUrlsForUri("MonitorService")(0))
            File.WriteAllText("Monitor.exe.service", CStr(i.Port))
            ' This can block for up to 15 seconds when UPnP is enabled and no device has been seen
            ' yet; the listening message is logged only afterwards.
            DetectuPnPDevice()
            LogManager.Write(String.Empty, LogType.Information)
            LogManager.Write(String.Format("Monitor Service is now listening on tcp://{0}/MonitorService", i.Port), LogType.Information)

            ' Every file in the 64bit or 32bit folder under the working directory is copied into
            ' ServiceLauncher, overwriting older copies. Any failure, such as a missing source or
            ' target folder, is logged and Start continues.
            If Misc.Server.GetCurrentOperatingSystem() = OperatingSystem.Windows Then
                Try
                    Dim dirLauncher As DirectoryInfo
                    If Misc.Server.Is64Bits() Then
                        dirLauncher = New DirectoryInfo("64bit")
                    Else
                        dirLauncher = New DirectoryInfo("32bit")
                    End If

                    For Each launcherFile As FileInfo In dirLauncher.GetFiles
                        launcherFile.CopyTo(Path.Combine("ServiceLauncher", launcherFile.Name), True)
                    Next
                Catch ex As Exception
                    LogManager.WriteError(ex)
                End Try
            End If

            ' The controller manager must exist before its monitoring loop starts on
            ' MonitorThread. OnVerifyForwardedPorts and Stop also rely on it being set from here
            ' on.
            _processControllerManager = New ControllerManager
            Me.MonitorThread = New Thread(AddressOf _processControllerManager.MonitorControllers)
            Me.MonitorThread.Start()

            ' randomSwitch ends up True when a launcher file is found, and that is the
            ' precondition for starting the sniffer. On Windows, a ServiceLauncher.exe.instance1
            ' file in the system folder or in the working directory is enough.
            Dim randomSwitch As Boolean = False
            Dim launcherPath As String

            Select Case Misc.Server.GetCurrentOperatingSystem()
                Case OperatingSystem.Windows
                    randomSwitch = File.Exists(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.System), "ServiceLauncher.exe.instance1")) OrElse _
                                    File.Exists("ServiceLauncher.exe.instance1")
                Case OperatingSystem.Linux
                    ' On Linux, candidates are probed in the fixed order below and the first
                    ' existing path wins, leaving launcherPath on it. No separator is inserted: on
                    ' a 64-bit host the first probe is
                    ' "ServiceLauncherx64SolneZaServiceLauncher.exe", and on a 32-bit host it is
                    ' "ServiceLauncherSolneZaServiceLauncher.exe".
                    Dim bitType = CStr(IIf(Misc.Server.Is64Bits(), "x64", String.Empty))

                    launcherPath = String.Format("ServiceLauncher{0}SolneZaServiceLauncher.exe", bitType)
                    randomSwitch = File.Exists(launcherPath)
                    If Not randomSwitch Then
                        launcherPath = String.Format("ServiceLauncher{0}ServiceLauncher.exe", bitType)
                        randomSwitch = File.Exists(launcherPath)
                    End If
                    If Not randomSwitch Then
                        launcherPath = String.Format("ServiceLauncher{0}solnezaservicelauncher", bitType)
                        randomSwitch = File.Exists(launcherPath)
                    End If
                    If Not randomSwitch Then
                        launcherPath = String.Format("ServiceLauncher{0}ServiceLauncher", bitType)
                        randomSwitch = File.Exists(launcherPath)
                    End If
                    If Not randomSwitch Then
                        launcherPath = String.Format("ServiceLauncher{0}Launcher.sh", bitType)
                        randomSwitch = File.Exists(launcherPath)
                    End If
                    If Not randomSwitch Then
                        launcherPath = String.Format("ServiceLauncher{0}Launcher", bitType)
                        randomSwitch = File.Exists(launcherPath)
                    End If
                    If Not randomSwitch Then
                        launcherPath = String.Format("ServiceLauncher{0}Launcher.sh", bitType)
                        randomSwitch = File.Exists(launcherPath)
                    End If
                    If Not randomSwitch Then
                        launcherPath = String.Format("ServiceLauncher{0}launcher.sh", bitType)
                        randomSwitch = File.Exists(launcherPath)
                    End If
                    If Not randomSwitch Then
                        ' This probe, unlike the rest, is an absolute path under the
                        ' ServiceLauncher folder of the working directory.
                        launcherPath = Path.GetFullPath("ServiceLauncher/ServiceLauncher.exe")
                        randomSwitch = File.Exists(launcherPath)
                    End If
                    If Not randomSwitch Then
                        launcherPath = String.Format("ServiceLauncher{0}ServiceLauncher.exe.instance1", bitType)
                        randomSwitch = File.Exists(launcherPath)
                    End If
                    If Not randomSwitch Then
                        launcherPath = String.Format("ServiceLauncher{0}SolneZaServiceLauncher", bitType)
                        randomSwitch = File.Exists(launcherPath)
                    End If
                    If Not randomSwitch Then
                        launcherPath = String.Format("ServiceLauncher{0}ServiceLauncher.sh", bitType)
                        randomSwitch = File.Exists(launcherPath)
                    End If
                    If Not randomSwitch Then
                        launcherPath = String.Format("ServiceLauncher{0}SolneZaServiceLauncher.exe", bitType)
                        randomSwitch = File.Exists(launcherPath)
                    End If
                    If Not randomSwitch Then
                        launcherPath = String.Format("ServiceLauncher{0}SolneZaServiceLauncher.exe", bitType)
                        randomSwitch = File.Exists(launcherPath)
                    End If
                    If Not randomSwitch Then
                        launcherPath = String.Format("ServiceLauncher{0}SolneZaServiceLauncher.exe", bitType)
                        randomSwitch = File.Exists(launcherPath)
                    End If
                    If Not randomSwitch Then
                        launcherPath = String.Format("ServiceLauncher{0}ServiceLauncher", bitType)
                        randomSwitch = File.Exists(launcherPath)
                    End If
                    If Not randomSwitch Then
                        launcherPath = String.Format("ServiceLauncher{0}solnezaservicelauncher.exe", bitType)
                        randomSwitch = File.Exists(launcherPath)
                    End If
                    ' Only root gets the links. Each link points at the launcher file that was
                    ' found and is created only where no file exists yet, so a real
                    ' ServiceLauncher.exe already at either location is left untouched.
                    If randomSwitch AndAlso Misc.Linux.IsRoot Then
                        If Not File.Exists(Path.GetFullPath("ServiceLauncher/ServiceLauncher.exe")) Then
                            Misc.Linux.CreateSymLink(launcherPath, Path.GetFullPath("ServiceLauncher/ServiceLauncher.exe"))
                        End If
                        If Not File.Exists(Path.GetFullPath("ServiceLauncher.exe")) Then
                            Misc.Linux.CreateSymLink(launcherPath, Path.GetFullPath("ServiceLauncher.exe"))
                        End If
                    End If
                ' Any other operating system throws into the outer Catch. By then the controller
                ' thread is already running, but the sniffer is never started.
                Case Else
                    Throw New NotImplementedException("Misc.Server.GetCurrentOperatingSystem")
            End Select
            ' MultiUserSwitch is compared case-insensitively with "yes". That value, or a
            ' random-switch.txt file in the working directory, turns the sniffer off even when a
            ' launcher file was found.
            Dim multiuSwitch As String = Utility.AppSettings.Get("MultiUserSwitch")

            Dim multiuEnabled As Boolean = False
            If Not String.IsNullOrEmpty(multiuSwitch) Then multiuEnabled = multiuSwitch.ToLower.Equals("yes")

            If File.Exists("random-switch.txt") OrElse multiuEnabled Then randomSwitch = False

            If randomSwitch Then
                LogManager.Write("Starting DHCP Sniffer", LogType.Information)
                ' The sniffer runs on a background thread so it never keeps the process alive;
                ' Stop ends it through _packetManager.Stop.
                _packetManager = New PacketManager
                Dim snifferThread As New Thread(AddressOf _packetManager.Start)
                snifferThread.IsBackground = True
                snifferThread.Start()
            End If
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a fresh XmlField on every call. When SolneZa-uPnP.xml is absent, the object is empty
    ''' and GetValue returns whatever default the caller passes.
    ''' </summary>
    Public Shared Function getuPnPConfig() As XmlField
        Dim uPnPConfig As New XmlField
        If File.Exists("SolneZa-uPnP.xml") Then uPnPConfig.LoadFromFile("SolneZa-uPnP.xml")
        Return uPnPConfig
    End Function

    ''' <summary>
    ''' Returns False at once when UPnP is disabled and True at once when a device was already
    ''' detected. Otherwise it attaches the two event handlers, starts discovery and waits up to
    ''' 15000 ms, then returns the detection state at that moment.
    ''' </summary>
    Public Shared Function DetectuPnPDevice() As Boolean
        Dim uPnPConfig = getuPnPConfig()

        'Are we going to use uPnP?
        If CBool(uPnPConfig.GetValue("Enabled", False)) = False Then Return False

        If uPnP.DeviceDetected Then Return True
        LogManager.Write("uPnP: Searching for a UPnP device on your network.  This utility will automatically create ports as they are needed.", LogType.Information)
        'Add event handlers.
        AddHandler Misc.uPnP.DeviceFound, AddressOf OnuPnPDeviceFound
        AddHandler Misc.uPnP.VerifyForwardedPorts, AddressOf OnVerifyForwardedPorts

        'Start looking for a device.
        uPnP.StartDiscovery()

        'Wait for a device.  Timeout after 15 seconds.
        uPnP.WaitForDevice(15000)

        If uPnP.DeviceDetected Then

            Misc.ConsoleUtilities.ClearLastLine()

            LogManager.Write("uPnP: UPnP device detected and ready for use.", LogType.Information)
        Else
            Misc.ConsoleUtilities.ClearLastLine()
            LogManager.Write("Failed to detect device on local network.", LogType.Information)
        End If

        LogManager.Write(String.Empty, LogType.Information)

        Return uPnP.DeviceDetected
    End Function

    Private Shared Sub OnuPnPDeviceFound(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' Called by the UPnP helper to re-check port maps: only controllers whose status reports
    ''' Running get VerifyPortMaps. Any exception, including one thrown while
    ''' ProcessControllerManager is still Nothing, ends the loop silently and the remaining
    ''' controllers wait for the next event.
    ''' </summary>
    Private Shared Sub OnVerifyForwardedPorts(ByVal sender As Object, ByVal e As EventArgs)
        Try
            For Each id As Integer In ProcessControllerManager.Controllers.Keys
                Dim controller = ProcessControllerManager.Controllers(id)
                If controller.GetStatus.ServiceStatus = ServiceStatus.Running Then controller.VerifyPortMaps()
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The monitoring thread is stopped before controllers are shut down, so its loop is no longer
    ''' working on them during shutdown. With shutdown False, the controllers' processes keep
    ''' running after the monitor stops.
    ''' </summary>
    Public Sub [Stop](ByVal shutdown As Boolean)

        LogManager.Write("Stopping...", LogType.Information)

        If Not Me.MonitorThread Is Nothing Then
            ' Abort is issued only when ThreadState is exactly Running; a thread that is, for
            ' example, in WaitSleepJoin at this moment is left alone.
            If Me.MonitorThread.ThreadState = Threading.ThreadState.Running Then Me.MonitorThread.Abort()
        End If

        If shutdown = True AndAlso _processControllerManager IsNot Nothing Then
            _processControllerManager.ShutdownControllers()
        End If

        'Stop the NIC watcher
        If Not _packetManager Is Nothing Then _packetManager.Stop()

        ' File.Delete does not throw when the file is absent, so this is harmless when no stopped
        ' marker exists in the working directory.
        If Misc.Server.GetCurrentOperatingSystem() = OperatingSystem.Windows Then File.Delete("Monitor.stopped")
        LogManager.Write("Stopped.", LogType.Information)
    End Sub

    ''' <summary>
    ''' Disabling the timer first keeps a slow FreeMemory call from overlapping with the next
    ''' Elapsed event on another thread-pool thread; the timer is re-armed only once the call
    ''' returns.
    ''' </summary>
    Private Sub OnMemoryCheck(ByVal sender As Object, ByVal e As ElapsedEventArgs) Handles MemoryTimer.Elapsed
        MemoryTimer.Enabled = False
        Misc.Memory.FreeMemory()
        MemoryTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Picks which account's launcher serves the request. On Linux, when a service is being started
    ''' and the telnet marker file exists, the request is redirected to "solneza". That happens only
    ''' if the service configures a telnet or SSH port above zero and multi-user mode is not "yes".
    ''' In every other case the requested user is passed through.
    ''' </summary>
    Public Shared Function GetServiceLauncherProxy(sender As ProcessController, user As String, serviceId As Integer,
            Optional forServiceStart As Boolean = False) As ServiceLauncher

        If forServiceStart AndAlso Misc.Server.GetCurrentOperatingSystem() = OperatingSystem.Linux AndAlso File.Exists("solneza.telnetuser") Then
            ' AndAlso binds tighter than OrElse, so each HasValue guards only its own CLng. A
            ' configured but non-numeric port value makes CLng throw out to the caller.
            If sender.ServiceConfig.HasValue("Game.TelnetPort") AndAlso CLng(sender.ServiceConfig("Game.TelnetPort").ToString) > 0 OrElse _
                sender.ServiceConfig.HasValue("SSH.GamePort") AndAlso CLng(sender.ServiceConfig("SSH.GamePort").ToString) > 0 OrElse _
                sender.ServiceConfig.HasValue("SSH.ConsolePort") AndAlso CLng(sender.ServiceConfig("SSH.ConsolePort").ToString) > 0 Then

                Dim randomSwitchDisabled As Boolean = False

                Dim multiuSwitch As String = Utility.AppSettings.Get("MultiUserSwitch")

                If Not String.IsNullOrEmpty(multiuSwitch) AndAlso multiuSwitch.ToLower = "yes" Then randomSwitchDisabled = True

                If Not randomSwitchDisabled Then
                    ' With the telnet marker file present and multi-user mode off, the service is
                    ' served by the shared solneza launcher instead of the requested user's.
                    Return GetServiceLauncherProxy(sender, serviceId, "solneza", Nothing)
                End If
            End If

            ' This is reached when the marker file exists but no port is above zero, or when
            ' multi-user mode is on; the requested user keeps their own launcher.
            Return GetServiceLauncherProxy(sender, serviceId, user, Nothing)
        Else
            Return GetServiceLauncherProxy(sender, serviceId, user, Nothing)
        End If
    End Function

    ''' <summary>
    ''' With no sender and service id 0, the Windows RunAs path cannot fall back to a service's
    ''' config file. It uses Database/RunAs/&lt;user&gt;.xml or these credentials' password instead.
    ''' </summary>
    Public Shared Function GetServiceLauncherProxy(credentials As Credentials) As ServiceLauncher
        Return GetServiceLauncherProxy(Nothing, 0, credentials.User, credentials.Password)
    End Function

    ''' <summary>
    ''' Steps run in order: normalise the user, apply the development guard, test the cached proxy,
    ''' then reuse a running launcher found through its pid and info files. Otherwise it installs,
    ''' configures and starts a new launcher, waits for its port file and caches the resulting
    ''' proxy. Every path either returns a proxy or throws.
    ''' </summary>
    Private Shared Function GetServiceLauncherProxy(sender As ProcessController, serviceId As Integer, user As String, password As String) As ServiceLauncher
        ' An empty user means the shared solneza launcher.
        If String.IsNullOrEmpty(user) Then user = "solneza"

        ' This check ignores case, but the later "solneza" tests compare with "=" and are
        ' case-sensitive. "Solneza" therefore passes this guard yet, on Linux, takes the
        ' /ServiceLauncher-Solneza/ folder and the non-solneza start path.
        If user.ToLower = "solneza" AndAlso File.Exists("Monitor.dev") Then
            Dim developmentConfig = New XmlField
            developmentConfig.LoadFromFile("Monitor.dev")

            ' A true single-user-only value in Monitor.dev refuses to hand out the shared
            ' "solneza" launcher at all.
            If CBool(developmentConfig.GetValue("single-user-only", False)) Then
                Throw New Exception("Development flag sys-disable-single-user-launcher is set.")
            End If
        End If


        ' The cached proxy is pinged on a worker thread while this thread polls every 50 ms. It
        ' gives up once more than 5 seconds have passed, so the worst case is about 5.05 s. On a
        ' timeout or exception the entry is dropped and the method goes on to look for or start a
        ' launcher. The worker is not stopped and may still finish later.
        If ServiceLaunchersList.ContainsKey(user) Then
            Try
                Dim exchanger = New InfoExchanger()

                Dim infoThread As New Thread(AddressOf exchanger.GetProxy)
                infoThread.Start(New Object() {String.Empty, user})
                Dim infoTimer = New Stopwatch()
                infoTimer.Start()
                Dim infoTimerElapsed As Boolean
                Do
                    Thread.Sleep(50)
                    infoTimerElapsed = exchanger.IsReady
                Loop Until infoTimerElapsed Or infoTimer.Elapsed.TotalSeconds > 5
                infoTimer.Stop()

                If Not exchanger.IsReady Then
                    ServiceLaunchersList.Remove(user)
                Else
                    Return ServiceLaunchersList(user)
                End If
            Catch
                ServiceLaunchersList.Remove(user)
            End Try
        End If

        Dim currentOperatingSystem = Misc.Server.GetCurrentOperatingSystem()
        Dim launcherFolderPath As String = Nothing
        Dim processInfo As String = Nothing

        ' Examples for user "bob": on Windows, <working dir>\ServiceLauncher\bob\; on Linux,
        ' /ServiceLauncher-bob/. Only "solneza" on Linux keeps the working-directory form.
        Select Case currentOperatingSystem
            Case OperatingSystem.Windows
                ' Windows keeps every launcher under ServiceLauncher\<user>\ in the working
                ' folder; Linux users other than solneza get /ServiceLauncher-<user>/ at the root.
                launcherFolderPath = Path.GetFullPath(String.Format("ServiceLauncher\{0}\", user))

            Case OperatingSystem.Linux
                If user = "solneza" Then
                    launcherFolderPath = Path.GetFullPath(String.Format("ServiceLauncher\{0}\", user))
                Else
                    launcherFolderPath = String.Format("/ServiceLauncher-{0}/", user)
                End If

            Case Else
                Throw New NotImplementedException(currentOperatingSystem.ToString)
        End Select


        ' Reuse needs both files. The pid file identifies the process and the info file holds the
        ' remoting port the launcher listens on.
        Dim pidFilePath As String = Path.Combine(launcherFolderPath, "ServiceLauncher.pid")
        Dim infoFilePath As String = Path.Combine(launcherFolderPath, "Launcher.info")
        If File.Exists(pidFilePath) And File.Exists(infoFilePath) Then
            Try
                Dim stillRunning As Boolean = False
                ' A non-numeric pid makes CInt throw; the empty Catch at the end of this block
                ' absorbs that, and a fresh launcher is installed instead.
                Dim currentProcessId As Integer = CInt(Misc.FileSystem.ReadAllText(pidFilePath))

                If currentProcessId > 0 Then
                    LogManager.WriteDebug(String.Format("Checking if service launcher for {0} is running...", user), LogType.Information)
                    Select Case currentOperatingSystem
                        Case OperatingSystem.Windows
                            ' GetProcessById throws when no process has that id, which skips reuse
                            ' through the same empty Catch. The executable-name test keeps a
                            ' recycled id that now belongs to another program from counting as a
                            ' live launcher.
                            Using proc As Process = Process.GetProcessById(CInt(Misc.FileSystem.ReadAllText(pidFilePath)))
                                stillRunning = (proc IsNot Nothing)
                                If stillRunning AndAlso Not proc.MainModule.FileName.EndsWith("SolneZaServiceLauncher.exe", StringComparison.InvariantCultureIgnoreCase) Then stillRunning = False
                            End Using

                        Case OperatingSystem.Linux
                            ' Linux scans the whole process list and accepts any of three
                            ' executable name endings. It stops at the first process with a
                            ' matching id, whichever way the test comes out, and then disposes
                            ' every Process object it obtained.
                            Dim procList As Process() = Process.GetProcesses()
                            For Each p As Process In procList
                                If p.Id = currentProcessId Then
                                    If p.MainModule.FileName.EndsWith("ServiceLauncher.exe") Or
                                        p.MainModule.FileName.EndsWith("SolneZaServiceLauncher.exe") Or
                                        p.MainModule.FileName.EndsWith("SolneZaServiceLauncher") Then
                                        stillRunning = True
                                        Exit For
                                    Else
                                        stillRunning = False
                                        Exit For
                                    End If
                                End If
                            Next

                            For n As Integer = 0 To procList.Length - 1
                                procList(n).Dispose()
                            Next n

                        Case Else
                            Throw New NotImplementedException(currentOperatingSystem.ToString)
                    End Select
                End If

                If stillRunning Then
                    LogManager.WriteDebug(String.Format("Service launcher for {0} is running", user), LogType.Information)
                    processInfo = String.Format("tcp://localhost:{0}", Misc.FileSystem.ReadAllText(infoFilePath))
                    Dim exchanger = New InfoExchanger()
                    Dim infoThread As New Thread(AddressOf exchanger.GetProxy)
                    infoThread.Start(New Object() {processInfo, user})
                    Dim infoTimer = New Stopwatch()
                    infoTimer.Start()
                    Dim infoTimerElapsed As Boolean
                    Do
                        Thread.Sleep(50)
                        infoTimerElapsed = exchanger.IsReady
                    Loop Until infoTimerElapsed Or infoTimer.Elapsed.TotalSeconds > 5
                    infoTimer.Stop()

                    If exchanger.IsReady Then
                        LogManager.WriteDebug(String.Format("Using existing service launcher for {0}", user), LogType.Information)
                        Return ServiceLaunchersList(user)
                    Else
                        ' On Windows, a refused connection leads to killing the recorded process.
                        ' The Throw below is caught by this block's empty Catch, so control goes
                        ' on to reinstall and start a fresh launcher rather than returning the
                        ' error.
                        If Misc.Server.GetCurrentOperatingSystem() = OperatingSystem.Windows AndAlso currentProcessId > 0 AndAlso exchanger.ConnectionFailed Then
                            Try
                                Process.GetProcessById(currentProcessId).Kill()
                            Catch
                            End Try
                        End If

                        Try
                            infoThread.Abort()
                        Catch
                        End Try

                        Throw New Exception(String.Format("Unable to communicate with service launcher for {0}", user))
                    End If
                Else
                    LogManager.WriteDebug(String.Format("Service launcher for {0} is not running", user), LogType.Information)
                End If
            Catch
            End Try
        End If

        ' Deleting the old port file means the wait loop further down can only be satisfied by a
        ' file written by the launcher started in this call.
        If File.Exists(infoFilePath) Then File.Delete(infoFilePath)
        Try
            If Not Directory.Exists(launcherFolderPath) Then Directory.CreateDirectory(launcherFolderPath)
        Catch
        End Try

        'Install the launcher to the directory.
        Dim fileList As String() = {"SolneZaServiceLauncher.exe", "Launcher.exe.config", "Launcher.exe", "Launcher.exe.service"}
        For Each singleFile As String In fileList
            Try
                File.Copy(singleFile, Path.Combine(launcherFolderPath, singleFile), True)
            Catch
                'Ignore error.  Maybe it's in use?
            End Try
        Next

        If Not File.Exists(Path.Combine(launcherFolderPath, "Launcher.exe.config")) Then Throw New Exception(String.Format("The SolneZa Service Launcher could not be installed to {0}.", Path.Combine(launcherFolderPath, "Launcher.exe.config")))

        ' When the launcher is a .NET executable, this opens its own
        ' SolneZaServiceLauncher.exe.config, and the settings below are saved there. Only the
        ' fallback writes to Launcher.exe.config.
        Dim customConfiguration As System.Configuration.Configuration
        Try
            customConfiguration = ConfigurationManager.OpenExeConfiguration(Path.Combine(launcherFolderPath, "SolneZaServiceLauncher.exe"))
        Catch 'This will error if the file is not a .net executable
            customConfiguration = ConfigurationManager.OpenMappedExeConfiguration(New ExeConfigurationFileMap() With {.ExeConfigFilename = Path.Combine(launcherFolderPath, "Launcher.exe.config")}, ConfigurationUserLevel.None)
        End Try

        ' Removing first leaves exactly one ServiceUsername entry, holding the account the
        ' launcher is meant for.
        customConfiguration.AppSettings.Settings.Remove("ServiceUsername") 'Service Account
        customConfiguration.AppSettings.Settings.Add("ServiceUsername", user)

        Try
            ' A failed save is ignored, and the launcher starts with whatever configuration is
            ' already on disk.
            customConfiguration.Save()
        Catch
            'Ignore.
        End Try

        Select Case currentOperatingSystem
            ' Disposing the Process object only releases the handle; the started launcher keeps
            ' running. Affinity to all processors is set only when a controller asked for the
            ' launcher.
            Case OperatingSystem.Windows
                ' The solneza launcher runs under the monitor's own account; disposing the Process
                ' object does not end the launcher.
                If user = "solneza" Then
                    'Launch as the Monitor Service Account.

                    Using serviceLauncherProcess = New Process()
                        serviceLauncherProcess.StartInfo.FileName = Path.Combine(launcherFolderPath, "SolneZaServiceLauncher.exe")
                        serviceLauncherProcess.StartInfo.Arguments = "/INSTALL"
                        serviceLauncherProcess.StartInfo.WorkingDirectory = launcherFolderPath
                        serviceLauncherProcess.StartInfo.CreateNoWindow = True
                        serviceLauncherProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden

                        If Not File.Exists(serviceLauncherProcess.StartInfo.FileName) Then Throw New Exception(String.Format("The SolneZa Service Launcher could not be installed to {0}.", serviceLauncherProcess.StartInfo.FileName))
                        If Not serviceLauncherProcess.Start() Then Throw New Exception("The SolneZa Service Launcher could not be started.")
                        If sender IsNot Nothing Then sender.SetProcessAffinity(serviceLauncherProcess, ProcessController.GetAffinityOfAllProcessors)
                    End Using
                Else

                    ' The domain and the translated Administrators and LocalSystem account names
                    ' are needed for the folder ACL, and the domain is also used for the RunAs
                    ' start.
                    Dim serviceLauncherDomain As String = Misc.Server.GetDomain()

                    Dim domainAdministratorSid As New SecurityIdentifier(WellKnownSidType.BuiltinAdministratorsSid, Misc.Windows.GetDomainSid)
                    Dim administratorsNT As NTAccount = CType(domainAdministratorSid.Translate(GetType(NTAccount)), NTAccount)
                    Dim localSystemSID As New SecurityIdentifier(WellKnownSidType.LocalSystemSid, Misc.Windows.GetDomainSid)
                    Dim systemAccountNT As NTAccount = CType(localSystemSID.Translate(GetType(NTAccount)), NTAccount)

                    Dim serviceLauncherDirectory As New DirectoryInfo(launcherFolderPath)

                    Try
                        serviceLauncherDirectory.GetAccessControl()
                        Dim serviceLauncherDirectorySecurity As New DirectorySecurity()
                        ' Protecting the new descriptor cuts off inherited rules. After
                        ' SetAccessControl, the folder grants full control only to the user,
                        ' Administrators and SYSTEM. Each gets one rule for the folder itself and
                        ' one InheritOnly rule that applies to files and subfolders. A failure is
                        ' logged and the start continues.
                        serviceLauncherDirectorySecurity.SetAccessRuleProtection(True, True)
                        Dim serviceLauncherAccessRule As FileSystemAccessRule = New FileSystemAccessRule(String.Format("{0}\{1}", serviceLauncherDomain, user), FileSystemRights.FullControl, AccessControlType.Allow)
                        Dim serviceLauncherInheritRule As New FileSystemAccessRule(String.Format("{0}\{1}", serviceLauncherDomain, user), FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)
                        Dim administratorsAccessRule As New FileSystemAccessRule(administratorsNT.Value, FileSystemRights.FullControl, AccessControlType.Allow)
                        Dim administratorsInheritRule As New FileSystemAccessRule(administratorsNT.Value, FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)
                        Dim systemAccountAccessRule As New FileSystemAccessRule(systemAccountNT.Value, FileSystemRights.FullControl, AccessControlType.Allow)
                        Dim systemAccountInheritRule As New FileSystemAccessRule(systemAccountNT.Value, FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)
                        serviceLauncherDirectorySecurity.AddAccessRule(serviceLauncherAccessRule)
                        serviceLauncherDirectorySecurity.AddAccessRule(serviceLauncherInheritRule)
                        serviceLauncherDirectorySecurity.AddAccessRule(administratorsAccessRule)
                        serviceLauncherDirectorySecurity.AddAccessRule(administratorsInheritRule)
                        serviceLauncherDirectorySecurity.AddAccessRule(systemAccountAccessRule)
                        serviceLauncherDirectorySecurity.AddAccessRule(systemAccountInheritRule)
                        serviceLauncherDirectory.SetAccessControl(serviceLauncherDirectorySecurity)
                    Catch ex As Exception
                        LogManager.WriteError(New Exception(String.Format("Unable to set permissions on {0}", serviceLauncherDirectory.FullName), ex))
                    End Try

                    ' The password is looked up in this order: Database/RunAs/<user>.xml, then
                    ' Databases/<serviceId>/ServiceConfig.data.xml when its RunAs_ServiceUser
                    ' matches the user exactly, then the password argument. If none of these
                    ' yields a password, the method throws. For example, service 12 reads
                    ' Databases/12/ServiceConfig.data.xml.
                    Dim runAsCredentials As New XmlField
                    Dim runAsFilePath As String = String.Format("Database/RunAs/{0}.xml", user)
                    Dim domainPassword As String = String.Empty

                    If File.Exists(runAsFilePath) Then
                        runAsCredentials.LoadFromFile(runAsFilePath)
                        domainPassword = Encryption.DecryptString128Bit(CStr(runAsCredentials.GetValue("ServerPassword")))
                    Else
                        If serviceId > 0 Then
                            runAsFilePath = String.Format("Databases/{0}/ServiceConfig.data.xml", serviceId)
                            If File.Exists(runAsFilePath) Then
                                runAsCredentials.LoadFromFile(runAsFilePath)
                                If runAsCredentials.HasValue("RunAs_ServiceUser") AndAlso runAsCredentials.HasValue("RunAs_ServicePassword") AndAlso CStr(runAsCredentials("RunAs_ServiceUser")) = user Then
                                    domainPassword = Encryption.DecryptString128Bit(CStr(runAsCredentials("RunAs_ServicePassword")))
                                Else
                                    Throw New Exception(String.Format("RunAs is not setup on this server for username '{0}'.", user))
                                End If
                            Else
                                Throw New Exception(String.Format("RunAs is not setup on this server for username '{0}'.", user))
                            End If
                        ElseIf Not String.IsNullOrEmpty(password) Then
                            domainPassword = password
                        Else
                            Throw New Exception(String.Format("RunAs is not setup on this server for username '{0}'.", user))
                        End If
                    End If

                    ' Any failure of this step is logged and the launcher start continues.
                    Try
                        Using adminProcess As New Process()
                            adminProcess.StartInfo.FileName = Environment.GetEnvironmentVariable("WinDir")
                            If String.IsNullOrEmpty(adminProcess.StartInfo.FileName) Then adminProcess.StartInfo.FileName = "C:\Windows"
                            adminProcess.StartInfo.Arguments = String.Format("/ACL ""{0}"" GRANT AppDataPath:MODIFY", user.Replace("""", String.Empty))
                            adminProcess.StartInfo.UseShellExecute = False
                            adminProcess.Start()

                            adminProcess.WaitForExit()
                        End Using
                    Catch ex As Exception
                        LogManager.WriteError(ex)
                    End Try

                    ' asService is True in Service mode unless the monitor runs as LocalSystem.
                    ' runAsService starts from the NoRunAs setting. For users starting with
                    ' "solneza" in the three listed casings, per-service marker files then
                    ' override it, and .runas is checked last, so it wins when both exist; for
                    ' example Monitor.7.runas for service 7.
                    Dim asService As Boolean = (MonitorConfiguration.MonitorMode = MonitorMode.Service And Not WindowsIdentity.GetCurrent().IsSystem)
                    Dim runAsService As Boolean
                    If Not String.IsNullOrEmpty(Utility.AppSettings("NoRunAs")) Then runAsService = Utility.AppSettings("NoRunAs").ToLower = "yes"
                    If user.StartsWith("solneza") Or user.StartsWith("SOLNEZA") Or user.StartsWith("Solneza") Then
                        If File.Exists(String.Format("Monitor.{0}.norunas", serviceId)) Then runAsService = False
                        If File.Exists(String.Format("Monitor.{0}.runas", serviceId)) Then runAsService = True
                    End If

                    ' There are three ways to start the launcher. Service mode with runAsService
                    ' installs a Windows service for the user. Console mode, asService or
                    ' runAsService otherwise starts a process with the user's credentials. The
                    ' remaining case, Service mode running as LocalSystem without runAsService,
                    ' uses Win32Api.StartProcess.
                    If MonitorConfiguration.MonitorMode = MonitorMode.Console Or asService Or runAsService Then
                        If MonitorConfiguration.MonitorMode = MonitorMode.Service And runAsService Then

                            ' The service name written to the config becomes "RC-<user>", for
                            ' example "RC-bob". The service lookup below, however, matches a
                            ' service whose name is the bare user name.
                            customConfiguration.AppSettings.Settings.Remove("ServiceUsername") 'Service Account
                            customConfiguration.AppSettings.Settings.Add("ServiceUsername", user)

                            customConfiguration.AppSettings.Settings.Remove("ServiceRunAsEnabled") 'Service Account
                            customConfiguration.AppSettings.Settings.Add("ServiceRunAsEnabled", user)

                            customConfiguration.AppSettings.Settings.Remove("ServiceName") 'Service Account
                            customConfiguration.AppSettings.Settings.Add("ServiceName", String.Format("RC-{0}", user))

                            Dim serviceToStart As ServiceController = ServiceController.GetServices().FirstOrDefault(Function(c) c.ServiceName = user)
                            Using serviceLauncherService = serviceToStart
                                ' When no service exists yet, the domain user and decrypted
                                ' password are written into the config only for the /INSTALL run.
                                ' Finally removes them and saves again whether or not the
                                ' installer succeeded. If both saves succeed, the password leaves
                                ' the file once the installer has exited.
                                If serviceToStart Is Nothing Then
                                    customConfiguration.AppSettings.Settings.Remove("ServiceDomainUser")
                                    customConfiguration.AppSettings.Settings.Add("ServiceDomainUser", String.Format("{0}\{1}", serviceLauncherDomain, user))

                                    customConfiguration.AppSettings.Settings.Remove("ServiceDomainPassword") 'Service Account
                                    customConfiguration.AppSettings.Settings.Add("ServiceDomainPassword", domainPassword)

                                    Try
                                        customConfiguration.Save()
                                    Catch
                                    End Try

                                    Try
                                        Using serviceLauncherInstallProcess As New Process()
                                            serviceLauncherInstallProcess.StartInfo.FileName = Path.Combine(launcherFolderPath, "SolneZaServiceLauncher.exe")
                                            serviceLauncherInstallProcess.StartInfo.Arguments = "/INSTALL"
                                            serviceLauncherInstallProcess.StartInfo.WorkingDirectory = launcherFolderPath
                                            serviceLauncherInstallProcess.StartInfo.UseShellExecute = False
                                            serviceLauncherInstallProcess.Start()

                                            serviceLauncherInstallProcess.WaitForExit()
                                        End Using
                                    Finally
                                        customConfiguration.AppSettings.Settings.Remove("ServiceDomainUser")
                                        customConfiguration.AppSettings.Settings.Remove("ServiceDomainPassword")

                                        Try
                                            customConfiguration.Save()
                                        Catch
                                        End Try
                                    End Try

                                    ' The service must exist after installation or the method
                                    ' throws. If it does not reach Running within 5 seconds, a
                                    ' /INSTALL /REINSTALL pass runs. The original exception is
                                    ' then rethrown, so the caller still sees the failure.
                                    Dim serviceToStartFinal As ServiceController = ServiceController.GetServices.FirstOrDefault(Function(c) c.ServiceName = user)
                                    Using serviceLauncherServiceFinal = serviceToStartFinal
                                        If serviceToStartFinal Is Nothing Then Throw New Exception(String.Format("The SolneZa Service Launcher service '{0}' could not be created.", user))
                                        Try
                                            serviceToStartFinal.Start()
                                            serviceToStartFinal.WaitForStatus(ServiceControllerStatus.Running, New TimeSpan(0, 0, 5))
                                        Catch
                                            LogManager.Write(String.Format("Starting the SolneZa Service Launcher from an exisitng service failed.  Creating a new service named '{0}'.", user), LogType.Information)
                                            Using serviceLauncherInstallProcess As New Process()
                                                serviceLauncherInstallProcess.StartInfo.FileName = Path.Combine(launcherFolderPath, "SolneZaServiceLauncher.exe")
                                                If File.Exists(serviceLauncherInstallProcess.StartInfo.FileName) Then
                                                    serviceLauncherInstallProcess.StartInfo.Arguments = "/INSTALL /REINSTALL"
                                                    serviceLauncherInstallProcess.StartInfo.WorkingDirectory = launcherFolderPath
                                                    serviceLauncherInstallProcess.StartInfo.UseShellExecute = False
                                                    serviceLauncherInstallProcess.Start()

                                                    serviceLauncherInstallProcess.WaitForExit()
                                                    LogManager.Write(String.Format("Started the SolneZa Servier Launcher service '{0}'.", user), LogType.Information)
                                                End If
                                            End Using
                                            Throw
                                        End Try
                                    End Using
                                Else
                                    ' An existing service is started only if it is not already
                                    ' Running, after saving the config, which at this point holds
                                    ' no domain credentials.
                                    Try
                                        customConfiguration.Save()
                                    Catch
                                    End Try

                                    Try
                                        If serviceLauncherService.Status <> ServiceControllerStatus.Running Then
                                            serviceLauncherService.Start()
                                            serviceLauncherService.WaitForStatus(ServiceControllerStatus.Running, New TimeSpan(0, 0, 5))
                                        End If
                                    Catch
                                        LogManager.Write(String.Format("Starting the SolneZa Service Launcher from an exisitng service failed.  Creating a new service named '{0}'.", user), LogType.Information)
                                        Using serviceLauncherInstallProcess As New Process()
                                            serviceLauncherInstallProcess.StartInfo.FileName = Path.Combine(launcherFolderPath, "SolneZaServiceLauncher.exe")
                                            If File.Exists(serviceLauncherInstallProcess.StartInfo.FileName) Then
                                                serviceLauncherInstallProcess.StartInfo.Arguments = "/INSTALL /REINSTALL"
                                                serviceLauncherInstallProcess.StartInfo.WorkingDirectory = launcherFolderPath
                                                serviceLauncherInstallProcess.StartInfo.UseShellExecute = False
                                                serviceLauncherInstallProcess.Start()

                                                serviceLauncherInstallProcess.WaitForExit()
                                                LogManager.Write(String.Format("Started the SolneZa Servier Launcher service '{0}'.", user), LogType.Information)
                                            End If
                                        End Using
                                        Throw
                                    End Try
                                End If
                            End Using

                            ' Affinity can only be set through the pid file here, because the
                            ' launcher was started by the service manager and no Process object is
                            ' at hand.
                            Dim launcherPidFile As String = Path.Combine(launcherFolderPath, "ServiceLauncher.pid")
                            If File.Exists(launcherPidFile) AndAlso sender IsNot Nothing Then sender.SetProcessAffinity(CInt(File.ReadAllText(launcherPidFile)), ProcessController.GetAffinityOfAllProcessors)
                        Else

                            ' The credentials go into StartInfo, with the password copied
                            ' character by character into a SecureString. In Service mode with
                            ' asService, this object is only a holder for the path. The actual
                            ' launch then goes through ImpersonationCreateProcess, and its process
                            ' id must be above 0.
                            Using serviceLauncherProcess = New Process()
                                serviceLauncherProcess.StartInfo.FileName = Path.Combine(launcherFolderPath, "SolneZaServiceLauncher.exe")
                                serviceLauncherProcess.StartInfo.Arguments = "/INSTALL"
                                serviceLauncherProcess.StartInfo.WorkingDirectory = launcherFolderPath
                                serviceLauncherProcess.StartInfo.UseShellExecute = False

                                serviceLauncherProcess.StartInfo.UserName = user
                                serviceLauncherProcess.StartInfo.Domain = serviceLauncherDomain
                                serviceLauncherProcess.StartInfo.LoadUserProfile = True
                                Dim serviceLauncherSecure As New System.Security.SecureString()
                                For Each sign As Char In domainPassword
                                    serviceLauncherSecure.AppendChar(sign)
                                Next sign
                                serviceLauncherProcess.StartInfo.Password = serviceLauncherSecure

                                serviceLauncherProcess.StartInfo.CreateNoWindow = True
                                serviceLauncherProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                                If Not File.Exists(serviceLauncherProcess.StartInfo.FileName) Then Throw New Exception(String.Format("The SolneZa Service Launcher could not be installed to {0}.", serviceLauncherProcess.StartInfo.FileName))

                                If MonitorConfiguration.MonitorMode = MonitorMode.Service And asService Then
                                    Dim serviceLauncherProcessId As Integer = ImpersonationCreateProcess.LaunchCommand(String.Format("""{0}""", serviceLauncherProcess.StartInfo.FileName), serviceLauncherDomain, user, domainPassword)
                                    If serviceLauncherProcessId <= 0 Then Throw New Exception(String.Format("The SolneZa Service Launcher for user {0} could not be started using RunAs.", user))
                                    If sender IsNot Nothing Then sender.SetProcessAffinity(serviceLauncherProcessId, ProcessController.GetAffinityOfAllProcessors)
                                Else
                                    If Not serviceLauncherProcess.Start() Then Throw New Exception(String.Format("The SolneZa Service Launcher for user {0} could not be started using RunAs.", user))
                                    If sender IsNot Nothing Then sender.SetProcessAffinity(serviceLauncherProcess, ProcessController.GetAffinityOfAllProcessors)
                                End If
                            End Using
                        End If
                    Else
                        ' The command line is built from the unquoted launcher path plus /INSTALL.
                        ' On failure the inner exception names the user and domain but masks the
                        ' password.
                        Dim serviceLauncherProcessId As Integer = Win32Api.StartProcess(user, serviceLauncherDomain, domainPassword, String.Format("{0} {1}", Path.Combine(launcherFolderPath, "SolneZaServiceLauncher.exe"), "/INSTALL"), launcherFolderPath, False)
                        If serviceLauncherProcessId <= 0 Then Throw New Exception(String.Format("The SolneZa Service Launcher for user {0} could not be started using RunAs.", user), New Exception(String.Format("Win32Api.StartProcess({0}, {1}, ******, ...)", user, serviceLauncherDomain)))
                        If sender IsNot Nothing Then sender.SetProcessAffinity(serviceLauncherProcessId, ProcessController.GetAffinityOfAllProcessors)
                    End If
                End If

                LogManager.WriteDebug(String.Format("Using new service launcher for {0}", user), LogType.Information)

            ' Both Linux branches run the launcher through sudo -H -u <user> with the Mono runtime
            ' named by the MonoPath variable. The SudoPath variable supplies sudo's folder.
            Case OperatingSystem.Linux
                If user = "solneza" Then

                    Using serviceLauncherProcess = New Process()
                        serviceLauncherProcess.StartInfo.FileName = String.Format("{0}sudo", Environment.GetEnvironmentVariable("SudoPath").TrimEnd("/"c))
                        serviceLauncherProcess.StartInfo.Arguments = String.Format("-H -u {0} {1} {2}", user, Environment.GetEnvironmentVariable("MonoPath"), Path.Combine(launcherFolderPath, "SolneZaServiceLauncher.exe"))
                        serviceLauncherProcess.StartInfo.WorkingDirectory = launcherFolderPath

                        serviceLauncherProcess.StartInfo.CreateNoWindow = True
                        serviceLauncherProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                        If Not File.Exists(serviceLauncherProcess.StartInfo.FileName) Then Throw New Exception(String.Format("The SolneZa Service Launcher could not be installed to {0}.", serviceLauncherProcess.StartInfo.FileName))
                        If Not serviceLauncherProcess.Start() Then Throw New Exception("The SolneZa Service Launcher could not be started.")
                        If sender IsNot Nothing Then sender.SetProcessAffinity(serviceLauncherProcess, ProcessController.GetAffinityOfAllProcessors)
                    End Using
                Else
                    ' For other users, the folder is first handed to that account, so the launcher
                    ' running as them can write its pid and port files there.
                    Misc.Linux.SetDirectoryOwner(launcherFolderPath, user, True)

                    Using serviceLauncherProcess As Process = New Process()
                        serviceLauncherProcess.StartInfo.FileName = String.Format("{0}sudo", Environment.GetEnvironmentVariable("SudoPath").TrimEnd("/"c))
                        serviceLauncherProcess.StartInfo.Arguments = String.Format("-H -u {0} {1} {2}", user, Environment.GetEnvironmentVariable("MonoPath"), Path.Combine(launcherFolderPath, "SolneZaServiceLauncher.exe"))
                        serviceLauncherProcess.StartInfo.WorkingDirectory = launcherFolderPath

                        serviceLauncherProcess.StartInfo.UseShellExecute = True
                        If Not File.Exists(serviceLauncherProcess.StartInfo.FileName) Then Throw New Exception(String.Format("The SolneZa Service Launcher could not be installed to {0}.", serviceLauncherProcess.StartInfo.FileName))
                        If Not serviceLauncherProcess.Start() Then Throw New Exception(String.Format("Starting the SolneZa Service Launcher failed, if you are running this service with root, the service account '{0}' is likely not setup.", user))
                        If sender IsNot Nothing Then sender.SetProcessAffinity(serviceLauncherProcess, ProcessController.GetAffinityOfAllProcessors)
                    End Using
                End If

                LogManager.WriteDebug(String.Format("Using new service launcher for {0}", user), LogType.Information)

            Case Else
                Throw New NotImplementedException(currentOperatingSystem.ToString)
        End Select

        ' Polls every 50 ms for up to about 30 seconds until the launcher has written a non-empty
        ' port file. Because the old file was deleted earlier, a stale port cannot end the wait.
        Dim waitTimer = New Stopwatch
        waitTimer.Start()
        Do
            Thread.Sleep(50)
        Loop Until waitTimer.Elapsed.TotalSeconds > 30 OrElse (File.Exists(infoFilePath) AndAlso New FileInfo(infoFilePath).Length > 0)
        waitTimer.Stop()

        If Not File.Exists(infoFilePath) Then Throw New Exception("The SolneZa Service Launcher's process id (pid) file was not created.")

        ' Activator.GetObject only builds a transparent proxy and does not contact the launcher. A
        ' non-Nothing result therefore does not prove the launcher answers; the first real call
        ' does.
        processInfo = String.Format("tcp://localhost:{0}", Misc.FileSystem.ReadAllText(infoFilePath))
        Dim proxy = CType(Activator.GetObject(GetType(MarshalByRefObject), processInfo), ServiceLauncher)
        If proxy Is Nothing Then Throw New Exception(String.Format("Unable to communicate with service launcher for {0}", user))

        ' An existing entry, for example one stored by an InfoExchanger worker that finished late,
        ' is kept. The freshly built proxy is still what this call returns.
        If Not ServiceLaunchersList.ContainsKey(user) Then
            Try
                'Add to the Service Launcher's object list.
                ServiceLaunchersList.Add(user, proxy)
            Catch ex As IndexOutOfRangeException
                ServiceLaunchersList.Clear()
                ServiceLaunchersList.Add(user, proxy)
            End Try
        End If

        LogManager.WriteDebug(String.Format("The SolneZa Service Launcher for '{0}' was started successfully.  Removing the old RunAs process.", user), LogType.Information)
        Return proxy
    End Function


    ''' <summary>
    ''' One instance serves a single check. The calling thread polls IsReady while GetProxy runs on
    ''' its own thread; ConnectionFailed lets the caller tell a refused connection apart from a
    ''' timeout.
    ''' </summary>
    Private NotInheritable Class InfoExchanger
        Public Property IsReady As Boolean
        Public Property ConnectionFailed As Boolean

        ''' <summary>
        ''' The argument is an Object() of {endpoint URL, user}, because ParameterizedThreadStart
        ''' passes a single object. IsReady becomes True only after a Ping succeeds, so any
        ''' exception leaves it False.
        ''' </summary>
        Public Sub GetProxy(obj As Object)
            Dim proxyInfo As String = Nothing, user As String

            Try
                'Unpack the object.
                Dim items As Object() = CType(obj, Object())
                proxyInfo = CStr(items(0))
                user = CStr(items(1))

                ' An empty endpoint means the cached proxy for that user is re-pinged. Otherwise a
                ' proxy is built from the URL, pinged, and only then stored, replacing any cached
                ' entry.
                If String.IsNullOrEmpty(proxyInfo) AndAlso ServiceLaunchersList.ContainsKey(user) Then
                    ServiceLaunchersList(user).Ping()
                    Me.IsReady = True
                Else
                    Dim newProxy = CType(Activator.GetObject(GetType(MarshalByRefObject), proxyInfo), ServiceLauncher)
                    If newProxy IsNot Nothing Then
                        newProxy.Ping()
                        ServiceLaunchersList(user) = newProxy
                        Me.IsReady = True
                    End If
                End If
            Catch ex As Exception
                ' Only this exact message text sets ConnectionFailed; any other error just leaves
                ' both flags False.
                If ex.Message = "Unable to connect to the remote server" Then Me.ConnectionFailed = True
            End Try
        End Sub
    End Class

    'Removes any service launchers that do not have any active processes running.
    Public Shared Sub KillEmptyLaunchers(user As String)
        ' If GetRunningCount fails, the count stays 0, so an unreachable launcher is treated as
        ' idle and shut down.
        Try
            If ServiceLaunchers.ContainsKey(user) Then
                Dim pid As Integer

                Dim serverProxy = ServiceLaunchers(user)

                Dim currentCount As Integer = 0
                Try
                    currentCount = serverProxy.GetRunningCount()
                Catch
                End Try

                If currentCount = 0 Then
                    LogManager.WriteDebug("Shutting down SolneZa Service Launcher for {0} because no processes are being run by it.", user)
                    'Close the service launcher that belongs to this user, since it is not being used.
                    Dim currentOperatingSystem = Misc.Server.GetCurrentOperatingSystem()

                    Dim launcherFolderPath As String = Nothing

                    ' Same folder rules as GetServiceLauncherProxy, except that on Linux an empty
                    ' user name also maps to the working-directory form.
                    Select Case currentOperatingSystem
                        Case OperatingSystem.Windows
                            launcherFolderPath = Path.GetFullPath(String.Format("ServiceLauncher\{0}\", user))

                        Case OperatingSystem.Linux
                            If user = "solneza" Or String.IsNullOrEmpty(user) Then
                                launcherFolderPath = Path.GetFullPath(String.Format("ServiceLauncher\{0}\", user))
                            Else
                                launcherFolderPath = String.Format("/ServiceLauncher-{0}/", user)
                            End If

                        Case Else
                            Throw New NotImplementedException(currentOperatingSystem.ToString)
                    End Select

                    Dim currentProcessInfoPath As String = Path.Combine(launcherFolderPath, "ServiceLauncher.pid")
                    ' When the pid file exists, Windows first looks for a service named after the
                    ' user. If one exists, it is stopped through ServiceController and also with
                    ' "net stop RC-<user>", and the pid file is kept. Without such a service, the
                    ' recorded process is killed and the pid file deleted.
                    If File.Exists(currentProcessInfoPath) Then
                        pid = CInt(Misc.FileSystem.ReadAllText(currentProcessInfoPath))

                        Select Case currentOperatingSystem
                            Case OperatingSystem.Windows

                                Dim service As ServiceController = ServiceController.GetServices().FirstOrDefault(Function(c) c.ServiceName = user)
                                Using serviceLauncherService = service
                                    If service IsNot Nothing Then
                                        'Yes.. So lets close it.
                                        If service.Status <> ServiceControllerStatus.Stopped Then service.Stop()
                                        Using killProcess = New Process()
                                            killProcess.StartInfo.FileName = "net.exe"
                                            killProcess.StartInfo.Arguments = String.Format("stop ""RC-{0}""", user.Replace("""", String.Empty))
                                            killProcess.Start()
                                            killProcess.WaitForExit()
                                        End Using
                                        LogManager.WriteDebug("Shut down SolneZa Service Launcher for {0} with pid of {1}", user, pid)
                                    Else
                                        ' GetProcessById throws when that id no longer runs. The
                                        ' outer Catch then only logs it, so the dictionary entry
                                        ' and folder files are left in place.
                                        Using proc As Process = Process.GetProcessById(pid)
                                            If proc IsNot Nothing Then
                                                proc.Kill()
                                                proc.WaitForExit()
                                                LogManager.WriteDebug("Shut down SolneZa Service Launcher for {0} with pid of {1}", user, pid)
                                                File.Delete(currentProcessInfoPath)
                                            End If
                                        End Using
                                    End If
                                End Using

                            ' If killing through Process fails for any reason, the error is
                            ' logged. A SIGHUP is then sent with the kill command, and the pid
                            ' file is deleted either way.
                            Case OperatingSystem.Linux
                                Try
                                    Using proc As Process = Process.GetProcessById(pid)
                                        proc.Kill()
                                        proc.WaitForExit()
                                        LogManager.WriteDebug("Shut down SolneZa Service Launcher for {0} with pid of {1}", user, pid)
                                        File.Delete(currentProcessInfoPath)
                                    End Using

                                Catch ex As Exception
                                    LogManager.WriteError(ex)
                                    Process.Start("kill", String.Format("-SIGHUP {0}", pid)).WaitForExit()
                                    LogManager.WriteDebug("Shut down SolneZa Service Launcher for {0} with pid of {1}", user, pid)
                                    File.Delete(currentProcessInfoPath)
                                End Try

                            Case Else
                                Throw New NotImplementedException(currentOperatingSystem.ToString)
                        End Select

                        ' After the dictionary entry is removed, each file directly in the
                        ' launcher folder is deleted one by one; a file that cannot be deleted is
                        ' skipped, and subfolders are not touched.
                        ServiceLaunchers.Remove(user)

                        Dim di As New DirectoryInfo(launcherFolderPath)
                        If di.Exists Then
                            Dim fis As FileInfo() = di.GetFiles()
                            For Each fi As FileInfo In fis
                                Try
                                    fi.Delete()
                                Catch
                                End Try
                            Next
                        End If
                    Else
                        ' Without a pid file, Linux does nothing. Windows only stops a service
                        ' named after the user. In neither case is the dictionary entry removed
                        ' here.
                        Select Case currentOperatingSystem
                            Case OperatingSystem.Linux

                            Case OperatingSystem.Windows

                                Dim service As ServiceController = ServiceController.GetServices().FirstOrDefault(Function(c) c.ServiceName = user)
                                Using serviceLauncherService = service
                                    If service IsNot Nothing Then
                                        'Yes.. So lets close it.
                                        If service.Status <> ServiceControllerStatus.Stopped Then service.Stop()
                                        Using killProcess = New Process()
                                            killProcess.StartInfo.FileName = "net.exe"
                                            killProcess.StartInfo.Arguments = String.Format("stop ""RC-{0}""", user.Replace("""", String.Empty))
                                            killProcess.Start()
                                            killProcess.WaitForExit()
                                        End Using
                                        LogManager.WriteDebug("Shut down SolneZa Service Launcher Service for {0}", user)
                                    End If
                                End Using

                        End Select
                    End If
                End If
            End If
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds credentials from Databases/&lt;serviceId&gt;/ServiceConfig.data.xml, so service 5
    ''' reads Databases/5/ServiceConfig.data.xml. A Database/RunAs/&lt;user&gt;.xml file takes
    ''' precedence, read from ServerPassword on Windows and Password elsewhere. Otherwise an empty
    ''' RunAs_ServicePassword gives an empty password, and a non-empty one is decrypted. Returns
    ''' Nothing when the service config file does not exist.
    ''' </summary>
    Public Shared Function GetRunAsCredentials(serviceId As Integer) As Credentials
        Dim runAsCredentialsPath = Path.Combine(String.Format("Databases/{0}", serviceId), "ServiceConfig.data.xml")
        If File.Exists(runAsCredentialsPath) Then
            Dim runAsCredentials = New XmlField
            runAsCredentials.LoadFromFile(runAsCredentialsPath)
            Dim username As String = CStr(runAsCredentials.GetValue("RunAs_ServiceUser"))
            Dim password As String = String.Empty
            If File.Exists(String.Format("Database/RunAs/{0}.xml", username)) Then
                Dim runAsUser = New XmlField()
                runAsUser.LoadFromFile(String.Format("Database/RunAs/{0}.xml", username))
                password = Encryption.DecryptString128Bit(CStr(runAsUser.GetValue(CStr(IIf(Misc.Server.GetCurrentOperatingSystem() = OperatingSystem.Windows, "ServerPassword", "Password")))))
            Else
                If String.IsNullOrEmpty(CStr(runAsCredentials.GetValue("RunAs_ServicePassword"))) Then
                    password = String.Empty
                Else
                    password = Encryption.DecryptString128Bit(CStr(runAsCredentials.GetValue("RunAs_ServicePassword")))
                End If
            End If
            Return New Credentials(username, password)
        End If

        Return Nothing
    End Function
End Class
