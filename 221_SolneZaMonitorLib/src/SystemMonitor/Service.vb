Imports System.Web.Services.Protocols
Imports CleverComponents.InetSuite.Pop
Imports System.IO
Imports System.Threading
Imports System.Net
Imports System.Data.SqlClient
Imports System.Globalization
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports System.Collections.Generic
Imports SolneZa.SDK
Imports SolneZa.SDK.Misc
Imports System.Diagnostics
Imports System.Security.Cryptography.X509Certificates
Imports SolneZa.Interfaces.Server
Imports SolneZa.SDK.Web.References.ModuleApiGateway

Namespace SystemMonitor
    Public Class Service
        Implements IMonitorService

        ''' <summary>
        ''' Monitor proxy handed over by Initialize. Only its Name is read here, for log lines, yet
        ''' Start, Stop, Pause and Resume all dereference it, so Initialize must run before any of
        ''' them.
        ''' </summary>
        Private monitorService As SDK.Proxies.MonitorServiceProxy
        Private bootstrapFileXml As SDK.Database.XmlField
        Private _ServiceStatus As ServiceStatus = ServiceStatus.Unknown
        ''' <summary>
        ''' Set by the constructor, so it holds the most recently constructed Service.
        ''' </summary>
        Private Shared _Instance As Service
        ''' <summary>
        ''' Declared WithEvents, so the Handles clause on TimerTick follows each new Timer that
        ''' Start assigns here. Pause, Stop, Resume and Restart all reach the same instance through
        ''' this field.
        ''' </summary>
        Private WithEvents Timer As System.Timers.Timer
        ''' <summary>
        ''' Consecutive over-limit memory readings per virtual server, keyed by ServerId. TimerTick
        ''' adds a key with 0 the first time it sees a server. It raises the count on each
        ''' over-limit tick and sets it back to 0 on a reading within the limit. MemoryLimitExceeded
        ''' also resets it after a reduce action or a failure.
        ''' </summary>
        Private _MemoryExceededCount As New Dictionary(Of Integer, Integer)
        ''' <summary>
        ''' Becomes True when a ServerEnabledComponent row exists for this module, component 2 and
        ''' this server. It is only ever set to True in this class. It turns on the per-tick direct
        ''' file transfer component check in TimerTick.
        ''' </summary>
        Private _DirectFileTransferComponentEnabled As Boolean = False
        ''' <summary>
        ''' Count of readings in CheckAndKill above 1536 MB. It is shared by every process id passed
        ''' in and is reset only when it reaches 5.
        ''' </summary>
        Private DftTc_MemoryExceededCount As Integer = 0
        Private _DFTFailureCount As Integer = 0
        ''' <summary>
        ''' Guards the hostname provisioning step in TimerTick. It becomes True once provisioning is
        ''' attempted, so later ticks skip provisioning. It goes back to False only when a
        ''' certificate has one day or less left.
        ''' </summary>
        Private _DFTCertGen As Boolean = False
        ''' <summary>
        ''' Gate for the certificate checks. A check runs only when the current UTC time is later
        ''' than this value. It starts one day in the past, so the first tick both passes the gate
        ''' and sees a different day for the once-a-day renewal rule.
        ''' </summary>
        Private _currentTime As Date = Date.Now.AddDays(-1)

        ''' <summary>
        ''' Records this object in the shared _Instance field. No timer exists until Start runs.
        ''' </summary>
        Public Sub New()
            _Instance = Me
        End Sub


        Public ReadOnly Property ConfigurationKey As String Implements IMonitorService.ConfigurationKey
            Get
                ' Same module id that Start and the status-change handler use to look up the
                ' enabled component.
                Return SolneZa.MonitorLib.SystemMonitor.Constants.MODULE_ID
            End Get
        End Property

        ''' <summary>
        ''' Expects at least two arguments in order: a MonitorServiceProxy, then an XmlField. A
        ''' missing argument or one of the wrong type throws here, before any state is set.
        ''' </summary>
        Public Sub Initialize(ParamArray args() As Object) Implements IMonitorService.Initialize
            Me.monitorService = CType(args(0), SolneZa.SDK.Proxies.MonitorServiceProxy)
            Me.bootstrapFileXml = CType(args(1), SolneZa.SDK.Database.XmlField)
        End Sub

        Public Sub Start() Implements IMonitorService.Start
            ' Tracks whether this call opened the thread's database manager. The Finally block
            ' disconnects only in that case.
            Dim disconnectConnection As Boolean = False
            Try
                disconnectConnection = SDK.Database.DatabaseManager.CreateDatabaseManagerForThread()
                Dim monitor As SolneZa.SDK.Objects.Server = SolneZa.SDK.MonitorConfiguration.ThisServer
                ' Each Start makes a fresh timer. A Restart therefore replaces the old one, and
                ' WithEvents moves the Elapsed hookup over to it.
                Timer = New System.Timers.Timer
                Timer.AutoReset = True
                ' An interval of zero or less leaves the timer unstarted with no handler attached,
                ' yet the service still reports Running below.
                If SolneZa.SDK.MonitorConfiguration.ThisServer.VirtualServerMonitoringOptions.CheckInterval > 0 Then
                    Timer.Interval = SolneZa.SDK.MonitorConfiguration.ThisServer.VirtualServerMonitoringOptions.CheckInterval
                    ' When the monitor configuration is already Running, the component lookup and
                    ' timer start happen now. Otherwise they are put off to
                    ' _Instance_MonitorStatusChanged.
                    If SolneZa.SDK.MonitorConfiguration.Status = ServiceStatus.Running Then
                        Dim componentClass As New SDK.Objects.ServerEnabledComponent()
                        componentClass.ModuleId = SolneZa.MonitorLib.SystemMonitor.Constants.MODULE_ID
                        ' Component 2 of this module, scoped to this server, is what turns on the
                        ' direct file transfer component check run on every tick.
                        componentClass.ComponentId = 2
                        componentClass.ServerId = SDK.MonitorConfiguration.ThisServerId
                        If componentClass.Find Then _DirectFileTransferComponentEnabled = True
                        Timer.Start()
                    Else
                        AddHandler SDK.MonitorConfiguration.MonitorStatusChanged, AddressOf _Instance_MonitorStatusChanged
                    End If
                End If
                SDK.Misc.ConsoleUtilities.ClearLastLine()
                SDK.LogManager.Write(SolneZa.MonitorLib.SystemMonitor.Constants.SERVICE_NAME & ": " & Me.monitorService.Name & " service started", Interfaces.Logging.LogType.Information)
                ' Reached even when no timer was started. TimerTick re-enables the timer only
                ' while this value is Running.
                _ServiceStatus = ServiceStatus.Running
            Catch ex As Exception
                ' Any failure in setup, including a missing proxy from Initialize, marks the
                ' service StartError. The error is logged, not rethrown.
                _ServiceStatus = ServiceStatus.StartError
                SDK.LogManager.WriteError(ex)
            Finally
                ' Releases the thread connection only if CreateDatabaseManagerForThread returned
                ' True at the top of this method.
                If disconnectConnection = True Then SDK.Database.DatabaseManager.DisconnectThreadConnection()
            End Try
        End Sub

        Public ReadOnly Property Status() As Interfaces.Server.ServiceStatus Implements Interfaces.Server.IMonitorService.Status
            Get
                Return Me._ServiceStatus
            End Get
        End Property

        Public Sub [Stop]() Implements IMonitorService.Stop
            Try
                SDK.LogManager.Write(SolneZa.MonitorLib.SystemMonitor.Constants.SERVICE_NAME & ": " & Me.monitorService.Name & " stopping...", Interfaces.Logging.LogType.Information)
                ' Goes through Stopping to Stopped around the timer stop. A tick already running
                ' sees Stopped at its end and leaves the timer disabled.
                _ServiceStatus = ServiceStatus.Stopping
                Timer.Stop()
                _ServiceStatus = ServiceStatus.Stopped
                SDK.Misc.ConsoleUtilities.ClearLastLine()
                SDK.LogManager.Write(SolneZa.MonitorLib.SystemMonitor.Constants.SERVICE_NAME & ": " & Me.monitorService.Name & " service stopped", Interfaces.Logging.LogType.Information)
            Catch ex As Exception
                ' A failure while stopping, for example a null Timer when Start never created one,
                ' is reported as StartError.
                _ServiceStatus = ServiceStatus.StartError
                SDK.LogManager.WriteError(ex)
            End Try
        End Sub

        Public Sub Pause() Implements IMonitorService.Pause
            ' Throws if Start never ran, because Timer is then Nothing. A tick already in progress
            ' finishes, sees Paused and does not re-enable the timer.
            Timer.Stop()
            _ServiceStatus = ServiceStatus.Paused
            SDK.LogManager.Write(SolneZa.MonitorLib.SystemMonitor.Constants.SERVICE_NAME & ": " & Me.monitorService.Name & " service paused", Interfaces.Logging.LogType.Information)
        End Sub

        Public Sub [Restart]() Implements IMonitorService.Restart
            ' Stop runs only from Running. Start then always runs, building a new timer and
            ' redoing the component lookup.
            If _ServiceStatus = ServiceStatus.Running Then
                Call Me.Stop()
            End If
            Call Me.Start()
        End Sub

        Public Sub [Resume]() Implements IMonitorService.Resume
            ' Only a paused service resumes. In any other state this call does nothing.
            If _ServiceStatus = ServiceStatus.Paused Then
                Timer.Start()
                _ServiceStatus = ServiceStatus.Running
                SDK.LogManager.Write(SolneZa.MonitorLib.SystemMonitor.Constants.SERVICE_NAME & ": " & Me.monitorService.Name & " service resumed", Interfaces.Logging.LogType.Information)
            End If
        End Sub

        ''' <summary>
        ''' Handler attached by Start when the monitor configuration was not yet Running. It repeats
        ''' Start's component lookup and starts the timer once the new status is Running, and
        ''' ignores every other status.
        ''' </summary>
        Private Sub _Instance_MonitorStatusChanged(sender As Object, e As SDK.MonitorStatusChangedEventArgs)
            ' Called first, as TimerTick does, before any database work on this thread.
            SolneZa.MonitorLib.Monitor.RunShutdownHook()
            Dim disconnectConnection As Boolean = False
            Try
                disconnectConnection = SDK.Database.DatabaseManager.CreateDatabaseManagerForThread()
                ' Needs the thread database manager opened just above, because
                ' ServerEnabledComponent.Find queries the database.
                If e.NewStatus = ServiceStatus.Running Then
                    Dim componentClass As New SDK.Objects.ServerEnabledComponent()
                    componentClass.ModuleId = SolneZa.MonitorLib.SystemMonitor.Constants.MODULE_ID
                    componentClass.ComponentId = 2
                    componentClass.ServerId = SDK.MonitorConfiguration.ThisServerId
                    If componentClass.Find Then _DirectFileTransferComponentEnabled = True
                    Timer.Start()
                End If
            Finally
                If disconnectConnection = True Then SDK.Database.DatabaseManager.DisconnectThreadConnection()
            End Try
        End Sub
        ''' <summary>
        ''' Database probe run on its own thread by TimerTick. It reads MonitorVersion only to force
        ''' a database round trip, discards the value and swallows every error. TimerTick's only
        ''' signal is whether this thread is still alive after the wait.
        ''' </summary>
        Private Sub BackgroundGetMonitorVersion()
            Try
                Dim result As String = SDK.MonitorConfiguration.ThisServer.MonitorVersion
            Catch
            End Try
        End Sub

        ''' <summary>
        ''' Periodic health pass, run in this order: direct file transfer setup and certificate
        ''' upkeep; a timed database probe; file, port, SQL write, web service, sync and compression
        ''' probes that can lead to a reboot; the direct file transfer component check with process
        ''' memory limits; and per virtual server memory limits. The timer is disabled for the whole
        ''' pass and re-enabled only while the service is Running, so ticks never overlap.
        ''' </summary>
        Private Sub TimerTick(sender As Object, e As System.Timers.ElapsedEventArgs) Handles Timer.Elapsed
            SolneZa.MonitorLib.Monitor.RunShutdownHook()
            Dim disconnectConnection As Boolean = False
            Try
                Dim monitor As SolneZa.SDK.Objects.Server
                Dim osType As SDK.Objects.OperatingSystem
                Dim transferDir As String
                Dim osTranferDirZip As String
                Dim firewallIP As String

                Dim servicereboot As Boolean = False

                Try
                    ' A relative path checked against the current directory. When it exists, the
                    ' setup, health probes and memory monitoring are all skipped, but the
                    ' component check at the next section still runs.
                    servicereboot = File.Exists("http/reboot.txt")

                    ' Disabled before any slow work, so an AutoReset timer cannot raise another
                    ' Elapsed while this pass is still running.
                    Timer.Enabled = False

                    disconnectConnection = SDK.Database.DatabaseManager.CreateDatabaseManagerForThread()

                    If Not servicereboot = True Then

                        monitor = SDK.MonitorConfiguration.ThisServer

                        ' Everything in this Try is best effort. Download, certificate,
                        ' provisioning and unsupported-OS failures are logged as one error and the
                        ' health checks still run.
                        Try
                            If monitor.AllowDirectFileTransfer = True Then
                                osType = monitor.OperatingSystem

                                Select Case osType
                                    Case SDK.Objects.OperatingSystem.Windows
                                        ' Fixed install location on Windows. The directory itself
                                        ' is the marker: once it exists, the download is never
                                        ' repeated.
                                        transferDir = "c:\dft"
                                        osTranferDirZip = "c:\dft\dft.zip"

                                        If Not Directory.Exists(transferDir) Then
                                            LogManager.WriteDebug("Downloading direct file tranfer for this monitor")
                                            Dim webClient As New SDK.Misc.WebClient()

                                            Dim compress As New SDK.Misc.CompressionTools
                                            ' Makes Decompress throw on failure, so the Catch
                                            ' below can remove the half-built directory.
                                            compress.ThrowException = True
                                            Try
                                                ' Downloads and unpacks into c:\dft, then deletes
                                                ' the zip. Only the extracted files stay.
                                                Directory.CreateDirectory(transferDir)
                                                webClient.DownloadFile("https://lanvadex.com/dft/win-x64/dft-lts.zip", osTranferDirZip)

                                                If File.Exists(osTranferDirZip) = False Then
                                                    Throw New Exception("Failed to download direct file transfer files")
                                                End If

                                                compress.Decompress(osTranferDirZip, transferDir)
                                                File.Delete(osTranferDirZip)
                                            Catch
                                                ' Removes the directory on any failure, so the next
                                                ' tick sees it missing and tries again. The rethrow
                                                ' ends the pass through this Try and lands in the
                                                ' catch at the end of the setup block.
                                                Directory.Delete(transferDir, True)
                                                Throw
                                            End Try
                                        End If

                                        ' Certificate upkeep applies only when a hostname is set
                                        ' and the server is flagged as supporting direct file
                                        ' transfer.
                                        If Not String.IsNullOrEmpty(monitor.DirectFileTransferHostname) AndAlso monitor.SupportsDirectFileTransfer Then

                                            Dim dt As Date = Date.Now
                                            ' Compares UTC now with _currentTime. After a
                                            ' certificate with more than 35 days left is seen,
                                            ' _currentTime moves forward and this block is skipped
                                            ' until that date.
                                            If dt.ToUniversalTime() > _currentTime Then
                                                ' Opened read-only in the machine's personal store.
                                                ' Only certificates whose friendly name starts with
                                                ' the configured hostname are collected.
                                                Dim store = New X509Store(StoreName.My, StoreLocation.LocalMachine)
                                                store.Open(OpenFlags.ReadOnly)
                                                Dim Certificates As New List(Of X509Certificate2)
                                                Dim observableCertificates As X509Certificate2Enumerator = store.Certificates.GetEnumerator()
                                                Do While observableCertificates.MoveNext()
                                                    Dim certificate As X509Certificate2 = observableCertificates.Current

                                                    ' A prefix match, so a hostname of "a.example" also
                                                    ' collects "a.example.old".
                                                    If certificate.FriendlyName.StartsWith(monitor.DirectFileTransferHostname) Then
                                                        Certificates.Add(certificate)
                                                    End If
                                                Loop
                                                store.Close()
                                                If Certificates.Count > 0 Then
                                                    Dim RControlCert As X509Certificate2 = Nothing

                                                    ' Keeps the candidate with the latest NotAfter. With
                                                    ' two matches expiring in 10 and 80 days, the 80-day
                                                    ' one is chosen.
                                                    For Each certificate As X509Certificate2 In Certificates
                                                        If RControlCert Is Nothing Then
                                                            RControlCert = certificate
                                                        Else
                                                            If certificate.NotAfter > RControlCert.NotAfter Then
                                                                RControlCert = certificate
                                                            End If
                                                        End If

                                                    Next

                                                    ' Whole days from now until expiry, counted with
                                                    ' DateDiff. A certificate expiring in 20 days gives
                                                    ' 20, and one that expired yesterday gives a
                                                    ' negative number.
                                                    Dim Ddif As Long = DateDiff(DateInterval.Day, Date.UtcNow, RControlCert.NotAfter)
                                                    LogManager.WriteDebug(String.Format("Certificate for Hostname {0} will expire in {1} days on {2}", monitor.DirectFileTransferHostname, Ddif, RControlCert.NotAfter))
                                                    ' One day or less left: the server is marked
                                                    ' unsupported and saved, and _DFTCertGen is cleared.
                                                    ' The provisioning step below then runs in this same
                                                    ' tick.
                                                    If Ddif <= 1 Then
                                                        monitor.SupportsDirectFileTransfer = False
                                                        monitor.Save()
                                                        _DFTCertGen = False
                                                    ElseIf Ddif <= 35 Then
                                                        'only once a day renew the cert
                                                        If _currentTime.Day <> Date.Now.Day Then
                                                            _currentTime = Date.Now()
                                                            LogManager.WriteDebug(String.Format("Renewing Hostname {0}", monitor.DirectFileTransferHostname))
                                                            Using renewproc As New Process()
                                                                ' Runs the downloaded executable with the hostname
                                                                ' as its sole argument and waits for it to exit.
                                                                ' Exit code 0 counts as success.
                                                                renewproc.StartInfo.FileName = IO.Path.GetFullPath("C:\DFT\dft.exe")
                                                                renewproc.StartInfo.Arguments = monitor.DirectFileTransferHostname
                                                                renewproc.StartInfo.WorkingDirectory = Path.GetFullPath("C:\DFT")
                                                                renewproc.Start()
                                                                renewproc.WaitForExit()
                                                                If renewproc.ExitCode = 0 Then
                                                                    LogManager.WriteDebug(String.Format("Hostname: {0} Certificate renewed.", monitor.DirectFileTransferHostname))
                                                                    ' After a successful renewal the tick pauses 15
                                                                    ' seconds before continuing.
                                                                    System.Threading.Thread.Sleep(15000)
                                                                Else
                                                                    LogManager.WriteDebug(String.Format("Hostname: {0} Certificate failed to be renewed.", monitor.DirectFileTransferHostname))
                                                                End If
                                                            End Using
                                                        End If
                                                    Else
                                                        'start trying to renew 36 days before the certificate expires.
                                                        _currentTime = RControlCert.NotAfter.AddDays(-36)
                                                        LogManager.WriteDebug(String.Format("Will renew Hostname when the expiration date: {0} is less then renewal date: {1}", RControlCert.NotAfter, _currentTime))
                                                    End If
                                                Else
                                                    ' No matching certificate found: the server is
                                                    ' marked unsupported and saved. Provisioning below
                                                    ' can then run if _DFTCertGen is still False.
                                                    monitor.SupportsDirectFileTransfer = False
                                                    monitor.Save()
                                                End If
                                            End If
                                        End If


                                        ' Provisioning runs at most once per false-to-true change
                                        ' of _DFTCertGen. The flag is set before the private-IP
                                        ' check, so a failure there is not retried on later ticks.
                                        If _DFTCertGen = False Then
                                            ' The firewall IP when one is set, otherwise the
                                            ' primary IP. This is the address checked and sent to
                                            ' the lookup service.
                                            firewallIP = IIf(Not String.IsNullOrEmpty(monitor.FirewallIp), monitor.FirewallIp, monitor.PrimaryIp)
                                            If Not monitor.SupportsDirectFileTransfer Then
                                                _DFTCertGen = True
                                                ' A private address stops provisioning with an
                                                ' exception, which the catch around this whole setup
                                                ' block logs.
                                                If SDK.Misc.Network.IsPrivateIp(firewallIP) Then
                                                    Throw New Exception(String.Format("IP address registered as firewallIP with Lanvadex.com is a Private IP {0}. It cannot be a Private IP.", firewallIP))
                                                End If

                                                Dim result1 As String = Nothing
                                                Dim webIP As New SDK.Misc.WebClient()
                                                Try
                                                    ' Any failure of this lookup is ignored, and the
                                                    ' result falls back to an empty string below.
                                                    result1 = webIP.DownloadData(String.Format("https://dft.lanvadex.com/GetIp?IPAddress={0}", firewallIP))
                                                Catch

                                                End Try
                                                If result1 Is Nothing Then
                                                    result1 = String.Empty
                                                End If

                                                ' The format string is read from the database under
                                                ' "DFTQueryAvailableHostnameforIP". {0} is filled
                                                ' with the firewall IP and {1} with the lookup
                                                ' result. The formatted text, with quotes stripped,
                                                ' is split on semicolons into candidate hostnames.
                                                Dim result2 As String = String.Format(SDK.Utility.GetDatabaseValue("DFTQueryAvailableHostnameforIP", "DFT"), firewallIP, result1)
                                                Dim listdft As New List(Of String)(result2.Replace(ControlChars.Quote, String.Empty).Split(New Char() {";"c}))
                                                ' On Windows an existing hostname always replaces
                                                ' the candidate list, so only that hostname is
                                                ' tried.
                                                If Not String.IsNullOrEmpty(monitor.DirectFileTransferHostname) Then
                                                    listdft = New List(Of String)(New String() {monitor.DirectFileTransferHostname})
                                                End If

                                                ' Candidates are tried in order, skipping empty
                                                ' entries such as the one from a trailing semicolon.
                                                ' The loop stops at the first one the executable
                                                ' accepts with exit code 0.
                                                For Each hostname As String In listdft
                                                    If Not String.IsNullOrEmpty(hostname) Then
                                                        LogManager.WriteDebug(String.Format("Attempting to configure hostname: {0}", hostname))
                                                        Using process As New Process()
                                                            process.StartInfo.FileName = IO.Path.GetFullPath("C:\DFT\dft.exe")
                                                            process.StartInfo.Arguments = hostname
                                                            process.StartInfo.WorkingDirectory = Path.GetFullPath("C:\DFT")
                                                            process.Start()
                                                            process.WaitForExit()
                                                            If process.ExitCode = 0 Then
                                                                LogManager.WriteDebug(String.Format("Successful configured hostname: {0}", hostname))
                                                                System.Threading.Thread.Sleep(15000)
                                                                Exit For

                                                            Else
                                                                LogManager.WriteDebug(String.Format("Failed to configured hostname: {0}", hostname))
                                                            End If
                                                        End Using
                                                    End If
                                                Next
                                            End If
                                        End If

                                    Case SDK.Objects.OperatingSystem.Linux

                                        ' Same gate and thresholds as the Windows branch, but the
                                        ' certificate is read from the relative file
                                        ' http/server.crt instead of a certificate store.
                                        If Not String.IsNullOrEmpty(monitor.DirectFileTransferHostname) AndAlso monitor.SupportsDirectFileTransfer Then
                                            Dim dt As Date = Date.Now
                                            If dt.ToUniversalTime() > _currentTime Then
                                                If File.Exists("http/server.crt") Then
                                                    Dim fileCertificate As X509Certificate = X509Certificate.CreateFromCertFile("http/server.crt")
                                                    Dim originalCulture As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                                                    Dim expirationDate As Date

                                                    ' Sets the invariant culture around the parse, and
                                                    ' the Finally block restores the thread's original
                                                    ' culture even when parsing throws.
                                                    Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
                                                    Try
                                                        expirationDate = Date.Parse(fileCertificate.GetExpirationDateString())
                                                    Finally
                                                        Threading.Thread.CurrentThread.CurrentCulture = originalCulture
                                                    End Try
                                                    Dim Ddif As Long = DateDiff(DateInterval.Day, Date.UtcNow, expirationDate)
                                                    LogManager.WriteDebug(String.Format("Certificate for Hostname {0} will expire in {1} days on {2}", monitor.DirectFileTransferHostname, Ddif, expirationDate))
                                                    ' One day or less left: the server is marked
                                                    ' unsupported and saved, and provisioning is
                                                    ' re-enabled for this tick, as on Windows.
                                                    If Ddif <= 1 Then
                                                        monitor.SupportsDirectFileTransfer = False
                                                        monitor.Save()
                                                        _DFTCertGen = False
                                                    ElseIf Ddif <= 35 Then
                                                        'only once a day renew the cert
                                                        If _currentTime.Day <> Date.Now.Day Then
                                                            _currentTime = Date.Now()
                                                            LogManager.WriteDebug(String.Format("Renewing Hostname {0}", monitor.DirectFileTransferHostname))
                                                            Using renewproc As New Process()
                                                                renewproc.StartInfo.FileName = Path.GetFullPath("dft/dft")
                                                                ' Marks the relative binary dft/dft executable
                                                                ' before starting it. The working directory is dft
                                                                ' under the current directory.
                                                                SDK.Misc.Linux.MakeExecutable(renewproc.StartInfo.FileName)
                                                                renewproc.StartInfo.Arguments = monitor.DirectFileTransferHostname
                                                                renewproc.StartInfo.WorkingDirectory = Path.GetFullPath("dft")
                                                                SDK.Misc.Linux.MakeExecutable(renewproc.StartInfo.FileName)
                                                                renewproc.Start()
                                                                renewproc.WaitForExit()
                                                                If renewproc.ExitCode = 0 Then
                                                                    LogManager.WriteDebug(String.Format("Hostname: {0} Certificate renewed.", monitor.DirectFileTransferHostname))
                                                                    System.Threading.Thread.Sleep(15000)
                                                                Else
                                                                    LogManager.WriteDebug(String.Format("Hostname: {0} Certificate failed to be renewed.", monitor.DirectFileTransferHostname))
                                                                End If
                                                            End Using
                                                        End If
                                                    Else
                                                        'start trying to renew 36 days before the certificate expires.
                                                        _currentTime = expirationDate.AddDays(-36)
                                                        LogManager.WriteDebug(String.Format("Will renew Hostname when the expiration date: {0} is less then renewal date: {1}", expirationDate, _currentTime))
                                                    End If
                                                End If
                                            End If
                                        End If
                                        ' Linux provisioning mirrors Windows, except for how an
                                        ' existing hostname is handled.
                                        If _DFTCertGen = False Then
                                            firewallIP = IIf(Not String.IsNullOrEmpty(monitor.FirewallIp), monitor.FirewallIp, monitor.PrimaryIp)
                                            If Not monitor.SupportsDirectFileTransfer Then
                                                _DFTCertGen = True
                                                If SDK.Misc.Network.IsPrivateIp(firewallIP) Then
                                                    Throw New Exception(String.Format("IP address registered as firewallIP with Lanvadex.com is a Private IP {0}. It cannot be a Private IP.", firewallIP))
                                                End If

                                                Dim result1 As String = Nothing
                                                Dim webIP As New SDK.Misc.WebClient()
                                                Try
                                                    result1 = webIP.DownloadData(String.Format("https://dft.lanvadex.com/GetIp?IPAddress={0}", firewallIP))
                                                Catch

                                                End Try
                                                If result1 Is Nothing Then
                                                    result1 = String.Empty
                                                End If

                                                Dim result2 As String = String.Format(SDK.Utility.GetDatabaseValue("DFTQueryAvailableHostnameforIP", "DFT"), firewallIP, result1)
                                                Dim listdft As New List(Of String)(result2.Replace(ControlChars.Quote, String.Empty).Split(New Char() {";"c}))
                                                ' Unlike Windows, an existing hostname replaces the
                                                ' list only when it is missing from it. If it is
                                                ' present, every candidate is tried in list order.
                                                If Not String.IsNullOrEmpty(monitor.DirectFileTransferHostname) AndAlso Not listdft.Contains(monitor.DirectFileTransferHostname) Then
                                                    listdft = New List(Of String)(New String() {monitor.DirectFileTransferHostname})
                                                End If

                                                For Each hostname As String In listdft
                                                    If Not String.IsNullOrEmpty(hostname) Then
                                                        LogManager.WriteDebug(String.Format("Attempting to configure hostname: {0}", hostname))
                                                        Using process As New Process()
                                                            ' Each attempt runs the relative binary dft/dft with
                                                            ' one hostname as its argument and waits for it to
                                                            ' exit.
                                                            process.StartInfo.FileName = IO.Path.GetFullPath("dft/dft")
                                                            SDK.Misc.Linux.MakeExecutable(process.StartInfo.FileName)
                                                            process.StartInfo.Arguments = hostname
                                                            process.StartInfo.WorkingDirectory = Path.GetFullPath("dft")
                                                            SDK.Misc.Linux.MakeExecutable(process.StartInfo.FileName)
                                                            process.Start()
                                                            process.WaitForExit()
                                                            If process.ExitCode = 0 Then
                                                                LogManager.WriteDebug(String.Format("Successful configured hostname: {0}", hostname))
                                                                System.Threading.Thread.Sleep(15000)
                                                                Exit For
                                                            Else
                                                                LogManager.WriteDebug(String.Format("Failed to configured hostname: {0}", hostname))
                                                            End If
                                                        End Using
                                                    End If
                                                Next
                                            End If
                                        End If
                                    Case Else
                                        ' Any other operating system throws with the OS name. The
                                        ' catch below logs it, and the tick moves on to the health
                                        ' checks.
                                        Throw New System.NotImplementedException(monitor.OperatingSystem.ToString)
                                End Select
                            End If

                        Catch ex As Exception
                            LogManager.WriteError(New Exception("Failed to download DFT to Servers", ex))
                        End Try

                        Try
                            If Utility.IsDebugEnabled Then LogManager.Write(String.Format("Attempting SQL Connection {0}", Date.Now), Interfaces.Logging.LogType.Debug)
                            Dim backgroundRunner As Thread = Nothing
                            Dim i As Integer
                            ' Each round starts BackgroundGetMonitorVersion on a new thread and
                            ' polls every millisecond for up to 300 seconds. A finished thread
                            ' ends the loop. A thread still alive after the third round throws, so
                            ' the loop waits at most about 15 minutes.
                            For i = 1 To 4
                                Dim stopwatch As Stopwatch = System.Diagnostics.Stopwatch.StartNew()
                                backgroundRunner = New Thread(AddressOf BackgroundGetMonitorVersion)
                                backgroundRunner.Start()
                                While backgroundRunner.IsAlive And stopwatch.Elapsed.TotalSeconds < 300
                                    Threading.Thread.Sleep(1)
                                End While
                                If backgroundRunner.IsAlive And i = 3 Then
                                    ' A hung probe thread is left running. Only this exception
                                    ' reaches the handler below.
                                    Throw New Exception("Service expires & Successive attempts to re-establish a connection failed. Reboot initiated.")
                                End If
                                If backgroundRunner.IsAlive = False Then
                                    Exit For
                                End If
                            Next
                        Catch ex As Exception
                            SDK.LogManager.Write(String.Format("Failed to obtain monitor information from the database. Service will attempt restart. Error: {0}", ex.ToString), Interfaces.Logging.LogType.Warning)
                            ' Deletes the file, waits one second and creates it again empty, so
                            ' its timestamp reflects this failure.
                            If IO.File.Exists("C:\Revert_Version.ps1") Then
                                IO.File.Delete("C:\Revert_Version.ps1")
                            End If
                            Threading.Thread.Sleep(1000)
                            IO.File.CreateText("C:\Revert_Version.ps1").Close()
                        End Try

                        Try
                            If Utility.IsDebugEnabled Then LogManager.Write(String.Format("Attempting SDK File Access {0}", Date.Now), Interfaces.Logging.LogType.Debug)
                            ' The results of these calls are discarded. They only have to complete
                            ' without throwing. The port probe uses a random port from 1000 to
                            ' 1099, since the upper bound of Next is exclusive.
                            SDK.MonitorConfiguration.ThisServer.OperatingSystemService.IsPortAvailable("0.0.0.0", New System.Random().[Next](1000, 1100))
                            If Utility.IsDebugEnabled Then LogManager.Write(String.Format("Attempting SDK File Access {0}", Date.Now), Interfaces.Logging.LogType.Debug)
                            SDK.MonitorConfiguration.ThisServer.FileSystemService.FileExists("web.config")
                            If Utility.IsDebugEnabled Then LogManager.Write(String.Format("Testing access to file write to: {0}", Date.Now), Interfaces.Logging.LogType.Debug)
                            SDK.MonitorConfiguration.ThisServer.FileSystemService.DirectoryExists(Directory.GetCurrentDirectory())

                            If Utility.IsDebugEnabled Then LogManager.Write(String.Format("Attempting basic SQL write: {0}", Date.Now), Interfaces.Logging.LogType.Debug)
                            Dim w_myData As Interfaces.Database.IDatabaseProvider = DatabaseManager.CreateDatabaseManager()
                            Try
                                ' A no-op update that sets HostName to itself for the master
                                ' server row. It exercises a real write without changing data. The
                                ' connection is closed in Finally even when the update fails.
                                w_myData.Execute(String.Format("UPDATE [Servers] SET [HostName]= [HostName] WHERE [ServerId]= '{0}'", SDK.MonitorConfiguration.MasterServerId))
                            Finally
                                w_myData.Disconnect()
                            End Try

                            If Utility.IsDebugEnabled Then LogManager.Write(String.Format("Attempting WebService Access: {0}", Date.Now), Interfaces.Logging.LogType.Debug)
                            Dim gateResponse As SDK.Web.References.ModuleApiGateway.CommandResponse = Nothing
                            With SDK.MonitorConfiguration.ThisServer.ModuleApiGateway
                                ' Five-second timeout. The command must return a response whose
                                ' text is exactly "VirtualServers", or the pass is treated as
                                ' failed.
                                .Timeout = 5000
                                .ExecuteModuleCommand("SystemMonitor", Nothing, gateResponse, True)
                            End With

                            ' Throws a NullReferenceException if the gateway left gateResponse as
                            ' Nothing, and that exception goes through the same reboot filter
                            ' below.
                            If Not gateResponse.Response.ToString() = "VirtualServers" Then
                                Throw New Exception("Access to WebService Failed - Rebooting")
                            End If

                            If Environment.OSVersion.Platform = PlatformID.Unix Then
                                If Utility.IsDebugEnabled Then LogManager.Write(String.Format("Attempting IO access post gateway timeout: {0}", Date.Now), Interfaces.Logging.LogType.Debug)
                                Using p As New Process()
                                    ' Runs sync with stdout redirected. Read blocks until a
                                    ' character arrives or the stream ends, which ties this step
                                    ' to the sync process.
                                    p.StartInfo.FileName = "/bin/sync"
                                    p.StartInfo.UseShellExecute = False
                                    p.StartInfo.RedirectStandardOutput = True
                                    p.Start()
                                    p.StandardOutput.Read()
                                End Using

                                If Utility.IsDebugEnabled Then LogManager.Write(String.Format("Attempting compression: {0}", Date.Now), Interfaces.Logging.LogType.Debug)
                                Dim z As New CompressionTools
                                ' Builds an in-memory zip of web.config from the current directory
                                ' and closes it at once. Only the absence of an exception matters.
                                Using gzip = z.CreateZipInMemory(Directory.GetCurrentDirectory(), New String() {"web.config"}, 5, "web.config")
                                    gzip.Close()
                                End Using
                            End If

                            If Utility.IsDebugEnabled Then LogManager.Write(String.Format("All SDK, IO, SQL checks executed successfully: {0}", Date.Now), Interfaces.Logging.LogType.Debug)

                        Catch ex As Exception
                            ' Errors whose text contains any of the four listed messages are
                            ' tolerated, with no log and no reboot. Any other failure leads to a
                            ' reboot request below.
                            If ex.ToString().IndexOf("The process cannot access the file 'C:\SolneZa2\Impersonation\current_impersonation.lock' because it is being used by another process.") = -1 And ex.ToString().IndexOf("The operation has timed out") = -1 And ex.ToString().IndexOf("A connection was successfully established with the server, but then an error occurred during the login process") = -1 And ex.ToString().IndexOf("Failed to associate a UNC name with a device") = -1 Then
                                'DO reboot
                                LogManager.Write(String.Format("IO Access Timeout, SQL Connection Failed, SDK Resolution Failed. Rebooting in 1 minute. Error: {0}", ex.ToString()), Interfaces.Logging.LogType.Warning)
                                If Environment.OSVersion.Platform = PlatformID.Unix Then
                                    ' On Unix, runs sync, waits a second, then schedules a reboot
                                    ' with shutdown -r 1, one minute later.
                                    Process.Start("/bin/bash", "-c sync && sleep 1 && shutdown -r 1")
                                Else
                                    ' On Windows no reboot command is issued. The file is
                                    ' recreated the same way as after a database probe failure.
                                    If IO.File.Exists("C:\Revert_Version.ps1") Then
                                        IO.File.Delete("C:\Revert_Version.ps1")
                                    End If
                                    Threading.Thread.Sleep(1000)
                                    IO.File.CreateText("C:\Revert_Version.ps1").Close()
                                End If

                            End If
                        End Try
                    End If

                    ' Runs even when http/reboot.txt exists. It needs both the component row found
                    ' at start and the DFTComponent app setting equal to "true", in any letter
                    ' case.
                    If _DirectFileTransferComponentEnabled Then

                        Try
                            If Utility.AppSettings("DFTComponent") IsNot Nothing AndAlso Utility.AppSettings("DFTComponent").ToLower() = "true" Then
                                Dim security As SDK.Security.SecurityConfig = New SDK.Security.SecurityConfig()
                                ' True only when DFT_ADMIN is set to "true", in any letter case.
                                ' It chooses between scanning numbered lock files and the single
                                ' core.lock file below.
                                Dim runAsAdmin As Boolean = Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("DFT_ADMIN")) AndAlso Environment.GetEnvironmentVariable("DFT_ADMIN").ToLower.Equals("true")

                                Dim IpAddress As String = "0.0.0.0"
                                Dim m_StandardPort As Integer = SDK.MonitorConfiguration.ThisServer.StandardPort
                                Dim m_SecurePort As Integer = SDK.MonitorConfiguration.ThisServer.SecurePort

                                If Not SDK.MonitorConfiguration.ThisServer.BindAllIps Then
                                    IpAddress = SDK.MonitorConfiguration.ThisServer.PrimaryIp
                                End If

                                If SDK.Misc.Server.GetCurrentOperatingSystem = SDK.Objects.OperatingSystem.Linux Then
                                    ' On Linux the ports come from environment variables instead
                                    ' of the server record. A missing DFT_PORT becomes 0 and a
                                    ' non-numeric one makes CInt throw, which the outer catch
                                    ' logs. A missing or non-numeric DFT_SECURE_PORT becomes 0.
                                    If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("DFT_PORT")) Then
                                        m_StandardPort = 0
                                    Else
                                        m_StandardPort = CInt(Environment.GetEnvironmentVariable("DFT_PORT"))
                                    End If
                                    If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("DFT_SECURE_PORT")) Then
                                        m_SecurePort = 0
                                    ElseIf Not IsNumeric(Environment.GetEnvironmentVariable("DFT_SECURE_PORT")) Then
                                        m_SecurePort = 0
                                    Else
                                        m_SecurePort = CInt(Environment.GetEnvironmentVariable("DFT_SECURE_PORT"))
                                    End If
                                End If

                                Dim currentUseHttp As Boolean = False
                                If Not String.IsNullOrEmpty(SDK.Utility.AppSettings.[Get](Constants.DFT_USE_HTTP_PERMANENT)) Then
                                    ' CBool on the app setting throws for text it cannot convert,
                                    ' and the outer catch then logs the error.
                                    currentUseHttp = CBool(SDK.Utility.AppSettings.[Get](Constants.DFT_USE_HTTP_PERMANENT))
                                End If

                                Dim requestUrl As String = Nothing
                                Dim requestUrl_HTTP As String = Nothing

                                If currentUseHttp Then
                                    ' HTTPS is chosen only when the secure port is set and the
                                    ' standard port is 0. For example, standard 0 and secure 8443
                                    ' give https on 8443, while standard 8080 with any secure port
                                    ' gives http on 8080. In the permanent-HTTP mode a second,
                                    ' plain http URL on the same port is also prepared.
                                    If (m_SecurePort > 0 And m_StandardPort = 0) Then
                                        requestUrl = String.Format("https://{0}:{1}/dft.aspx?action=u", IpAddress, m_SecurePort)
                                        requestUrl_HTTP = String.Format("http://{0}:{1}/dft.aspx?action=u", IpAddress, m_SecurePort)
                                    Else
                                        requestUrl = String.Format("http://{0}:{1}/dft.aspx?action=u", IpAddress, m_StandardPort)
                                        requestUrl_HTTP = String.Format("http://{0}:{1}/dft.aspx?action=u", IpAddress, m_StandardPort)
                                    End If
                                Else
                                    If (m_SecurePort > 0 And m_StandardPort = 0) Then
                                        requestUrl = String.Format("https://{0}:{1}/dft.aspx?action=u", IpAddress, m_SecurePort)
                                    Else
                                        requestUrl = String.Format("http://{0}:{1}/dft.aspx?action=u", IpAddress, m_StandardPort)
                                    End If
                                End If

                                Dim request As HttpWebRequest = DirectCast(HttpWebRequest.Create(requestUrl), HttpWebRequest)
                                Dim response As HttpWebResponse = Nothing

                                Try

                                    ' With both ports 0 no request is made. Only a warning is
                                    ' logged, and SelfKill is not called.
                                    If m_StandardPort = 0 And m_SecurePort = 0 Then
                                        SolneZa.SDK.LogManager.Write("Error Configuration: Standard Port and Secured Ports are both set to 0", Interfaces.Logging.LogType.Warning)
                                    Else
                                        request.UserAgent = Constants.DFT_USER_AGENT
                                        request.KeepAlive = False
                                        ' Five-minute connect and read timeouts, a single
                                        ' non-keep-alive HTTP/1.0 GET. The body is read fully and
                                        ' discarded.
                                        request.Timeout = 300000
                                        request.ReadWriteTimeout = 300000
                                        request.Method = "GET"
                                        request.ProtocolVersion = New Version("1.0")

                                        response = DirectCast(request.GetResponse(), HttpWebResponse)
                                        Using reader As New StreamReader(response.GetResponseStream())
                                            reader.ReadToEnd()
                                        End Using
                                        Dim statusCode As HttpStatusCode = response.StatusCode
                                        response.Close()
                                        ' Only 202 Accepted counts as success here. Error statuses
                                        ' already throw inside GetResponse, so every failure
                                        ' reaches the catch below.
                                        If statusCode <> HttpStatusCode.Accepted Then
                                            Throw New Exception(String.Format("HTTP Request returned a non-302 status code: {0} {1}", CInt(response.StatusCode), response.StatusDescription))
                                        End If
                                    End If

                                Catch ex As Exception
                                    SolneZa.SDK.LogManager.Write(String.Format("Error Connecting to Default Url: {0}  Issue: {1}", requestUrl, ex.Message), Interfaces.Logging.LogType.Warning)
                                    ' Any failure of the request, including a wrong status, logs a
                                    ' warning and issues the SelfKill command.
                                    Call SolneZa.SDK.CommandManager.ProcessCommand("SelfKill")
                                End Try

                                ' The second request is made only in the permanent-HTTP mode, and
                                ' it expects 200 OK instead of 202.
                                If Not String.IsNullOrEmpty(requestUrl_HTTP) Then

                                    request = DirectCast(HttpWebRequest.Create(requestUrl_HTTP), HttpWebRequest)
                                    Dim response_HTTP As HttpWebResponse = Nothing

                                    Try

                                        If m_StandardPort = 0 And m_SecurePort = 0 Then
                                            SolneZa.SDK.LogManager.Write("Error Configuration: Standard Port and Secured Ports are both set to 0", Interfaces.Logging.LogType.Warning)
                                        Else
                                            request.UserAgent = Constants.DFT_USER_AGENT
                                            request.KeepAlive = False
                                            request.Timeout = 300000
                                            request.ReadWriteTimeout = 300000
                                            request.Method = "GET"
                                            request.ProtocolVersion = New Version("1.0")

                                            response_HTTP = DirectCast(request.GetResponse(), HttpWebResponse)
                                            Using reader As New StreamReader(response_HTTP.GetResponseStream())
                                                reader.ReadToEnd()
                                            End Using
                                            Dim statusCode As HttpStatusCode = response_HTTP.StatusCode
                                            response_HTTP.Close()
                                            If statusCode <> HttpStatusCode.OK Then
                                                Throw New Exception(String.Format("HTTP Request returned a non-302 status code: {0} {1}", CInt(response_HTTP.StatusCode), response_HTTP.StatusDescription))
                                            End If
                                        End If

                                    Catch ex As Exception
                                        SolneZa.SDK.LogManager.Write(String.Format("Error Connecting to HTTP Only Url: {0}  Issue: {1}", requestUrl_HTTP, ex.Message), Interfaces.Logging.LogType.Warning)
                                        Call SolneZa.SDK.CommandManager.ProcessCommand("SelfKill")
                                    End Try
                                End If

                                ' The process memory check runs only on Linux, reading process ids
                                ' from lock files under dft relative to the current directory.
                                If SDK.Misc.Server.GetCurrentOperatingSystem = SDK.Objects.OperatingSystem.Linux Then
                                    If runAsAdmin = True Then
                                        Dim processRetries As Integer = 1
                                        ' DFT_RETRY sets how many numbered lock files are read. A
                                        ' negative value becomes 1 and zero reads none. For
                                        ' example, DFT_RETRY=3 checks dft/core_1.lock through
                                        ' dft/core_3.lock.
                                        If Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("DFT_RETRY")) AndAlso IsNumeric(Environment.GetEnvironmentVariable("DFT_RETRY")) Then
                                            processRetries = CInt(Environment.GetEnvironmentVariable("DFT_RETRY"))
                                            If processRetries < 0 Then
                                                processRetries = 1
                                            End If
                                        End If

                                        For i As Integer = 1 To 1 + processRetries - 1

                                            Dim pidFilePath As String = String.Format("dft/core_{0}.lock", i)
                                            Dim processId As Integer = 0

                                            ' A missing file, non-numeric content or a process id
                                            ' of zero or less leaves that slot unchecked.
                                            If System.IO.File.Exists(pidFilePath) Then
                                                Dim readPid As String = SDK.Misc.FileSystem.ReadAllText(pidFilePath)
                                                If IsNumeric(readPid) Then
                                                    processId = CInt(readPid)
                                                End If
                                            End If

                                            If processId > 0 Then
                                                ' As admin, an over-limit process has its whole
                                                ' process tree killed.
                                                CheckAndKill(processId, True)
                                            End If
                                        Next

                                    Else
                                        'when not an admin we need to check only one file in the DFT directory
                                        Dim processId As Integer = 0
                                        ' The non-admin path checks one lock file and, on the
                                        ' limit, issues SelfKill instead of killing a tree.
                                        If IO.File.Exists("dft/core.lock") And runAsAdmin = False Then
                                            Dim readPid As String = IO.File.ReadAllText("dft/core.lock")
                                            If IsNumeric(readPid) Then
                                                processId = CInt(readPid)
                                                If processId > 0 Then
                                                    CheckAndKill(processId, False)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                        Catch ex As Exception
                            SDK.LogManager.WriteError(ex)
                        End Try
                    End If

                    If Not servicereboot = True Then


                        ' Memory is read only while IsServiceManagerRunning returned True.
                        ' Otherwise counters are created but never changed.
                        Dim isWorkingOnWindows As Boolean = SDK.Utility.IsServiceManagerRunning()
                        For Each monitor In SDK.Objects.Server.GetEnabledVirtualServers(SDK.MonitorConfiguration.ThisServerId)
                            If Not _MemoryExceededCount.ContainsKey(monitor.ServerId) Then
                                _MemoryExceededCount(monitor.ServerId) = 0
                            End If
                            ' A Memory of 0 or less means no limit is set, and the server is
                            ' skipped.
                            If monitor.Memory > 0 Then
                                If Utility.IsDebugEnabled Then
                                    LogManager.WriteDebug(String.Format("Monitoring {0}...", monitor.Name))
                                End If

                                If isWorkingOnWindows Then

                                    Dim memoryUsage As Long = SolneZa.SDK.Remote.ServiceManager.GetInstance().GetVirtualServerMemoryUsage(monitor.ServerId)

                                    ' ...check the current memory usage:
                                    If Utility.IsDebugEnabled Then
                                        LogManager.WriteDebug(String.Format("Current Memory: {0}, Monitored Limit: {1}", SDK.Misc.FileSystem.GetFileSizeFromBytes(memoryUsage), SDK.Misc.FileSystem.GetFileSizeFromBytes(monitor.Memory)))
                                    End If
                                    ' Escalation example with MemoryLimitMaxDetections = 3. The
                                    ' first over-limit tick takes count 1 and runs the
                                    ' first-detection actions. Tick two does nothing. Tick three
                                    ' runs the max-detection actions. With a max of 1, only the
                                    ' max-detection actions run. If no reduce action resets the
                                    ' count, ticks after the max only add to it.
                                    If memoryUsage > monitor.Memory Then
                                        _MemoryExceededCount(monitor.ServerId) = _MemoryExceededCount(monitor.ServerId) + 1
                                        ' The monitoring options come from the cached real server
                                        ' that hosts this virtual server, not from the virtual
                                        ' server itself.
                                        Dim VirtualServerMonitoringOptions As VirtualServerMonitoringOptions = SDK.Objects.Server.GetServerFromCache(monitor.RealServerId).VirtualServerMonitoringOptions
                                        If VirtualServerMonitoringOptions.MemoryLimitMaxDetections > 0 AndAlso _MemoryExceededCount(monitor.ServerId) = VirtualServerMonitoringOptions.MemoryLimitMaxDetections Then
                                            If Utility.IsDebugEnabled Then
                                                LogManager.WriteDebug(String.Format("Server {0} has exceeded max number of detections. Performing actions for the maximum number of detections. Current Memory: {1} Monitored Limit: {2} Detected {3}", New Object() {monitor.Name, Math.Round(memoryUsage / 1024 / 1024, 2), Math.Round(monitor.Memory / 1024 / 1024, 2), _MemoryExceededCount(monitor.ServerId)}))
                                            End If
                                            ' Values in the message are bytes converted to MB and
                                            ' rounded to 2 places. An exception from this call
                                            ' ends the loop for the remaining servers in this
                                            ' tick.
                                            MemoryLimitExceeded(monitor, memoryUsage, VirtualServerMonitoringOptions, True, String.Format("Server {0} has exceeded max number of detections. Performing actions for the maximum number of detections. Current Memory: {1} Monitored Limit: {2} Detected {3}", New Object() {monitor.Name, Math.Round(memoryUsage / 1024 / 1024, 2), Math.Round(monitor.Memory / 1024 / 1024, 2), _MemoryExceededCount(monitor.ServerId)}))
                                        Else
                                            If _MemoryExceededCount(monitor.ServerId) = 1 Then
                                                If Utility.IsDebugEnabled Then
                                                    LogManager.WriteDebug(String.Format("Server {0} has exceeded server limits: Current Memory: {1} Monitored Limit: {2}", monitor.Name, Math.Round(memoryUsage / 1024 / 1024, 2), Math.Round(monitor.Memory / 1024 / 1024, 2)))
                                                End If
                                                MemoryLimitExceeded(monitor, memoryUsage, VirtualServerMonitoringOptions, False, String.Format("Server {0} has exceeded server limits: Current Memory: {1} Monitored Limit: {2}", monitor.Name, Math.Round(memoryUsage / 1024 / 1024, 2), Math.Round(monitor.Memory / 1024 / 1024, 2)))
                                            End If
                                        End If
                                    Else
                                        ' Any reading at or under the limit clears the streak, so
                                        ' the detections must be consecutive.
                                        _MemoryExceededCount(monitor.ServerId) = 0
                                    End If

                                End If
                            End If

                        Next

                    End If

                Catch ex As System.Threading.ThreadAbortException
                Catch ex As Exception
                    LogManager.WriteError(ex)
                End Try
            Finally
                If disconnectConnection = True Then SDK.Database.DatabaseManager.DisconnectThreadConnection()
            End Try
            ' Re-enables the timer only while Running, so a Pause or Stop during the pass keeps
            ' the timer off.
            If _ServiceStatus = ServiceStatus.Running Then Timer.Enabled = True
        End Sub

        ''' <summary>
        ''' Memory guard for a process. The memory figure is bytes over 1024 twice, rounded to 2
        ''' places. Above 1536 MB it raises the shared counter and warns. The fifth over-limit
        ''' reading resets the counter and either kills the process tree or issues SelfKill.
        ''' Readings under the limit leave the counter unchanged, so the five need not be
        ''' consecutive.
        ''' </summary>
        Private Sub CheckAndKill(processId As Integer, Optional ByVal KillTree As Boolean = True)
            ' Skipped entirely while http/reboot.txt exists, so the counter does not move in that
            ' state.
            If Not IO.File.Exists("http/reboot.txt") Then
                Dim v_ps As Double = Math.Round(SDK.MonitorConfiguration.ThisServer.OperatingSystemService().GetProcessMemoryUsage(processId, True) / 1024 / 1024, 2)
                Dim v_cpu As Double = Math.Round((SDK.MonitorConfiguration.ThisServer.OperatingSystemService.GetProcessCpuUsage(processId, True) * CDbl(SDK.Misc.Server.GetProcessorCount())), 2)
                If v_ps > 1536 Then
                    DftTc_MemoryExceededCount = DftTc_MemoryExceededCount + 1
                    If DftTc_MemoryExceededCount < 5 Then
                        LogManager.Write(String.Format("DFT TC.dll is experiencing unexpected memory consumption.  It is currently consuming: {0} MB of ram . count {1}", Math.Round(v_ps, 2), DftTc_MemoryExceededCount), Interfaces.Logging.LogType.Warning)
                    Else
                        LogManager.Write(String.Format("DFT TC.dll experience unexpected memory consumption level. Current consumption of {0} MB. count {1}", Math.Round(v_ps, 2), DftTc_MemoryExceededCount), Interfaces.Logging.LogType.Warning)
                        DftTc_MemoryExceededCount = 0
                        If KillTree Then
                            SDK.Misc.Linux.KillProcessTree(processId)
                        Else
                            CommandManager.ProcessCommand("SelfKill")
                        End If

                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Runs one set of memory actions for a virtual server. sendDetectionEmails chooses between
        ''' the max-detection actions and templates (mail template id 6) and the first-detection
        ''' ones (id 5). It fills MB statistics for the mail scripts, may reduce usage through the
        ''' service manager, then sends the mails. On any failure the server's counter is reset
        ''' before the exception is rethrown.
        ''' </summary>
        Private Function MemoryLimitExceeded(server As SDK.Objects.Server, memoryUsage As Long, VirtualServerMonitoringOptions As VirtualServerMonitoringOptions, sendDetectionEmails As Boolean, eventLogText As String) As Boolean
            Try
                LogManager.WriteDebug(eventLogText)
                Dim monitorActions As VirtualServerMemoryActions
                If sendDetectionEmails Then
                    monitorActions = VirtualServerMonitoringOptions.MemoryLimitMaxDetectionsActions
                Else
                    monitorActions = VirtualServerMonitoringOptions.MemoryLimitActions
                End If
                Dim val As New SDK.Database.XmlField
                ' All three statistics start at the current usage in MB. ReducedMemoryBy and
                ' MemoryUsageAfterReduce change only if a reduce action runs.
                val("MemoryUsage") = Math.Round(memoryUsage / 1024 / 1024, 2)
                val("ReducedMemoryBy") = 0
                val("MemoryUsageAfterReduce") = Math.Round(memoryUsage / 1024 / 1024, 2)

                ' Stopping services wins over restarting when both flags are set, because of the
                ' ElseIf. Either action re-reads usage afterward and restarts the detection streak
                ' at 0.
                If SDK.Misc.Flags.ContainsFlag(monitorActions, VirtualServerMemoryActions.StopServicesUntilMemoryIsWithingLimits) Then
                    val("ReducedMemoryBy") = SDK.Remote.ServiceManager.GetInstance().ReduceVirtualServerMemoryUsage(server.ServerId, server.Memory)
                    val("MemoryUsageAfterReduce") = Math.Round(SDK.Remote.ServiceManager.GetInstance().GetVirtualServerMemoryUsage(server.ServerId) / 1024 / 1024, 2)
                    _MemoryExceededCount(server.ServerId) = 0
                ElseIf SDK.Misc.Flags.ContainsFlag(monitorActions, VirtualServerMemoryActions.RestartServicesUntilMemoryIsWithingLimits) Then
                    val("ReducedMemoryBy") = SDK.Remote.ServiceManager.GetInstance().ReduceVirtualServerMemoryUsageWithRestart(server.ServerId, server.Memory)
                    val("MemoryUsageAfterReduce") = Math.Round(SDK.Remote.ServiceManager.GetInstance().GetVirtualServerMemoryUsage(server.ServerId) / 1024 / 1024, 2)
                    _MemoryExceededCount(server.ServerId) = 0
                End If

                'build script utility using the virtual server as base
                Dim scriptUtility As New SDK.Scripting.ScriptUtility(New SDK.Objects.ObjectList(New SDK.Objects.ObjectBase() {server}))
                scriptUtility.AddObject("MemoryStatistics", val)

                'get the owner of the virtual server so we can send to email address
                Dim owner As SDK.Objects.User = Nothing
                ' An owner id of 0 or less, or a failed lookup, leaves owner as Nothing, so no
                ' owner address is added later.
                If server.OwnerId > 0 Then
                    owner = New SDK.Objects.User()
                    owner.UserId = server.OwnerId
                    If Not owner.Find() Then owner = Nothing Else scriptUtility.AddObject(owner)
                End If

                If sendDetectionEmails Then
                    SendMailTemplates(scriptUtility, owner, 6, VirtualServerMonitoringOptions.MemoryLimitMaxDetectionsUserTemplateId, VirtualServerMonitoringOptions.MemoryLimitMaxDetectionsAdminTemplateId, SDK.Misc.Flags.ContainsFlag(monitorActions, VirtualServerMemoryActions.EmailUser))
                Else
                    SendMailTemplates(scriptUtility, owner, 5, VirtualServerMonitoringOptions.MemoryLimitMailUserTemplateId, VirtualServerMonitoringOptions.MemoryLimitMailAdminTemplateId, SDK.Misc.Flags.ContainsFlag(monitorActions, VirtualServerMemoryActions.EmailUser))
                End If

            Catch
                ' Resets the streak before rethrowing, so the next over-limit tick counts as a
                ' first detection again.
                _MemoryExceededCount(server.ServerId) = 0
                Throw
            End Try
        End Function

        ''' <summary>
        ''' Loads named custom templates only when a user or admin key is given. The user template
        ''' falls back to a default built from the module and template id. The admin template is
        ''' sent only when its key is found. Each send failure is logged and does not stop the other
        ''' mail.
        ''' </summary>
        Private Sub SendMailTemplates(scriptUtility As SDK.Scripting.ScriptUtility, owner As SDK.Objects.User, templateId As Integer, userTemplate As String, adminTemplate As String, sendToOwner As Boolean)
            Dim userMailTemplate As SDK.Objects.CustomMailTemplate = Nothing
            Dim adminMailTemplate As SDK.Objects.CustomMailTemplate = Nothing

            If Not String.IsNullOrEmpty(userTemplate) Or Not String.IsNullOrEmpty(adminTemplate) Then
                ' One lookup by system user, module and template id feeds both searches by unique
                ' key. A key that does not match leaves that template as Nothing.
                Dim templates As SDK.Objects.ObjectList = SDK.Objects.CustomMailTemplate.GetCustomMailTemplatesBasedOnId(SDK.Security.SecurityManager.SystemUserId, Constants.MODULE_ID, templateId)
                If Not String.IsNullOrEmpty(userTemplate) Then userMailTemplate = CType(templates.FindByUniqueKey(userTemplate), SDK.Objects.CustomMailTemplate)
                If Not String.IsNullOrEmpty(adminTemplate) Then adminMailTemplate = CType(templates.FindByUniqueKey(adminTemplate), SDK.Objects.CustomMailTemplate)
            End If

            If userMailTemplate Is Nothing Then userMailTemplate = New SDK.Objects.CustomMailTemplate(Constants.MODULE_ID, templateId)
            Dim companyInfo As SDK.Mail.CompanyInfo = Nothing

            Dim template As SDK.Mail.MailTemplate = userMailTemplate.Template
            Dim msg As SDK.Mail.MailMessage


            ' The owner is added as a recipient only when the EmailUser flag was set and the owner
            ' was found. Otherwise the message goes only to the addresses the template itself
            ' supplies.
            If userMailTemplate.Enabled And template.IsValid() Then
                companyInfo = New SDK.Mail.CompanyInfo(userMailTemplate.UserId)
                msg = scriptUtility.ProcessDynamicMailTemplate(companyInfo, template, True)
                If sendToOwner AndAlso owner IsNot Nothing Then msg.AddTo(owner)
                Try
                    msg.Send()
                Catch ex As Exception
                    LogManager.WriteError(ex)
                End Try
            End If

            If adminMailTemplate IsNot Nothing Then
                template = adminMailTemplate.Template
                If adminMailTemplate.Enabled And template.IsValid() Then
                    ' Reuses the company info built for the user mail, or builds it from the user
                    ' template's owner. The admin mail therefore uses the same company details as
                    ' the user mail.
                    If companyInfo Is Nothing Then companyInfo = New SDK.Mail.CompanyInfo(userMailTemplate.UserId)
                    msg = scriptUtility.ProcessDynamicMailTemplate(companyInfo, template, True)
                    Try
                        msg.Send()
                    Catch ex As Exception
                        LogManager.WriteError(ex)
                    End Try
                End If
            End If
        End Sub

    End Class
End Namespace
