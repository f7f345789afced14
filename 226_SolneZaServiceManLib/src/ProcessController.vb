' Provides the shared base for per-platform controllers that start, stop and watch one service
' process described by ServiceConfig.xml in the service folder. CreateProcessController reads that
' file and picks a Windows or Linux subclass, or a multi-process variant when ForceAllProcessesAnd
' is set. Subclasses supply the abstract start, stop and status operations. The base keeps the
' loaded config and writes the PID, handle and main-module name to text files beside it so they
' can be read back later. It also maps the configured ports through uPnP, runs configured scripts
' on service events, and computes CPU and memory usage from successive samples of the process
' tree.
Imports System.IO
Imports System.Threading
Imports SolneZa.ServiceLauncherInterface
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Remote
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Scripting.Engines
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Utility
Imports SolneZa.Interfaces.Database
Imports SolneZa.Interfaces.Server

''' <summary>
''' Subclasses implement the process operations, and this class holds the config and the shared
''' helpers. The three process events are raised only through the protected Raise* methods.
''' </summary>
<Serializable()> _
Public MustInherit Class ProcessController

#Region "Abstract Methods"

    ''' <summary>
    ''' Subclasses implement these per platform. The base calls GetStatus when raising events,
    ''' HasExited before sampling resources and before deleting port maps, and GetAllProcesses to
    ''' collect the PIDs whose usage is summed.
    ''' </summary>
    Public MustOverride Function GetStatus() As ServiceStatusInfo
    Public MustOverride Function RecoverProcess() As ServiceStatusInfo
    Public MustOverride Function HasExited() As Boolean
    Public MustOverride Function ShowMainWindow() As Boolean
    Public MustOverride Function HideMainWindow() As Boolean
    Public MustOverride Function GetConsoleLogFile() As String
    ''' <summary>
    ''' RefreshResourceUsage passes True here and skips any returned PID that is zero or negative.
    ''' </summary>
    Public MustOverride Function GetAllProcesses(ByVal forResourceUsage As Boolean) As List(Of Integer)
    Public MustOverride Function Start() As Boolean
    Public MustOverride Function [Stop]() As Boolean

#End Region

    ' Methods
#Region "Methods"

