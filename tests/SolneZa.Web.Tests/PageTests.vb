Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports SolneZa.WebServer

Public Class PageTests

    ''' <summary>
    ''' A precompiled site holding the page assembly and its references (this test's output folder)
    ''' and the entries of the login page and its master page, as deploy/site.py writes them; its
    ''' settings point at the test database (the controls read their captions from it).
    ''' </summary>
    Private Shared Function CreateSite() As String
        Dim settings = SolneZa.SDK.Utility.AppSettings
        Dim site As String = Path.Combine(Path.GetTempPath(), "web-test-" & Guid.NewGuid().ToString("N"))
        Dim bin As String = Path.Combine(site, "bin")
        Directory.CreateDirectory(bin)
        For Each dll As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.dll")
            File.Copy(dll, Path.Combine(bin, Path.GetFileName(dll)))
        Next
        File.WriteAllText(Path.Combine(site, "PrecompiledApp.config"), "<precompiledApp version=""2"" updatable=""false""/>")
        File.WriteAllText(Path.Combine(bin, "default_aspx.compiled"),
            "<preserve resultType=""3"" virtualPath=""/Default.aspx"" assembly=""App_Web_SolneZa"" type=""ASP.default_aspx"" />")
        File.WriteAllText(Path.Combine(bin, "login_master.compiled"),
            "<preserve resultType=""3"" virtualPath=""/App_Themes_Code/Default/Login.master"" assembly=""App_Web_SolneZa"" type=""ASP.app_themes_code_default_login_master"" />")
        File.WriteAllText(Path.Combine(site, "web.config"),
            "<?xml version=""1.0""?><configuration><appSettings><add key=""AjaxEnabled"" value=""true""/>" &
            String.Concat(settings.AllKeys.Select(Function(k) "<add key=""" & k & """ value=""" & System.Security.SecurityElement.Escape(settings(k)) & """/>")) &
            "<add key=""AjaxCallBackEnabled"" value=""true""/></appSettings><system.web>" &
            "<compilation debug=""true"" targetFramework=""4.5""/><customErrors mode=""Off""/></system.web></configuration>")
        Directory.CreateDirectory(Path.Combine(site, "themes", "system", "Default"))
        File.WriteAllText(Path.Combine(site, "themes", "system", "Default", "Theme.config"), "")
        Return site
    End Function

    <MariaDbFact>
    Public Sub LoginPage_IsServedAndItsPostbackRefusesAWrongPassword()
        TestDatabase.UseApplicationDatabase("solneza_web_tests")
        Dim site As String = CreateSite()
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim server As New Server("http://127.0.0.1", port, "/", site, Server.DefaultDefaultDocuments, Server.DefaultRestrictedDirs)
        Dim serverThread As New Thread(AddressOf server.Start)
        serverThread.IsBackground = True
        serverThread.Start()
        Try
            Dim waited As Integer = 0
            While Not (server.Started Or server.Errored) AndAlso waited < 60000
                Thread.Sleep(100)
                waited += 100
            End While
            Assert.True(server.Started)

            Dim html As String
            Using client As New WebClient()
                html = client.DownloadString("http://127.0.0.1:" & port & "/Default.aspx")
            End Using

            ' The master page's body and the login control's fields, built by their compiled classes.
            Assert.Contains("LoginMainBody", html)
            Assert.Contains("Control Panel Login", html)
            Assert.Contains("name=""ctl00$ContentPlaceHolderMain$Login1$TextBoxUserId""", html)
            Assert.DoesNotContain(">WrongPassword</span>", html)

            ' A postback of the form with a wrong password (as the button's __doPostBack sends it) fires
            ' the login button's handler, which answers with the login control's warning.
            Dim form As New Specialized.NameValueCollection()
            For Each field As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(html, "<input type=""hidden"" name=""([^""]*)"" id=""[^""]*"" value=""([^""]*)""")
                form(field.Groups(1).Value) = Net.WebUtility.HtmlDecode(field.Groups(2).Value)
            Next
            form("ctl00$ContentPlaceHolderMain$Login1$TextBoxUserId") = "admin"
            form("ctl00$ContentPlaceHolderMain$Login1$TextBoxPassword") = "wrong"
            form("__EVENTTARGET") = "ctl00$ContentPlaceHolderMain$Login1$ButtonLogin"
            Using client As New WebClient()
                html = Text.Encoding.UTF8.GetString(client.UploadValues("http://127.0.0.1:" & port & "/Default.aspx", form))
            End Using
            Assert.Contains(">WrongPassword</span>", html)
        Finally
            server.Stop()
            serverThread.Join(30000)
            Try
                Directory.Delete(site, True)
            Catch
            End Try
        End Try
    End Sub

End Class
