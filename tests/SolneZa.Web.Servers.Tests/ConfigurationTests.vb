Imports System.Collections.Specialized
Imports System.Configuration
Imports System.Net
Imports System.Text.RegularExpressions

''' <summary>
''' The configuration utility (014 Default.aspx, no login needed) served by the project's web host
''' (233) from the shipped deploy/web: the wizard's steps are posted as a browser would, and Finish
''' writes the database settings into the monitor's settings file in the host's working folder and this
''' server's details into its row, which the utility shows again when opened anew.
''' </summary>
Public Class ConfigurationTests

    <MariaDbFact>
    Public Sub Configuration_SavesTheDatabaseSettingsAndThisServer_AndShowsThemAgain()
        TestDatabase.UseApplicationDatabase("solneza_web_servers_tests")
        Using site As New ShippedSite("web", CStr(SolneZa.SDK.Utility.AppSettings("ConnectionString")))
            ' The site's settings name no ConfigPath: Finish writes into the host's working folder.
            Dim monitorExe = Path.Combine(Environment.CurrentDirectory, SolneZa.SDK.Utility.MonitorConfigFile)
            File.WriteAllText(monitorExe, "")
            File.WriteAllText(monitorExe & ".config", "<?xml version=""1.0""?><configuration><appSettings>" &
                "<add key=""ConnectionString"" value=""Server=old;Database=old;User ID=old;Password=kept"" /><add key=""ThisServerId"" value=""1"" /></appSettings></configuration>")

            ' Intro (master server), licence, database, server details, overrides, finish.
            Dim url = "http://127.0.0.1:" & site.Port & "/Interface/Configuration/Default.aspx"
            Dim html As String = ShippedSite.Send(url, _cookies, Nothing)
            html = PostBack(url, html, "Configuration1$ServerType", "RadioButtonMasterServer", "Configuration1$ButtonNext", "Next")
            html = PostBack(url, html, "Configuration1$ButtonNext", "Next")
            ' The database the monitor's settings file names.
            Assert.Contains("value=""old""", html)
            html = PostBack(url, html, "Configuration1$DropDownListDBMS", "MySql", "Configuration1$TextBoxDatabaseServer", "db.local:3307",
                            "Configuration1$TextBoxDatabaseName", "panel", "Configuration1$TextBoxDatabaseServerUser", "panel_user", "Configuration1$ButtonNext", "Next")
            ' This server's row, its primary IP among this machine's addresses.
            Assert.Contains("<option selected=""selected"" value=""127.0.0.1"">", html)
            html = PostBack(url, html, "Configuration1$TextBoxFirewallIp", "10.1.2.3", "Configuration1$NumericTextBoxSecurePort", "8989", "Configuration1$ButtonNext", "Next")
            html = PostBack(url, html, "Configuration1$TextBoxRestrictedFiles", "app.exe;mod*.dll", "Configuration1$CheckBoxRestrictServiceExecutables", "on", "Configuration1$ButtonNext", "Next")
            PostBack(url, html, "Configuration1$Restart", "RadioButtonDontRestartMonitor", "Configuration1$ButtonFinish", "Finish")
            Dim saved = ConfigurationManager.OpenExeConfiguration(monitorExe).AppSettings.Settings
            Assert.Equal("SolneZa.DatabaseProviders.MySql.MySqlConnectorManager, SolneZa.DatabaseProviders.MySql", saved("DatabaseClass").Value)
            Dim connection As New Data.Common.DbConnectionStringBuilder() With {.ConnectionString = saved("ConnectionString").Value}
            Assert.Equal("db.local", connection("Server"))
            Assert.Equal("3307", connection("Port"))
            Assert.Equal("panel", connection("Database"))
            Assert.Equal("panel_user", connection("User ID"))
            ' No password typed: the stored one stays.
            Assert.Equal("kept", connection("Password"))
            Assert.Equal("1", saved("ThisServerId").Value)
            Dim server As New SolneZa.SDK.Objects.Server(1)
            Assert.Equal("10.1.2.3", server.FirewallIp)
            Assert.Equal(8989, server.SecurePort)
            ' The overrides where the FTP server reads them (SecurityConfig/OverridePopup of the monitor's folder).
            Dim popup As New SolneZa.SDK.Database.XmlField()
            popup.LoadFromFile(Path.Combine(Environment.CurrentDirectory, "SecurityConfig", "OverridePopup"))
            Assert.Equal("app.exe;mod*.dll", popup.GetValue("Blacklist"))
            Assert.True(CBool(popup.GetValue("RestrictServiceExe")))

            ' Opened anew, the utility shows what Finish wrote.
            html = PostBack(url, ShippedSite.Send(url, _cookies, Nothing), "Configuration1$ServerType", "RadioButtonMasterServer", "Configuration1$ButtonNext", "Next")
            html = PostBack(url, html, "Configuration1$ButtonNext", "Next")
            Assert.Contains("value=""panel_user""", html)
            html = PostBack(url, html, "Configuration1$ButtonNext", "Next")
            Assert.Contains("value=""10.1.2.3""", html)
            Assert.Contains("value=""8989""", html)
            html = PostBack(url, html, "Configuration1$ButtonNext", "Next")
            Assert.Contains("app.exe;mod*.dll", html)
        End Using
    End Sub

    ''' <summary>Posts the page's hidden fields with <paramref name="fields"/> (name, value, ...).</summary>
    Private Function PostBack(url As String, html As String, ParamArray fields As String()) As String
        Dim form As New NameValueCollection
        For Each input As Match In Regex.Matches(html, "<input[^>]*type=""hidden""[^>]*>")
            form(Regex.Match(input.Value, "name=""([^""]*)""").Groups(1).Value) = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=""([^""]*)""").Groups(1).Value)
        Next
        For i = 0 To fields.Length - 1 Step 2
            form(fields(i)) = fields(i + 1)
        Next
        Return ShippedSite.Send(url, _cookies, form)
    End Function

    Private ReadOnly _cookies As New CookieContainer()

End Class
