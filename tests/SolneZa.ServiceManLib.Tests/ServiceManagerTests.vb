Imports System.Collections.Specialized
Imports System.Reflection
Imports System.Runtime.Remoting
Imports SolneZa.Interfaces.Server
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports IServiceManagerProxy = SolneZa.SDK.Remote.IServiceManagerProxy
Imports SolneZa.ServiceLauncherInterface
Imports SolneZa.ServiceManLib

''' <summary>
''' A service manager started in a folder of its own (Monitor.exe.config with the remoting channel,
''' one service "sleep 30" as service 902); its launcher for the default user runs in this process.
''' Tests that use it run one after another (same working folder).
''' </summary>
Public NotInheritable Class ServiceManagerFixture
    Implements IDisposable

    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "solneza-servicemanager-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _manager As New ServiceManager()

    Public Sub New()
        Directory.CreateDirectory(Root)
        ' The settings files are opened as the configurations of these two programs, so both must exist.
        File.WriteAllText(Path.Combine(Root, "Monitor.exe"), String.Empty)
        File.WriteAllText(Path.Combine(Root, "ServiceLauncher.exe"), String.Empty)
        File.WriteAllText(Path.Combine(Root, "Monitor.exe.config"),
            "<configuration><appSettings><add key=""Sys_thisServer"" value=""1"" /><add key=""LogPath"" value=""Logs"" /></appSettings>" &
            "<system.runtime.remoting><application><service>" &
            "<wellknown mode=""Singleton"" type=""SolneZa.ServiceManLib.ServiceManagerProxy, SolneZa.ServiceManLib"" objectUri=""MonitorService"" />" &
            "</service><channels><channel ref=""tcp"" name=""SolneZaServiceMan"" port=""0"" bindTo=""127.0.0.1"">" &
            "<serverProviders><formatter ref=""binary"" typeFilterLevel=""Full"" /></serverProviders>" &
            "</channel></channels></application></system.runtime.remoting></configuration>")
        CreateService(Root, 902)
        Directory.SetCurrentDirectory(Root)
        UseLocalLauncher()
        _manager.StartConsole()
    End Sub

    ''' <summary>
    ''' Writes Services/&lt;id&gt;/ServiceConfig.xml for a "sleep 30" that runs in root/game&lt;id&gt;.
    ''' </summary>
    Public Shared Function CreateService(root As String, serviceId As Integer) As String
        Dim configFolder As String = Path.Combine(root, "Services", CStr(serviceId))
        Dim gameFolder As String = Path.Combine(root, "game" & serviceId)
        Directory.CreateDirectory(configFolder)
        Directory.CreateDirectory(gameFolder)
        Dim config As New XmlField()
        config("ServiceID") = serviceId
        config("ProcessStarter") = "/bin/sleep"
        config("ExeCMD") = "30"
        config("ServicePath") = gameFolder
        config("ServiceStartupMode") = CInt(ServiceStartup.Manual)
        config.SaveToFile(Path.Combine(configFolder, "ServiceConfig.xml"))
        Return configFolder
    End Function

    ''' <summary>
    ''' The default user's launcher, as the service manager would reach it, lives in this process.
    ''' </summary>
    Public Shared Sub UseLocalLauncher()
        If Utility.AppSettings Is Nothing Then Utility.AppSettings = New NameValueCollection()
        ServiceManager.ServiceLaunchers("solneza") = New ServiceLauncher()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The monitor thread sleeps between rounds, so Stop leaves it; it is ended here.
        Dim monitorThread = CType(GetType(ServiceManager).GetField("MonitorThread", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(_manager), Threading.Thread)
        _manager.Stop(True)
        monitorThread?.Abort()
        Try
            Directory.Delete(Root, True)
        Catch
        End Try
    End Sub
End Class

<CollectionDefinition("ServiceManager")>
Public NotInheritable Class ServiceManagerCollection
    Implements ICollectionFixture(Of ServiceManagerFixture)
End Class

<Collection("ServiceManager")>
Public Class ServiceManagerTests
    Private ReadOnly _fixture As ServiceManagerFixture

    Public Sub New(fixture As ServiceManagerFixture)
        _fixture = fixture
    End Sub

    <Fact>
    Public Sub ControllerStartsReportsAndStopsAProcess()
        Dim controller As ProcessController = ProcessController.CreateProcessController(ServiceManagerFixture.CreateService(_fixture.Root, 901))

        Assert.True(controller.Start())
        Dim running As ServiceStatusInfo = controller.GetStatus()
        Assert.Equal(ServiceStatus.Running, running.ServiceStatus)
        Assert.True(Directory.Exists("/proc/" & running.ProcessId))

        Assert.True(controller.Stop())
        Assert.Equal(ServiceStatus.Stopped, controller.GetStatus().ServiceStatus)
        Assert.False(Directory.Exists("/proc/" & running.ProcessId))
    End Sub

    <Fact>
    Public Sub AnUnexpectedExitRaisesProcessCrashedOnce()
        ' With no restart left, the crash is handled without the 10 second restart pause; the
        ' crash scripts clear the temp folder that the monitor's settings name.
        Utility.AppSettings("MaxRestartCount") = "0"
        Utility.AppSettings("TempPath") = "temp"
        Dim controller As ProcessController
        Try
            controller = ProcessController.CreateProcessController(ServiceManagerFixture.CreateService(_fixture.Root, 903))
        Finally
            Utility.AppSettings.Remove("MaxRestartCount")
        End Try
        Dim crashes As Integer = 0
        AddHandler controller.ProcessCrashed, Sub(sender, e) Threading.Interlocked.Increment(crashes)

        Assert.True(controller.Start())
        Process.Start("kill", "-9 " & controller.GetStatus().ProcessId).WaitForExit()
        Dim waited As Integer = 0
        While crashes = 0 AndAlso waited < 10000
            Threading.Thread.Sleep(100)
            waited += 100
        End While
        Threading.Thread.Sleep(2000)

        Assert.Equal(1, crashes)
    End Sub

    <Fact>
    Public Sub TheProcFallbackFindsAChildFromItsStatLine()
        Using child As Process = Process.Start(New ProcessStartInfo("/bin/sleep", "30") With {.UseShellExecute = False})
            Try
                Dim found As New List(Of Integer)
                LinuxProcessController.GetSubProcessesRecursive(Process.GetCurrentProcess().Id, found)
                Assert.Contains(child.Id, found)
            Finally
                child.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ServiceManagerStartsAndStopsThroughRemoting()
        Dim proxy As IServiceManagerProxy = SolneZa.SDK.Remote.ServiceManager.GetInstance()
        Assert.True(RemotingServices.IsTransparentProxy(proxy))

        Assert.Equal(ServiceStatus.Running, proxy.Start(902, "test", "tester", String.Empty).ServiceStatus)
        Assert.Equal(ServiceStatus.Running, proxy.GetStatus(902).ServiceStatus)
        proxy.WriteConsoleCommand(902, "status")
        Assert.Equal(ServiceStatus.Stopped, proxy.Stop(902, "test", "tester", String.Empty).ServiceStatus)
        Dim unknown = Assert.ThrowsAny(Of Exception)(Function() proxy.GetStatus(999))
        Assert.Contains("999", unknown.Message)
    End Sub
End Class
