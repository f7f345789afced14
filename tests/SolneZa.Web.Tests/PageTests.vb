Imports System.Net

Public Class PageTests

    <MariaDbFact>
    Public Sub LoginPage_IsServedAndItsPostbackRefusesAWrongPassword()
        TestDatabase.UseApplicationDatabase("solneza_web_tests")
        Using site As New ShippedSite("web", CStr(SolneZa.SDK.Utility.AppSettings("ConnectionString")))
            Dim port = site.Port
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
        End Using
    End Sub

    <MariaDbFact>
    Public Sub LoginPage_LanguageChoiceSetsTheSessionsLanguage()
        TestDatabase.UseApplicationDatabase("solneza_web_tests")
        Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager(False)
        Try
            db.ExecuteNonQuery("INSERT IGNORE INTO Languages (LanguageId, Name, IsDefault) VALUES ('de-DE', 'Deutsch', 0)")
        Finally
            db.Disconnect()
        End Try
        Using site As New ShippedSite("web", CStr(SolneZa.SDK.Utility.AppSettings("ConnectionString")))
            Dim url = "http://127.0.0.1:" & site.Port & "/Default.aspx"
            Dim cookies As New CookieContainer()
            Dim html As String = ShippedSite.Send(url, cookies, Nothing)
            Assert.Contains(">Deutsch</option>", html)
            Assert.DoesNotContain("<option selected=""selected"" value=""de-DE"">", html)

            ' The list posts back on its choice; the session's language is the culture of the pages
            ' that follow (the list shows it chosen).
            PostChoice(url, cookies, html, "ctl00$ContentPlaceHolderMain$Login1$DropDownListLanguages", "de-DE")
            html = ShippedSite.Send(url, cookies, Nothing)
            Assert.Contains("<option selected=""selected"" value=""de-DE"">", html)
        End Using
    End Sub

    <MariaDbFact>
    Public Sub LoginPage_ThemeChoiceOutlastsTheBrowserSession()
        TestDatabase.UseApplicationDatabase("solneza_web_tests")
        Using site As New ShippedSite("web", CStr(SolneZa.SDK.Utility.AppSettings("ConnectionString")))
            Dim url = "http://127.0.0.1:" & site.Port & "/Default.aspx"
            Dim cookies As New CookieContainer()
            Dim html As String = ShippedSite.Send(url, cookies, Nothing)

            ' The theme list posts back on its choice; the choice is a cookie that lasts beyond the
            ' browser's session (15 days).
            PostChoice(url, cookies, html, "ctl00$ContentPlaceHolderMain$Login1$DropDownListTheme", "Default")
            Dim theme = cookies.GetCookies(New Uri(url))(".tcsi")
            Assert.NotNull(theme)
            Assert.Equal("Default", theme.Value)
            Assert.True(theme.Expires > DateTime.Now.AddDays(14), theme.Expires.ToString())
        End Using
    End Sub

    <MariaDbFact>
    Public Sub WebService_BasicCredentialsWithoutAPasswordAreSentToTheLogin()
        TestDatabase.UseApplicationDatabase("solneza_web_tests")
        Using site As New ShippedSite("web", CStr(SolneZa.SDK.Utility.AppSettings("ConnectionString")))
            ' A client that sends a user name alone is answered as an unknown login: the 401 of the
            ' basic authentication, which the site's forms login turns into its login page.
            Dim request = CType(WebRequest.Create("http://127.0.0.1:" & site.Port & "/Interface/Base/WebServices/SlowBind.asmx"), HttpWebRequest)
            request.AllowAutoRedirect = False
            request.Headers(HttpRequestHeader.Authorization) = "Basic " & Convert.ToBase64String(Text.Encoding.ASCII.GetBytes("admin"))
            Using response = CType(request.GetResponse(), HttpWebResponse)
                Assert.Equal(HttpStatusCode.Found, response.StatusCode)
                Assert.Contains("/Default.aspx?ReturnUrl=", response.Headers(HttpResponseHeader.Location))
            End Using
        End Using
    End Sub

    ' Posts the page back on a list's choice, with the page's hidden fields, as the list does.
    Private Shared Sub PostChoice(url As String, cookies As CookieContainer, html As String, list As String, value As String)
        Dim form As New Specialized.NameValueCollection()
        For Each field As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(html, "<input type=""hidden"" name=""([^""]*)"" id=""[^""]*"" value=""([^""]*)""")
            form(field.Groups(1).Value) = Net.WebUtility.HtmlDecode(field.Groups(2).Value)
        Next
        form(list) = value
        form("__EVENTTARGET") = list
        ShippedSite.Send(url, cookies, form)
    End Sub

End Class
