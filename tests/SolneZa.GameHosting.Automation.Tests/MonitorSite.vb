Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' The monitor's web services (220 Standard, 219 GameHosting) served on a free local port by the
''' monitor's web host (233), in a temporary site folder whose bin holds this test's assemblies.
''' The site's settings point the SDK at the test database; the monitor's request gate (a licence
''' check) is the host component's and stays out, as the tests begin behind it.
''' </summary>
Friend NotInheritable Class MonitorSite
    Implements IDisposable

    Public ReadOnly Port As Integer
    Public ReadOnly Folder As String
    Private ReadOnly _server As SolneZa.WebServer.Server
    Private ReadOnly _thread As Thread

    Public Sub New(connectionString As String)
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()

        Folder = Path.Combine(Path.GetTempPath(), "solneza-monitor-site-" & Guid.NewGuid().ToString("N"))
        Dim bin = Path.Combine(Folder, "bin")
        Directory.CreateDirectory(bin)
        For Each assembly In Directory.GetFiles(Path.GetDirectoryName(GetType(MonitorSite).Assembly.Location), "*.dll")
            File.Copy(assembly, Path.Combine(bin, Path.GetFileName(assembly)))
        Next
        WriteService("Monitor/Standard/FileSystem.asmx", "SolneZa.Monitor.Standard.WebServices.FileSystem, SolneZa.Monitor.Standard.WebServices")
        WriteService("Monitor/Standard/OperatingSystem.asmx", "SolneZa.Monitor.Standard.WebServices.OperatingSystem, SolneZa.Monitor.Standard.WebServices")
        WriteService("Monitor/GameHosting/ServerUtilities.asmx", "SolneZa.Monitor.GameHosting.WebServices.ServerUtilities, SolneZa.Monitor.GameHosting.WebServices")
        Dim folders = String.Join("", {"SharedPath", "LogPath", "CachePath", "TempPath", "BackupPath"}.Select(
            Function(name) $"<add key=""{name}"" value=""{Path.Combine(Path.GetTempPath(), "solneza-tests", name)}""/>"))
        File.WriteAllText(Path.Combine(Folder, "web.config"),
            "<?xml version=""1.0""?><configuration><appSettings>" &
            "<add key=""DatabaseClass"" value=""SolneZa.DatabaseProviders.MySql.MySqlConnectorManager, SolneZa.DatabaseProviders.MySql""/>" &
            $"<add key=""ConnectionString"" value=""{connectionString}""/><add key=""IsEncrypted"" value=""false""/>" &
            "<add key=""IsDebugEnabled"" value=""false""/><add key=""IsDebugSqlEnabledFromWebConfig"" value=""false""/><add key=""Cache.Enabled"" value=""false""/>" & folders &
            "</appSettings><system.web><compilation debug=""true""/><customErrors mode=""Off""/></system.web></configuration>")

        _server = New SolneZa.WebServer.Server("http://127.0.0.1", Port, "/", Folder, SolneZa.WebServer.Server.DefaultDefaultDocuments, SolneZa.WebServer.Server.DefaultRestrictedDirs)
        _thread = New Thread(AddressOf _server.Start) With {.IsBackground = True}
        _thread.Start()
        Dim waited As Integer = 0
        While Not (_server.Started Or _server.Errored) AndAlso waited < 60000
            Thread.Sleep(100)
            waited += 100
        End While
        If _server.Errored Then Throw _server.StartException
    End Sub

    Private Sub WriteService(virtualPath As String, className As String)
        Dim file = Path.Combine(Folder, virtualPath)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, $"<%@ WebService Class=""{className}"" %>")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _server.Stop()
        _thread.Join(30000)
        Try
            Directory.Delete(Folder, True)
        Catch
        End Try
    End Sub

End Class
