Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Collections.Specialized
Imports System.Web
Imports System.Web.Hosting
Imports System.Xml
Imports SolneZa.Interfaces.Server
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports IServiceManagerProxy = SolneZa.SDK.Remote.IServiceManagerProxy
Imports SolneZa.ServiceLauncherInterface
Imports SolneZa.ServiceManLib

''' <summary>
''' A service manager (226) started in a folder of its own, reached by remoting as the monitor's
''' web services reach it; its services run the game-server stand-in (server.sh, GameServer.exe)
''' as the seeded game definition launches it. The launcher of the default user runs in this process.
''' </summary>
Public NotInheritable Class GameServerFixture
    Implements IDisposable

    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "solneza-gameservices-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _manager As New ServiceManager()

    Public Sub New()
        Directory.CreateDirectory(Root)
        File.WriteAllText(Path.Combine(Root, "Monitor.exe"), String.Empty)
        File.WriteAllText(Path.Combine(Root, "ServiceLauncher.exe"), String.Empty)
        File.WriteAllText(Path.Combine(Root, "Monitor.exe.config"),
            "<configuration><appSettings><add key=""Sys_thisServer"" value=""1"" /><add key=""LogPath"" value=""Logs"" /></appSettings>" &
            "<system.runtime.remoting><application><service>" &
            "<wellknown mode=""Singleton"" type=""SolneZa.ServiceManLib.ServiceManagerProxy, SolneZa.ServiceManLib"" objectUri=""MonitorService"" />" &
            "</service><channels><channel ref=""tcp"" name=""SolneZaServiceMan"" port=""0"" bindTo=""127.0.0.1"">" &
            "<serverProviders><formatter ref=""binary"" typeFilterLevel=""Full"" /></serverProviders>" &
            "</channel></channels></application></system.runtime.remoting></configuration>")
        Directory.SetCurrentDirectory(Root)
        If Utility.AppSettings Is Nothing Then Utility.AppSettings = New NameValueCollection()
        ServiceManager.ServiceLaunchers("solneza") = New ServiceLauncher()
        _manager.StartConsole()
    End Sub

    ''' <summary>A free UDP and TCP port on this machine.</summary>
    Public Shared Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Return port
    End Function

    ''' <summary>
    ''' Lays out the game's files (server.sh, GameServer.exe) in root/game&lt;id&gt; and writes the
    ''' service manager's Services/&lt;id&gt;/ServiceConfig.xml that runs server.sh on the port and
    ''' stops it with the stop command.
    ''' </summary>
    Public Function CreateService(serviceId As Integer, port As Integer, Optional stopCommand As String = "quit") As String
        Dim gameFolder As String = Path.Combine(Root, "game" & serviceId)
        Directory.CreateDirectory(gameFolder)
        For Each name As String In {"server.sh", "GameServer.exe"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), Path.Combine(gameFolder, name), True)
        Next
        Process.Start("chmod", "+x """ & Path.Combine(gameFolder, "server.sh") & """").WaitForExit()

        Dim configFolder As String = Path.Combine(Root, "Services", CStr(serviceId))
        Directory.CreateDirectory(configFolder)
        Dim config As New XmlField()
        config("ServiceID") = serviceId
        config("ProcessStarter") = Path.Combine(gameFolder, "server.sh")
        config("ExeCMD") = "-ip 127.0.0.1 -port " & port
        config("ServicePath") = gameFolder
        config("EnableConsoleLog") = True
        config("StopCommand") = stopCommand
        config("StopTimeOut") = 5
        config("ServiceStartupMode") = CInt(SolneZa.SDK.Objects.ServiceStartup.Manual)
        config.SaveToFile(Path.Combine(configFolder, "ServiceConfig.xml"))
        Return gameFolder
    End Function

    ''' <summary>Waits up to thirty seconds for the condition (the machine may be busy).</summary>
    Public Shared Function WaitFor(condition As Func(Of Boolean)) As Boolean
        For i As Integer = 1 To 300
            If condition() Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return condition()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim monitorThread = CType(GetType(ServiceManager).GetField("MonitorThread", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(_manager), Threading.Thread)
        _manager.Stop(True)
        monitorThread?.Abort()
        Try
            Directory.Delete(Root, True)
        Catch
        End Try
    End Sub
End Class

<CollectionDefinition("GameServer")>
Public NotInheritable Class GameServerCollection
    Implements ICollectionFixture(Of GameServerFixture)
End Class

''' <summary>
''' The service jobs of the control panel as the service manager (226), the monitor's web services
''' (219, 220) and the SDK (215) carry them out against the game-server stand-in.
''' </summary>
<Collection("GameServer")>
Public Class GameServiceTests
    Private ReadOnly _fixture As GameServerFixture

    Public Sub New(fixture As GameServerFixture)
        _fixture = fixture
    End Sub

    Private Shared Function ReadLog(gameFolder As String) As String
        Dim log As String = Path.Combine(gameFolder, "logs", "server.log")
        If Not File.Exists(log) Then Return String.Empty
        Using reader As New StreamReader(New FileStream(log, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            Return reader.ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub StartConsoleQueryAndStop_ChangeTheGameServersStatus()
        Dim port As Integer = GameServerFixture.FreePort()
        Dim gameFolder As String = _fixture.CreateService(911, port)
        Dim proxy As IServiceManagerProxy = SolneZa.SDK.Remote.ServiceManager.GetInstance()
        proxy.Install(911)

        Assert.Equal(ServiceStatus.Running, proxy.Start(911, "test", "tester", String.Empty).ServiceStatus)
        Assert.True(GameServerFixture.WaitFor(Function() ReadLog(gameFolder).Contains("started on 127.0.0.1:" & port)))
        Assert.Equal(ServiceStatus.Running, proxy.GetStatus(911).ServiceStatus)

        ' Console: the monitor's web method that the web console's input calls (220) hands the
        ' command to the server's standard input; it shows in its log and its console output.
        HttpContext.Current = New HttpContext(New SoapRequest())
        Try
            Call New SolneZa.Monitor.Standard.WebServices.ServiceManager().WriteConsoleCommand(911, "say hello players")
        Finally
            HttpContext.Current = Nothing
        End Try
        Assert.True(GameServerFixture.WaitFor(Function() ReadLog(gameFolder).Contains("Server: hello players")))
        Assert.Contains("Server: hello players", File.ReadAllText(Path.Combine(gameFolder, "console.log")))

        ' Query status: the seeded game's protocol (219 SourceUtf8) read by the SDK's query results (215).
        Dim reply As String = New SolneZa.Monitor.GameHosting.WebServices.QueryProtocols.SourceUtf8().Query("SourceUtf8", "127.0.0.1", port, gameFolder, 911)
        Dim doc As New XmlDocument()
        doc.LoadXml(reply)
        Assert.Equal("200", doc.SelectSingleNode("//result").Attributes("status").Value)
        Dim results = SolneZa.GameHosting.SDK.GameMonitor.ServerQuery.GetQueryResults(Text.Encoding.UTF8.GetBytes(reply))
        Assert.Equal(16, results.MaxPlayers)
        Assert.Equal("default", results.Map)

        Assert.Equal(ServiceStatus.Stopped, proxy.Stop(911, "test", "tester", String.Empty).ServiceStatus)
        Assert.Equal(ServiceStatus.Stopped, proxy.GetStatus(911).ServiceStatus)
        Assert.Contains("Server stopped", ReadLog(gameFolder))

        ' Delete: the service manager forgets the service.
        proxy.Uninstall(911)
        Assert.ThrowsAny(Of Exception)(Function() proxy.GetStatus(911))
    End Sub

    ''' <summary>
    ''' Stop commands with a read-console line between them: that line waits, and only the
    ''' commands reach the server's console.
    ''' </summary>
    <Fact>
    Public Sub StopCommandsWithAReadConsoleLine_SendOnlyTheCommands()
        Dim port As Integer = GameServerFixture.FreePort()
        Dim gameFolder As String = _fixture.CreateService(915, port, "say bye" & vbLf & "#SolneZa_ReadConsoleOutput#:200" & vbLf & "quit")
        Dim proxy As IServiceManagerProxy = SolneZa.SDK.Remote.ServiceManager.GetInstance()
        proxy.Install(915)

        proxy.Start(915, "test", "tester", String.Empty)
        Assert.True(GameServerFixture.WaitFor(Function() ReadLog(gameFolder).Contains("started on")))
        Assert.Equal(ServiceStatus.Stopped, proxy.Stop(915, "test", "tester", String.Empty).ServiceStatus)
        Dim log As String = ReadLog(gameFolder)
        Assert.Contains("Server: bye", log)
        Assert.DoesNotContain("Unknown command", log)
        Assert.Contains("Server stopped", log)
        proxy.Uninstall(915)
    End Sub

    ''' <summary>
    ''' The monitor's site (a copy of deploy/monitor) for server 1, reached as the control panel
    ''' reaches it: the game-hosting port check (219) and the service manager's start and stop (220).
    ''' </summary>
    <MariaDbFact>
    Public Sub MonitorSite_ChecksPortsAndStartsAndStopsAService()
        Dim port As Integer = GameServerFixture.FreePort()
        Dim gameFolder As String = _fixture.CreateService(914, port)
        SolneZa.SDK.Remote.ServiceManager.GetInstance().Install(914)
        UseApplicationDatabase("solneza_web_services_tests")
        Using site As New ShippedSite("monitor", CStr(Utility.AppSettings("ConnectionString")))
            ' The service manager's port file and running mark in the monitor's folder, the site's working folder.
            File.Copy(Path.Combine(_fixture.Root, "Monitor.exe.service"), "Monitor.exe.service")
            File.WriteAllText("TcaMonitor.active", String.Empty)
            MonitorConfiguration.ThisServerId = 1
            Dim db = DatabaseManager.CreateDatabaseManager()
            Try
                db.ExecuteNonQuery($"UPDATE TCAServer SET StandardPort = {site.Port} WHERE ServerId = 1")
                db.ExecuteNonQuery("DELETE FROM gsp_Services WHERE ServiceId = 914")
                db.ExecuteNonQuery("INSERT INTO gsp_Services (ServiceId, ServerId, UserId, GameId) VALUES (914, 1, 1, 1)")
            Finally
                db.Disconnect()
            End Try
            Dim utilities = New SolneZa.GameHosting.SDK.Objects.Server(1).GameHostingUtilitiesService
            Dim service As New SolneZa.SDK.Objects.Service(914)

            Assert.True(utilities.IsPortAvailable(SolneZa.GameHosting.SDK.Objects.UniquePorts.Server, "127.0.0.1", port))
            Assert.Equal(ServiceStatus.Running, service.Start("test", "tester", String.Empty).ServiceStatus)
            Assert.True(GameServerFixture.WaitFor(Function() ReadLog(gameFolder).Contains("started on 127.0.0.1:" & port)))
            Assert.False(utilities.IsPortAvailable(SolneZa.GameHosting.SDK.Objects.UniquePorts.Server, "127.0.0.1", port))
            Assert.Equal(ServiceStatus.Stopped, service.Stop("test", "tester", String.Empty).ServiceStatus)
            Assert.Contains("Server stopped", ReadLog(gameFolder))
        End Using
    End Sub

    ''' <summary>A SOAP request to the monitor's web services, from a worker request of this (unsigned) assembly as the monitor's own web host makes it.</summary>
    Private Class SoapRequest
        Inherits SimpleWorkerRequest

        Public Sub New()
            MyBase.New("/", Path.GetTempPath(), "ServiceManager.asmx", String.Empty, New StringWriter())
        End Sub
    End Class

    <Fact>
    Public Sub AnAlreadyUsedPortIsRefused()
        Dim port As Integer = GameServerFixture.FreePort()
        Dim firstFolder As String = _fixture.CreateService(912, port)
        Dim secondFolder As String = _fixture.CreateService(913, port)
        Dim proxy As IServiceManagerProxy = SolneZa.SDK.Remote.ServiceManager.GetInstance()
        proxy.Install(912)
        proxy.Install(913)
        Try
            proxy.Start(912, "test", "tester", String.Empty)
            Assert.True(GameServerFixture.WaitFor(Function() ReadLog(firstFolder).Contains("started on")))

            ' The monitor's port check (220) that the create job asks refuses the port in use.
            ScriptedDatabase.Install()
            SolneZa.SDK.MonitorConfiguration.ThisServerId = 1
            ScriptedDatabase.Answer(ScriptedDatabase.Row("ServerId", 1, "Name", "Test"), "TCAServer")
            HttpContext.Current = New HttpContext(New SoapRequest())
            Assert.False(New SolneZa.Monitor.Standard.WebServices.OperatingSystem().IsPortAvailable("127.0.0.1", port, False))

            ' A second server on the same port does not come up.
            proxy.Start(913, "test", "tester", String.Empty)
            Assert.True(GameServerFixture.WaitFor(Function() ReadLog(secondFolder).Contains("Could not bind")))
            Assert.True(GameServerFixture.WaitFor(Function() proxy.GetStatus(913).ServiceStatus <> ServiceStatus.Running))
        Finally
            HttpContext.Current = Nothing
            proxy.Stop(912, "test", "tester", String.Empty)
        End Try
    End Sub
End Class
