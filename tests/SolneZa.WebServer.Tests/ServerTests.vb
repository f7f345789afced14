Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports SolneZa.WebServer
Imports Xunit

Public Class ServerTests

    ''' <summary>
    ''' A site folder with a web.config, static files, a C# page (Mono compiles C# pages at run
    ''' time, not VB ones) and a be_basic.config that puts "secret" behind basic authentication.
    ''' </summary>
    Private Shared Function CreateSite() As String
        Dim site As String = Path.Combine(Path.GetTempPath(), "webserver-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(site)
        File.WriteAllText(Path.Combine(site, "web.config"),
            "<?xml version=""1.0""?><configuration><system.web><compilation debug=""true"" targetFramework=""4.5""/>" &
            "<customErrors mode=""Off""/></system.web></configuration>")
        File.WriteAllText(Path.Combine(site, "hello.txt"), "static hello")
        File.WriteAllText(Path.Combine(site, "secret.txt"), "secret")
        File.WriteAllText(Path.Combine(site, "be_basic.config"),
            "<?xml version=""1.0""?><configuration><appSettings><add key=""basic-locations"" value=""Secret""/></appSettings></configuration>")
        File.WriteAllText(Path.Combine(site, "echo.aspx"),
            "<%@ Page Language=""C#"" %><%= Request.HttpMethod + "" "" + Request.Form[""x""] %>")
        Return site
    End Function

    Private Shared Function FreePort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Return port
    End Function

    Private Shared Function StartServer(ByVal server As Server) As Thread
        Dim serverThread As New Thread(AddressOf server.Start)
        serverThread.IsBackground = True
        serverThread.Start()
        Dim waited As Integer = 0
        While Not (server.Started Or server.Errored) AndAlso waited < 60000
            Thread.Sleep(100)
            waited += 100
        End While
        If server.Errored Then Throw server.StartException
        Assert.True(server.Started)
        Return serverThread
    End Function

    Private Shared Sub StopServer(ByVal server As Server, ByVal serverThread As Thread, ByVal site As String)
        server.Stop()
        serverThread.Join(30000)
        Try
            Directory.Delete(site, True)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Returns the status code and body; error statuses too.
    ''' </summary>
    Private Shared Function Send(ByVal url As String, Optional ByVal postData As String = Nothing,
                                 Optional ByVal credentials As NetworkCredential = Nothing) As Tuple(Of Integer, String, WebHeaderCollection)
        Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
        request.Timeout = 60000
        If credentials IsNot Nothing Then
            request.Headers("Authorization") = "Basic " & Convert.ToBase64String(Encoding.ASCII.GetBytes(credentials.UserName & ":" & credentials.Password))
        End If
        If postData IsNot Nothing Then
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            Dim body As Byte() = Encoding.ASCII.GetBytes(postData)
            Using stream As Stream = request.GetRequestStream()
                stream.Write(body, 0, body.Length)
            End Using
        End If
        Dim response As HttpWebResponse
        Try
            response = CType(request.GetResponse(), HttpWebResponse)
        Catch ex As WebException When ex.Response IsNot Nothing
            response = CType(ex.Response, HttpWebResponse)
        End Try
        Using response
            Using reader As New StreamReader(response.GetResponseStream())
                Return Tuple.Create(CInt(response.StatusCode), reader.ReadToEnd(), response.Headers)
            End Using
        End Using
    End Function

    <Fact>
    Public Sub ServesStaticFilesAndPagesOfThePhysicalFolder()
        Dim site As String = CreateSite()
        Dim port As Integer = FreePort()
        Dim server As New Server("http://127.0.0.1", port, "/", site, Server.DefaultDefaultDocuments, Server.DefaultRestrictedDirs)
        Dim serverThread As Thread = StartServer(server)
        Try
            Dim root As String = "http://127.0.0.1:" & port & "/"
            Dim staticFile = Send(root & "hello.txt")
            Assert.Equal(200, staticFile.Item1)
            Assert.Equal("static hello", staticFile.Item2)
            ' A range request gets the bytes it names, from the first to the last one.
            Dim range As HttpWebRequest = CType(WebRequest.Create(root & "hello.txt"), HttpWebRequest)
            range.AddRange(0, 5)
            Using response As HttpWebResponse = CType(range.GetResponse(), HttpWebResponse), reader As New StreamReader(response.GetResponseStream())
                Assert.Equal("bytes", response.Headers("Accept-Ranges"))
                Assert.Equal("static", reader.ReadToEnd())
            End Using

            Dim post = Send(root & "echo.aspx", "x=42")
            Assert.Equal(200, post.Item1)
            Assert.Equal("POST 42", post.Item2.Trim())

            ' The restricted bin folder (which holds the host's own assembly) is not served.
            Assert.Equal(403, Send(root & "bin/SolneZa.WebServer.dll").Item1)
            ' A be_basic.config location asks for basic authentication on an anonymous site.
            Assert.Equal(401, Send(root & "secret.txt").Item1)
        Finally
            StopServer(server, serverThread, site)
        End Try
    End Sub

    Private Sub AcceptAdmin(ByVal sender As Object, ByRef e As AuthenticateEventArgs)
        e.IsAuthenticated = (e.User = "admin" AndAlso e.Password = "secret")
        If Not e.IsAuthenticated Then e.ErrorMessage = "refused " & e.User
    End Sub

    ''' <summary>
    ''' With authentication required on Unix, Start needs the search page "\_doSearch.aspx" in the
    ''' working directory; the test puts one there.
    ''' </summary>
    <Fact>
    Public Sub AuthenticateEventDecidesWhenAuthenticationIsRequired()
        Dim searchFile As String = Path.Combine(Environment.CurrentDirectory, "\_doSearch.aspx")
        Dim createdSearchFile As Boolean = Not File.Exists(searchFile)
        If createdSearchFile Then File.WriteAllText(searchFile, String.Empty)
        Dim site As String = CreateSite()
        Dim port As Integer = FreePort()
        Dim server As New Server("http://127.0.0.1", port, "/", site, Server.DefaultDefaultDocuments, Server.DefaultRestrictedDirs, True, "TestRealm")
        AddHandler server.Authenticate, AddressOf AcceptAdmin
        Dim serverThread As Thread = StartServer(server)
        Try
            Dim url As String = "http://127.0.0.1:" & port & "/hello.txt"
            Dim anonymous = Send(url)
            Assert.Equal(401, anonymous.Item1)
            Assert.Contains("TestRealm", anonymous.Item3("WWW-Authenticate"))

            Dim wrong = Send(url, Nothing, New NetworkCredential("admin", "wrong"))
            Assert.Equal(401, wrong.Item1)
            Assert.Equal("refused admin", wrong.Item2)

            Dim right = Send(url, Nothing, New NetworkCredential("admin", "secret"))
            Assert.Equal(200, right.Item1)
            Assert.Equal("static hello", right.Item2)
        Finally
            StopServer(server, serverThread, site)
            If createdSearchFile Then File.Delete(searchFile)
        End Try
    End Sub
End Class