#Region "Constructors"

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Loaded from ServiceConfig.xml in the service folder at construction and replaced wholesale
    ''' by ReloadConfig. Every config-backed property reads whichever instance is current.
    ''' </summary>
    Private _serviceConfig As XmlField
    Private _servicePath, _serviceConfigPath As String
    Protected _startError As Exception

    ''' <summary>
    ''' The read time is recorded in UTC so it compares directly with File.GetLastWriteTimeUtc in
    ''' ReloadConfigIfChanged.
    ''' </summary>
    Public Sub New(ByVal servicePath As String)
        Me._servicePath = servicePath
        Me._serviceConfig = New XmlField
        Me._serviceConfigPath = Path.Combine(servicePath, "ServiceConfig.xml")
        Me._serviceConfig.LoadFromFile(Me._serviceConfigPath)
        Me._lastReadConfig = Now.ToUniversalTime
    End Sub

    Private _LastWebControlWrapperId As Integer
    Public Property LastWebControlWrapperId() As Integer
        Get
            Return _LastWebControlWrapperId
        End Get
        Set(ByVal value As Integer)
            _LastWebControlWrapperId = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 0 when HardwareConfigID is absent. ReloadConfig applies its priority override
    ''' only when this is positive.
    ''' </summary>
    Public ReadOnly Property VirtualServer() As Integer
        Get
            Return ServiceConfig.GetValue("HardwareConfigID", 0)
        End Get
    End Property

    ''' <summary>
    ''' File name, relative to the service folder, that holds the recorded main-module name.
    ''' Subclasses may change it before writing or reading.
    ''' </summary>
    Private _moduleFile As String = "ProcessModule.txt"
    Protected Property ModuleFile() As String
        Get
            Return _moduleFile
        End Get
        Set(ByVal value As String)
            _moduleFile = value
        End Set
    End Property

    ''' <summary>
    ''' File name, relative to the service folder, that WriteHandle writes the process handle to.
    ''' Subclasses may change it.
    ''' </summary>
    Private _handleFile As String = "ProcessHandle.txt"
    Protected Property HandleFile() As String
        Get
            Return _handleFile
        End Get
        Set(ByVal value As String)
            _handleFile = value
        End Set
    End Property

    ''' <summary>
    ''' Resolves the PID and delegates to the Process overload. An unknown PID makes GetProcessById
    ''' throw, and the exception is logged rather than propagated.
    ''' </summary>
    Public Overridable Sub SetProcessAffinity(ByVal pid As Integer, ByVal affinity As Long)
        Try
            SetProcessAffinity(Process.GetProcessById(pid), affinity)
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' An affinity of 0 means all processors; for example, a four-processor machine gets 15 from
    ''' GetAffinityOfAllProcessors. Errors such as an exited process or a rejected mask are only
    ''' logged.
    ''' </summary>
    Public Overridable Sub SetProcessAffinity(ByVal p As Process, ByVal affinity As Long)
        Try
            If (affinity = 0) Then affinity = GetAffinityOfAllProcessors()
            p.ProcessorAffinity = New IntPtr(affinity)
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the config on its own, before any controller exists, to choose the subclass. The
    ''' chosen constructor then loads the same file again.
    ''' </summary>
    Shared Function CreateProcessController(ByVal servicePath As String) As ProcessController
        Dim configField As New XmlField
        configField.LoadFromFile(Path.Combine(servicePath, "ServiceConfig.xml"))

        ' The multi-process variants are created by type name from the SolneZa.ServiceManLib
        ' assembly. Type.GetType is told to throw if the type cannot be loaded, so that
        ' failure reaches the caller.
        If configField.HasValue("ForceAllProcessesAnd") AndAlso configField("ForceAllProcessesAnd") Then
            ' Reached only when ForceAllProcessesAnd is present and true. On any other operating
            ' system, control falls through to the single-process choice below, which also has no
            ' match.
            Select Case Misc.Server.GetCurrentOperatingSystem()
                Case OperatingSystem.Windows
                    Return Activator.CreateInstance(Type.GetType("SolneZa.ServiceManLib.WindowsProcessControllerMultiProcess, SolneZa.ServiceManLib", True), servicePath)
                Case OperatingSystem.Linux
                    Return Activator.CreateInstance(Type.GetType("SolneZa.ServiceManLib.MultiProcessLinuxProcessController, SolneZa.ServiceManLib", True), servicePath)
            End Select
        End If

        ' Default single-process controllers, one per platform.
        Select Case Misc.Server.GetCurrentOperatingSystem()
            Case OperatingSystem.Windows
                Return New WindowsProcessController(servicePath)
            Case OperatingSystem.Linux
                Return New LinuxProcessController(servicePath)
        End Select

        ' Any operating system other than Windows or Linux yields Nothing, so the caller receives
        ' no controller.
        Return Nothing
    End Function

    ''' <summary>
    ''' Overwrites ProcessPID.txt with the PID as decimal text. FileShare.ReadWrite lets ReadPID or
    ''' another process open the file at the same time. Failures are only logged.
    ''' </summary>
    Protected Sub WritePID(ByVal pid As Integer)
        Try
            Dim processPath As String = Path.Combine(Me._servicePath, "ProcessPID.txt")
            Using writer As New StreamWriter(New FileStream(processPath, FileMode.Create, FileAccess.Write, FileShare.ReadWrite))
                writer.Write(pid)
                writer.Close()
            End Using
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the handle's numeric value as text in HandleFile. Nothing in this class reads it
    ''' back.
    ''' </summary>
    Protected Sub WriteHandle(ByVal handle As IntPtr)
        Try
            Dim processPath As String = Path.Combine(Me._servicePath, HandleFile)
            Using writer As New StreamWriter(New FileStream(processPath, FileMode.Create, FileAccess.Write, FileShare.ReadWrite))
                writer.Write(handle)
                writer.Close()
            End Using
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' On failure the module file is deleted, so MainModuleMatchesFile cannot match against a
    ''' partly written or stale name.
    ''' </summary>
    Protected Sub WriteMainModule(ByVal moduleSaveInfo As String)
        Try
            Dim processPath As String = Path.Combine(Me._servicePath, _moduleFile)
            Using writer As New StreamWriter(New FileStream(processPath, FileMode.Create, FileAccess.Write, FileShare.ReadWrite))
                writer.Write(moduleSaveInfo)
                writer.Close()
            End Using
        Catch ex As Exception
            Dim modulePath As String = Path.Combine(Me._servicePath, _moduleFile)
            If (File.Exists(modulePath)) Then
                File.Delete(modulePath)
            End If
            LogManager.WriteError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' True only when the string recorded by WriteMainModule equals the process's current one,
    ''' which lets a caller check that a PID read back from file still belongs to the same program.
    ''' A missing file reads as empty.
    ''' </summary>
    Protected Function MainModuleMatchesFile(ByVal p As Process) As Boolean
        If (p Is Nothing) Then Return False
        Return (ReadMainModule() = GetModuleSaveInfo(p))
    End Function

    ''' <summary>
    ''' The default identity is the main module's file name. Reading MainModule can throw for
    ''' processes that have exited or cannot be inspected, and that exception reaches the caller.
    ''' </summary>
    Protected Overridable Function GetModuleSaveInfo(ByVal p As Process) As String
        If (p Is Nothing) Then Return String.Empty
        Return p.MainModule.ModuleName
    End Function

    ''' <summary>
    ''' Returns 0 when the file is missing, its text is not numeric, or reading fails, so 0 stands
    ''' for no recorded PID.
    ''' </summary>
    Protected Function ReadPID() As Integer
        Try
            Dim processPath As String = Path.Combine(Me._servicePath, "ProcessPID.txt")
            If File.Exists(processPath) Then
                Using reader As New StreamReader(New FileStream(processPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                    Dim pidText As String = reader.ReadToEnd()
                    Dim pid As Integer
                    If IsNumeric(pidText) Then
                        pid = CInt(pidText)
                    Else
                        pid = 0
                    End If
                    reader.Close()
                    Return pid
                End Using
            Else
                Return 0
            End If
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' Returns the recorded module string, or empty when the file is missing or unreadable.
    ''' </summary>
    Protected Function ReadMainModule() As String
        Try
            Dim modulePath As String = Path.Combine(Me._servicePath, _moduleFile)
            If File.Exists(modulePath) Then
                Using reader As New StreamReader(New FileStream(modulePath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                    Dim moduleInfo As String = reader.ReadToEnd()
                    If (moduleInfo Is Nothing) Then moduleInfo = String.Empty
                    reader.Close()
                    Return moduleInfo
                End Using
            Else
                Return String.Empty
            End If
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try

        Return String.Empty
    End Function

    ''' <summary>
    ''' Replaces the config object instead of changing it in place, so the RunPriority override
    ''' below applies to freshly loaded values on each reload. The constructor's own load does not
    ''' apply this override.
    ''' </summary>
    Public Overridable Sub ReloadConfig()
        Me._serviceConfig = New XmlField
        Me._serviceConfig.LoadFromFile(Me._serviceConfigPath)
        Me._lastReadConfig = Now.ToUniversalTime
        ' For a virtual server whose DisableVSPriority app setting is true, RunPriority is set to
        ' Normal on the loaded config.
        If VirtualServer > 0 Then
            Dim appsetting As String = Utility.AppSettings.Get("DisableVSPriority")
            ' The string converts implicitly to Boolean, so text that is neither a Boolean nor a
            ' number throws here.
            If Not String.IsNullOrEmpty(appsetting) AndAlso appsetting Then
                Me._serviceConfig("RunPriority") = ProcessPriorityClass.Normal
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts at 1900 so that any existing file counts as newer; the constructor sets it to the
    ''' load time straight away.
    ''' </summary>
    Private _lastReadConfig As DateTime = New Date(1900, 1, 1)
    ''' <summary>
    ''' Compares the file's UTC write time with the UTC time of the last load. For example, an edit
    ''' at 10:00:05 after a load at 10:00:00 triggers a reload, while an unchanged file costs only
    ''' one timestamp read.
    ''' </summary>
    Public Overridable Sub ReloadConfigIfChanged()
        If File.GetLastWriteTimeUtc(_serviceConfigPath) > _lastReadConfig Then
            ReloadConfig()
        End If
    End Sub

    ''' <summary>
    ''' Each event carries a fresh GetStatus snapshot, not the EventArgs passed in.
    ''' </summary>
    Protected Sub RaiseProcessStopped(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent ProcessStopped(sender, New ServiceManagerEventArgs(GetStatus()))
    End Sub

    ''' <summary>
    ''' Read once for all controllers in the process and held as Object, so Nothing means the value
    ''' has not been read yet. A failed or unconvertible database read caches False.
    ''' </summary>
    Private Shared _SendProcessCrashedMessage As Object = Nothing

    ''' <summary>
    ''' Raises ProcessCrashed first, then skips crash scripts while the status is Starting.
    ''' Otherwise it runs the ProcessCrashed scripts and, when the flag is set, the
    ''' ServiceCrashedMessage scripts. A script error that is not ignored propagates out of here
    ''' after the event has already been raised.
    ''' </summary>
    Protected Sub RaiseProcessCrashed(ByVal sender As Object, ByVal e As EventArgs)
        'Send message when process crashes.
        If _SendProcessCrashedMessage Is Nothing Then
            Try
                _SendProcessCrashedMessage = CBool(GetDatabaseValue("SendProcessCrashedMessage", "ServerProperties"))
            Catch
                _SendProcessCrashedMessage = False
            End Try
        End If
        RaiseEvent ProcessCrashed(sender, New ServiceManagerEventArgs(GetStatus()))

        'If in progress of restart then don't run process crash script
        If GetStatus().ServiceStatus = ServiceStatus.Starting Then Return

        ' Scripts run with PID 0 here, so their ProcessId variable is 0.
        ExecuteScripts(0, ServiceManagerEvent.ProcessCrashed)

        If (CBool(_SendProcessCrashedMessage)) Then
            ExecuteScripts(0, ServiceManagerEvent.ServiceCrashedMessage)
        End If
    End Sub

    Protected Sub RaiseProcessStarted(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent ProcessStarted(sender, New ServiceManagerEventArgs(GetStatus()))
    End Sub

    ''' <summary>
    ''' Creates the port maps.
    ''' </summary>
    Public Sub CreatePortMaps()
        ' Nothing is mapped unless uPnP detection is enabled. Each positive entry of ServicePorts
        ' is mapped for both TCP and UDP with the same external and internal port, so 27015 gives
        ' two mappings.
        If ServiceManager.DetectuPnPDevice Then
            ' CType throws if ServicePorts holds anything other than a List(Of Integer). A Nothing
            ' value skips mapping.
            Dim list As List(Of Integer) = CType(Me.ServiceConfig.GetObject("ServicePorts"), List(Of Integer))
            If list IsNot Nothing Then
                For Each p As Integer In list
                    If p > 0 Then
                        ' tcp
                        uPnP.CreatePortMap(uPnP.IpProtocol.TCP, p, p)

                        ' udp
                        uPnP.CreatePortMap(uPnP.IpProtocol.UDP, p, p)
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Verifies the port maps.
    ''' </summary>
    Public Sub VerifyPortMaps()
        ' Uses the same port selection as CreatePortMaps but checks each mapping instead of
        ' creating it.
        If ServiceManager.DetectuPnPDevice Then
            Dim list As List(Of Integer) = CType(Me.ServiceConfig.GetObject("ServicePorts"), List(Of Integer))
            If list IsNot Nothing Then
                For Each p As Integer In list
                    If p > 0 Then
                        ' tcp
                        uPnP.VerifyForwardedPort(uPnP.IpProtocol.TCP, p, p)

                        ' udp
                        uPnP.VerifyForwardedPort(uPnP.IpProtocol.UDP, p, p)
                    End If
                Next
            End If
        End If
    End Sub


    ''' <summary>
    ''' Deletes the port maps.
    ''' </summary>
    Public Sub DeletePortMaps()
        ' Uses the same port selection and logs once per service before removing both protocol
        ' mappings for each port.
        If ServiceManager.DetectuPnPDevice Then
            Dim list As List(Of Integer) = CType(Me.ServiceConfig.GetObject("ServicePorts"), List(Of Integer))
            If list IsNot Nothing Then
                LogManager.WriteDebug("Removing uPnP Ports for service : {0}", Me.ServiceId)
                For Each p As Integer In list
                    If p > 0 Then
                        ' tcp
                        uPnP.DeletePortMap(uPnP.IpProtocol.TCP, p, p)

                        ' udp
                        uPnP.DeletePortMap(uPnP.IpProtocol.UDP, p, p)
                    End If
                Next
            End If
        End If
    End Sub

    Public ReadOnly Property Owner() As String
        Get
            Return _serviceConfig.GetValue("ServicePlayername")
        End Get
    End Property

    Public ReadOnly Property ServiceId() As Integer
        Get
            Return _serviceConfig.GetValue("ServiceID")
        End Get
    End Property

    Public ReadOnly Property FriendlyName() As String
        Get
            Return _serviceConfig.GetValue("FriendlyName")
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return _serviceConfig.GetValue("Description")
        End Get
    End Property

    Public ReadOnly Property InteractWithDesktop() As Boolean
        Get
            Return _serviceConfig.GetValue("InteractWithDesktop")
        End Get
    End Property

    Public ReadOnly Property StartOnCPU0() As Boolean
        Get
            Return _serviceConfig.GetValue("StartOnCPU0")
        End Get
    End Property

    Public ReadOnly Property StopDelay() As Integer
        Get
            Return _serviceConfig.GetValue("ServiceStopDelay")
        End Get
    End Property

    ''' <summary>
    ''' The IntPtr is built from a Long when the stored value is already a Long, and otherwise from
    ''' its Integer conversion. A missing value converts to 0.
    ''' </summary>
    Public Overridable ReadOnly Property Affinity() As IntPtr
        Get
            If (TypeOf (_serviceConfig.GetValue("ProcessorAffinity", 0)) Is Long) Then
                Return New IntPtr(CLng(_serviceConfig.GetValue("ProcessorAffinity")))
            Else
                Return New IntPtr(CInt(_serviceConfig.GetValue("ProcessorAffinity")))
            End If
        End Get
    End Property

    Public ReadOnly Property ServicePath() As String
        Get
            Return Me._servicePath
        End Get
    End Property

    Public ReadOnly Property ServiceConfig() As XmlField
        Get
            Return Me._serviceConfig
        End Get
    End Property

    ''' <summary>
    ''' The numeric setting is converted to Integer and then implicitly to the enum, without
    ''' checking that it is a defined member.
    ''' </summary>
    Public ReadOnly Property Startup() As ServiceStartup
        Get
            Return CInt(Me._serviceConfig.GetValue("ServiceStartupMode"))
        End Get
    End Property

    ''' <summary>
    ''' Gets the service process base priority.
    ''' </summary>
    Public ReadOnly Property Priority() As ProcessPriorityClass
        Get
            ' RunPriority may have been forced to Normal by ReloadConfig.
            Return CInt(Me._serviceConfig.GetValue("RunPriority"))
        End Get
    End Property

    Public ReadOnly Property StartError() As Exception
        Get
            Return Me._startError
        End Get
    End Property

    Protected MustOverride Sub KillProcessTree()

    Protected _processStarter As String = String.Empty
    Public ReadOnly Property ProcessStarter() As String
        Get
            ' This text is passed to GetServiceLauncherProxy when stopping with console
            ' commands; empty means the default (solneza) launcher.
            Return _processStarter
        End Get
    End Property

#End Region

#Region "Scripts"

    ''' <summary>
    ''' Runs the event's scripts without a launcher, then clears the service temp folder, falling
    ''' back to GetTempPath when ServiceTempPath is empty. It deletes *.tmp files and every file
    ''' whose name contains the service id between dots (for service 42, log.42.txt). Delete
    ''' failures are ignored, and if a script throws, the cleanup does not happen.
    ''' </summary>
    Protected Sub ExecuteScripts(ByVal pid As Integer, ByVal serviceEvent As ServiceManagerEvent)
        ExecuteScripts(pid, serviceEvent, Nothing)

        Dim tempPath As String = CStr(Me._serviceConfig("ServiceTempPath"))

        If String.IsNullOrEmpty(tempPath) Then
            tempPath = GetTempPath()
        End If

        Dim di As New DirectoryInfo(tempPath)
        If di.Exists Then
            Dim files As FileInfo() = di.GetFiles("*.tmp")
            For Each file As FileInfo In files
                Try
                    file.Delete()
                Catch
                End Try
            Next

            Dim filesService As FileInfo() = di.GetFiles(String.Format("*.{0}.*", ServiceId))
            For Each fileService As FileInfo In filesService
                Try
                    fileService.Delete()
                Catch
                End Try
            Next
        End If
    End Sub

#Region "Event Scripts"


#End Region

    ''' <summary>
    ''' Runs, in config order, each script whose event matches and whose text is non-empty, each in
    ''' a fresh engine instance created from its TypeName.
    ''' </summary>
    Protected Overridable Sub ExecuteScripts(ByVal pid As Integer, ByVal serviceEvent As ServiceManagerEvent, ByVal serviceLauncher As ServiceLauncher)
        Dim scripts() As ServiceManagerScript = CType(Me._serviceConfig.GetObject("ServiceScripts"), ServiceManagerScript())
        If scripts Is Nothing Then
            LogManager.WriteDebug("Service {0} doesn't have any scripts.", Me.ServiceId)
            Exit Sub
        End If

        LogManager.WriteDebug("Service {0} has {1} scripts.", Me.ServiceId, scripts.Length)

        Dim shouldExecuteWebServerScripts As Boolean = True

        ' W3SVCSettings.xml is looked up relative to the current working directory. BlockElevate
        ' in that file suppresses every script of this service, not only web server ones.
        If System.IO.File.Exists("W3SVCSettings.xml") Then
            Dim w3svcSettings As New XmlField
            w3svcSettings.LoadFromFile("W3SVCSettings.xml")

            If CBool(w3svcSettings.GetValue("BlockElevate", False)) Then
                LogManager.WriteDebug("Service {0} is Web Server and script elevation is disabled.", Me.ServiceId)
                shouldExecuteWebServerScripts = False
            End If
        End If

        If shouldExecuteWebServerScripts = True Then
            Dim executedScripts As Integer = 0
            For Each script As ServiceManagerScript In scripts
                If Not String.IsNullOrEmpty(script.Script) Then
                    If script.ServiceEvent = serviceEvent Then
                        Try
                            LogManager.WriteDebug("Executing the script for service {0}, and for event {1}.", Me.ServiceId, serviceEvent.ToString)
                            ' Type.GetType with throwOnError True makes an unknown TypeName raise
                            ' an exception, which the Catch handles like any other script failure.
                            Dim e As IScriptingEngine = CType(Activator.CreateInstance(Type.GetType(script.TypeName, True)), IScriptingEngine)
                            e.SetScript(script.Script)

                            ' Exposes every non-null config value twice, with dots turned into
                            ' underscores: key Port.Game becomes both Port_Game and
                            ' Service_Port_Game.
                            For Each key As String In Me._serviceConfig.Keys()
                                If Not Me._serviceConfig.GetValue(key) Is Nothing Then
                                    e.AddVariable(key.Replace("."c, "_"c), Me._serviceConfig.GetValue(key))
                                    e.AddVariable("Service_" & key.Replace("."c, "_"c), Me._serviceConfig.GetValue(key))
                                End If
                            Next

                            ' Both spellings are set so scripts can use either name.
                            e.AddVariable("ProcessId", pid)
                            e.AddVariable("PID", pid)
                            e.AddVariable("ServiceID", ServiceId)
                            e.AddVariable("ServiceId", ServiceId)

                            If Not String.IsNullOrEmpty(Me._serviceConfig("ServiceFilesPath")) AndAlso Directory.Exists(Me._serviceConfig("ServiceFilesPath")) Then
                                e.AddVariable("ServiceFilesPath", Me._serviceConfig("ServiceFilesPath"))
                            End If

                            ' Launcher access and the controller itself are exposed only when a
                            ' launcher was passed. The wrapper limits scripts to StartProcess.
                            If serviceLauncher IsNot Nothing Then
                                e.AddVariable("Launcher", New ServiceLauncherWrapper(serviceLauncher))
                                e.AddVariable("ServiceLauncher", New ServiceLauncherWrapper(serviceLauncher))
                            End If

                            If serviceLauncher IsNot Nothing Then
                                e.AddVariable("ServiceManager", Me)
                            End If

                            Dim cred As Credentials = Nothing
                            ' Credentials stay Nothing unless the script asks to run as the
                            ' service user.
                            If script.RunAsServiceUser Then
                                cred = ServiceManager.GetRunAsCredentials(ServiceId)
                            End If

                            e.Execute(cred)
                            LogManager.WriteDebug("Completed the execution of the script for service {0}.", Me.ServiceId)

                            executedScripts += 1
                        Catch ex As Exception
                            LogManager.WriteError(ex)
                            ' Every error is logged. Unless IgnoreErrors is set, a per-event debug
                            ' line is also written and the exception is rethrown, which stops the
                            ' remaining scripts.
                            If Not script.IgnoreErrors Then
                                Select Case serviceEvent
                                    Case ServiceManagerEvent.AfterStart
                                        LogManager.WriteDebug("Start failed for service {0}", Me.ServiceId)
                                    Case ServiceManagerEvent.ProcessCrashed
                                        LogManager.WriteDebug("Service Crashed for service {0}", Me.ServiceId)
                                    Case ServiceManagerEvent.AfterStop
                                        LogManager.WriteDebug("Service Stopped for service {0}", Me.ServiceId)
                                    Case ServiceManagerEvent.ServiceCrashedMessage
                                        LogManager.WriteDebug("Crash message Failed for service {0}", Me.ServiceId)
                                End Select

                                Throw ex
                            End If
                        End Try
                    Else
                        LogManager.WriteDebug("Didn't execute script for service {0}.  Script service event is {1} vs {2} process event.", Me.ServiceId, script.ServiceEvent.ToString, serviceEvent.ToString)
                    End If
                Else
                    LogManager.WriteDebug("Didn't execute script for service {0}.  Script has nothing to execute.", Me.ServiceId)
                End If
            Next

            ' The summary is logged only when at least one script ran.
            If executedScripts > 0 Then
                LogManager.WriteDebug("Completed executing SERVICE {0} SCRIPTS ({1} out of {2} scripts were executed for event {3})", Me.ServiceId, executedScripts, scripts.Length, serviceEvent.ToString())
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Baselines from the previous sample: total CPU milliseconds of the tree, the UTC sample time
    ''' (still 1900 before the first sample) and the tick count.
    ''' </summary>
    Private _lastTotalCpuTime As Double
    Private _lastResourceCalculation As DateTime = New Date(1900, 1, 1)
    Private _lastResourceTicks As Long = 0
    ''' <summary>
    ''' Latest results written by RefreshResourceUsage: CPU percent, working-set bytes summed over
    ''' the tree, and that sum as a percent of systemMemory.
    ''' </summary>
    Public _currentCpu As Double
    Public _currentMemory As Long
    Public _currentMemoryPercentage As Double
    ''' <summary>
    ''' Sums working set and CPU time over GetAllProcesses(True). For each PID it prefers a match in
    ''' allProcesses, then a cached Process object, then a fresh lookup that is added to the cache.
    ''' The first call after construction only records baselines; later calls compute CPU as the
    ''' CPU-time delta divided by the elapsed time. An exception is written to the console, and any
    ''' field not yet assigned keeps its earlier value.
    ''' </summary>
    Public Overridable Sub RefreshResourceUsage(processorCount As Integer, systemMemory As ULong, allProcesses() As Process)
        Try
            ' When the service has exited, the cached Process objects are disposed and dropped,
            ' and the previous figures stay as they were.
            If HasExited() Then
                For Each p In _refreshProcessCache
                    If p.Value IsNot Nothing Then
                        p.Value.Dispose()
                    End If
                Next
                _refreshProcessCache.Clear()
                Exit Sub
            End If

            Dim list As List(Of Integer) = GetAllProcesses(True)

            Dim memory As Long = 0
            Dim lastTotalCpuTime As Double = Me._lastTotalCpuTime
            Dim lastCalculation As DateTime = Me._lastResourceCalculation
            Dim lastTicks As Long = Me._lastResourceTicks
            Dim totalCpuTime As Double = 0
            Dim currentTime As DateTime = Now
            Dim utcCurrentTime As DateTime = currentTime.ToUniversalTime()
            Dim currentTicks As Long = GetCurrentTicks()

            For Each i As Integer In list
                Try
                    If (i > 0) Then
                        Dim p As Process = Nothing
                        If (Not allProcesses Is Nothing) Then
                            For Each pr As Process In allProcesses
                                If (pr.Id = i) Then
                                    p = pr
                                    Exit For
                                End If
                            Next
                        End If
                        ' A cached object is refreshed so that HasExited, WorkingSet64 and
                        ' TotalProcessorTime are current.
                        If (p Is Nothing AndAlso _refreshProcessCache.ContainsKey(i)) Then
                            p = _refreshProcessCache(i)
                            p.Refresh()
                        End If

                        If (p Is Nothing) Then
                            p = Process.GetProcessById(i)
                            _refreshProcessCache.Item(i) = p
                        End If

                        If Not p.HasExited Then
                            memory = memory + p.WorkingSet64

                            Dim totalProcTime As Double = GetTotalProcessorTimeMilliSeconds(p)

                            totalCpuTime += totalProcTime
                        End If

                    End If
                Catch e As ArgumentException
                    ' GetProcessById throws ArgumentException for a PID that is not running. The
                    ' whole cache is dropped so stale objects are not reused, and that PID
                    ' contributes nothing this round.
                    _refreshProcessCache.Clear()
                Catch ex As Exception
                    _refreshProcessCache.Clear()
                    LogManager.WriteError(ex)
                End Try
            Next

            Me._currentMemory = memory

            ' For example, 536870912 bytes out of 8589934592 gives 6.25. A systemMemory of 0
            ' yields infinity or NaN instead of an exception, because this is floating-point
            ' division.
            Me._currentMemoryPercentage = Math.Round(Me._currentMemory / CDbl(systemMemory) * 100, 2)

            Me._lastTotalCpuTime = totalCpuTime
            Me._lastResourceCalculation = utcCurrentTime
            Me._lastResourceTicks = currentTicks

            ' Year 1900 marks that there is no previous sample, so the first call leaves
            ' _currentCpu unchanged.
            If lastCalculation.Year <> 1900 Then
                ' Delta in milliseconds. For example, 2000 ms consumed over 1000 ms elapsed on 4
                ' processors gives 2000/1000*100/4 = 50. A process leaving the tree can make the
                ' delta negative, and the result is then clamped to 0.
                Dim lastRunCpu As Double = totalCpuTime - lastTotalCpuTime
                If CalculateCpuUsageWithTicks Then
                    ' Environment.TickCount counts milliseconds, so both branches divide
                    ' milliseconds by milliseconds.
                    Dim totalTime As Long = currentTicks - lastTicks
                    Me._currentCpu = Math.Round((lastRunCpu / totalTime * 100 / CType(IIf(DivideCpuUsageByNumberOfProcs, processorCount, 1), Integer)), 2)
                    If Me._currentCpu < 0 Then Me._currentCpu = 0
                Else
                    Dim totalTimeEndCredTime As TimeSpan = utcCurrentTime.Subtract(lastCalculation)
                    Me._currentCpu = Math.Round((lastRunCpu / totalTimeEndCredTime.TotalMilliseconds * 100 / CType(IIf(DivideCpuUsageByNumberOfProcs, processorCount, 1), Integer)), 2)
                    If Me._currentCpu < 0 Then Me._currentCpu = 0
                End If
            End If
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Keyed by PID and kept across calls. Entries are removed only by clearing the whole cache.
    ''' </summary>
    Private _refreshProcessCache As New Dictionary(Of Integer, Process)
    ''' <summary>
    ''' A subclass returning False reports CPU against a single processor, so values can exceed 100.
    ''' </summary>
    Protected Overridable ReadOnly Property DivideCpuUsageByNumberOfProcs() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' When True, elapsed time comes from GetCurrentTicks instead of the UTC clock.
    ''' </summary>
    Protected Overridable ReadOnly Property CalculateCpuUsageWithTicks() As Boolean
        Get
            Return False
        End Get
    End Property

    Protected Overridable Function GetCurrentTicks() As Long
        Return Environment.TickCount
    End Function
    Protected Overridable Function GetTotalProcessorTimeMilliSeconds(p As Process) As Double
        Return p.TotalProcessorTime.TotalMilliseconds
    End Function

    ''' <summary>
    ''' -1 means the mask has not been computed yet. Once computed, it is cached for the lifetime of
    ''' the process across all controllers.
    ''' </summary>
    Private Shared _allProcessors As Long = -1
    ''' <summary>
    ''' Builds a mask with one bit per processor: runV takes the values 1, 2, 4, ... and each is
    ''' added, so 4 processors give 1+2+4+8 = 15, that is 2^n - 1. If the arithmetic overflows,
    ''' Long.MaxValue is cached instead.
    ''' </summary>
    Public Shared Function GetAffinityOfAllProcessors() As Long
        If _allProcessors <> -1 Then
            Return _allProcessors
        End If

        Try
            Dim processAffinityFlag As Long = 0
            If (processAffinityFlag = 0) Then
                Dim runV As Long = 0
                Dim cpuCount = Misc.Server.GetProcessorCount()
                For x = 1 To cpuCount
                    If (runV = 0) Then
                        runV = 1
                    Else
                        runV = runV * 2
                    End If
                    processAffinityFlag = processAffinityFlag + runV
                Next
            End If
            _allProcessors = processAffinityFlag
        Catch ex As OverflowException
            _allProcessors = Long.MaxValue
        End Try
        Return _allProcessors
    End Function

    ''' <summary>
    ''' Sends StopCommand to the process console through the service launcher. Without the marker,
    ''' the whole text goes out in one WriteCommand. With it, the text is split on line feeds and
    ''' each line is sent separately with the marker removed, except lines that start with the
    ''' marker, which pause: #SolneZa_ReadConsoleOutput#:3000 sleeps 3000 ms, and a marker without a
    ''' numeric part does nothing. A thread abort ends the sequence without logging.
    ''' </summary>
    Protected Sub StopWithConsoleCommands()
        Try
            Dim cmd As String = CStr(ServiceConfig("StopCommand"))
            If (cmd.IndexOf("#SolneZa_ReadConsoleOutput#", StringComparison.InvariantCultureIgnoreCase) = -1) Then
                ServiceManager.GetServiceLauncherProxy(Me, ProcessStarter, ServiceId, False).WriteCommand(ServiceId, cmd)
            Else
                Dim readLauncher As ServiceLauncher = ServiceManager.GetServiceLauncherProxy(Me, ProcessStarter, ServiceId, False)
                Dim cmds As String() = cmd.Split(ControlChars.Lf)
                For Each c As String In cmds
                    If (c.Trim.StartsWith("#SolneZa_ReadConsoleOutput#", StringComparison.InvariantCultureIgnoreCase)) Then
                        Dim sleepParts As String() = c.Trim.Split(":"c)
                        If (sleepParts.Length > 1 AndAlso IsNumeric(sleepParts(1))) Then
                            Thread.Sleep(CInt(sleepParts(1)))
                        End If
                    Else
                        readLauncher.WriteCommand(ServiceId, c.Replace("#SolneZa_ReadConsoleOutput#", String.Empty))
                    End If
                Next
            End If
        Catch ti As ThreadAbortException
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing here; subclasses can override it to apply limits.
    ''' </summary>
    Public Overridable Sub UpdateServiceLimits()

    End Sub

#End Region
#Region "Events"


    ''' <summary>
    ''' Shadows hides any same-named members from a base type.
    ''' </summary>
    Public Shadows Event ProcessStopped(ByVal sender As Object, ByVal e As ServiceManagerEventArgs)
    Public Shadows Event ProcessCrashed(ByVal sender As Object, ByVal e As ServiceManagerEventArgs)
    Public Shadows Event ProcessStarted(ByVal sender As Object, ByVal e As ServiceManagerEventArgs)

#End Region

#Region "Wrapper classes"

    ''' <summary>
    ''' Handed to scripts instead of the launcher itself. It exposes only the two StartProcess
    ''' overloads and returns the launcher's integer result unchanged.
    ''' </summary>
    Public Class ServiceLauncherWrapper
        Private _launcher As ServiceLauncher
        Public Sub New(ByVal launcher As ServiceLauncher)
            Me._launcher = launcher
        End Sub

        ' Methods
        Public Function StartProcess(ByVal workDir As String, ByVal exe As String, ByVal cmdLine As String) As Integer
            Return Me._launcher.StartProcess(workDir, exe, cmdLine)
        End Function

        Public Function StartProcess(ByVal workDir As String, ByVal exe As String) As Integer
            Return Me._launcher.StartProcess(workDir, exe)
        End Function
    End Class

#End Region

End Class
