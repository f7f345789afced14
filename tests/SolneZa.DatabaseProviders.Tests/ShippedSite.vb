Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Xml.Linq

''' <summary>
''' A copy of a site the project ships (deploy/web, deploy/monitor) laid out by deploy/site.py and
''' served by the project's web host (233) on a free local port, as SolneZa-WebHost.exe serves it.
''' The copy stands in deploy/&lt;name&gt; of a temporary folder and the process works in that
''' folder's deploy/bin, as the monitor does, so the site's relative folders stay in the temporary
''' folder. Of its settings only the database connection is pointed at the test database.
''' </summary>
Public NotInheritable Class ShippedSite
    Implements IDisposable

    Public ReadOnly Port As Integer
    Public ReadOnly Folder As String
    Private ReadOnly _root As String = Path.Combine(Path.GetTempPath(), "solneza-site-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _workingFolder As String = Environment.CurrentDirectory
    Private ReadOnly _server As SolneZa.WebServer.Server
    Private ReadOnly _thread As Thread

    Public Sub New(name As String, connectionString As String)
        Folder = Path.Combine(_root, "deploy", name)
        Dim shipped = Path.Combine(TestDatabase.RepoRoot, "deploy", name)
        ' The shipped files only: bin is what site.py lays out from the build.
        For Each file In Directory.GetFiles(shipped, "*", SearchOption.AllDirectories)
            Dim relative = file.Substring(shipped.Length + 1)
            If relative.StartsWith("bin" & Path.DirectorySeparatorChar) Then Continue For
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(Folder, relative)))
            IO.File.Copy(file, Path.Combine(Folder, relative))
        Next
        Using site = Process.Start(New ProcessStartInfo("python3", $"""{Path.Combine(TestDatabase.RepoRoot, "deploy", "site.py")}"" ""{Folder}""") With {.UseShellExecute = False})
            site.WaitForExit()
            If site.ExitCode <> 0 Then Throw New InvalidOperationException("deploy/site.py failed for " & Folder)
        End Using
        Dim config = XDocument.Load(Path.Combine(Folder, "web.config"))
        For Each setting In config.Root.Element("appSettings").Elements("add")
            If {"ConnectionString", "DatabaseConnectionString"}.Contains(CStr(setting.Attribute("key"))) Then setting.SetAttributeValue("value", connectionString)
        Next
        config.Save(Path.Combine(Folder, "web.config"))
        Directory.CreateDirectory(Path.Combine(_root, "deploy", "bin"))
        Environment.CurrentDirectory = Path.Combine(_root, "deploy", "bin")

        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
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

    ''' <summary>A GET (no form) or a form POST to the site, with the cookies given; returns the page.</summary>
    Public Shared Function Send(url As String, cookies As CookieContainer, form As System.Collections.Specialized.NameValueCollection) As String
        Dim request = CType(WebRequest.Create(url), HttpWebRequest)
        request.CookieContainer = cookies
        If form IsNot Nothing Then
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            Using writer As New StreamWriter(request.GetRequestStream())
                writer.Write(String.Join("&", form.AllKeys.Select(Function(k) WebUtility.UrlEncode(k) & "=" & WebUtility.UrlEncode(form(k)))))
            End Using
        End If
        Using response = request.GetResponse(), reader As New StreamReader(response.GetResponseStream())
            Return reader.ReadToEnd()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _server.Stop()
        _thread.Join(30000)
        Environment.CurrentDirectory = _workingFolder
        Try
            Directory.Delete(_root, True)
        Catch
        End Try
    End Sub

End Class
