Imports System.Reflection
Imports System.Web
Imports System.Web.UI.WebControls
Imports SolneZa.SDK.Objects

''' <summary>
''' The voice host page's service tab: the service that runs the host's server program is saved with
''' the host and shown again when the host is opened (deploy/db.sh's MariaDB, security check off).
''' </summary>
<Collection("SDK settings")>
Public Class VoiceHostServiceTests

    Private Shared Function OpenHost() As ASP.interface_gamehosting_usercontrols_teamspeakserverdetails_ascx
        Dim host As New System.Web.UI.Page()
        HttpContext.Current = New HttpContext(New HttpRequest("", "http://localhost/x.aspx", "teamspeakid=901"), New HttpResponse(IO.TextWriter.Null))
        Dim page As New ASP.interface_gamehosting_usercontrols_teamspeakserverdetails_ascx()
        page.InitializeAsUserControl(host)
        ObjectBase.GlobalSkipSecurityCheck = True
        page.GetType().GetMethod("OnInit", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(page, {EventArgs.Empty})
        page.GetType().BaseType.GetMethod("TeamSpeakServerDetails_Load", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(page, {page, EventArgs.Empty})
        Return page
    End Function

    <MariaDbFact>
    Public Sub VoiceHost_SavesAndShowsTheServiceThatRunsItsServer()
        TestDatabase.UseApplicationDatabase("solneza_web_tasks_tests")
        Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
        db.ExecuteNonQuery("INSERT INTO TCA_GH_TeamSpeakServers (TS_Id, DatacenterId, UserId, BaseName, Version, BaseHostname, TSTelnetPort, TSSuperAdminLogin, Enabled) VALUES (901, 1, 1, 'voice service test', 3, '127.0.0.1', 10011, 'serveradmin', 1)")
        Try
            Dim page = OpenHost()
            CType(page.FindControl("CheckBoxTeamSpeakService"), CheckBox).Checked = True
            CType(page.FindControl("TextBoxTeamSpeakExecutable"), TextBox).Text = "ts3server"
            CType(page.FindControl("TextBoxTeamSpeakArguments"), TextBox).Text = "license_accepted=1"
            CType(page.FindControl("TextBoxTeamSpeakWorkingDir"), TextBox).Text = "/srv/ts3"
            Dim toolBar = CType(page.FindControl("TabToolBar1"), Global.Web.Base.TabToolBar)
            page.GetType().BaseType.GetMethod("ToolBar_ButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(page, {toolBar.ToolBar, New Telerik.Web.UI.RadToolBarEventArgs(toolBar.ButtonSave)})

            Dim service As New Service(New SolneZa.GameHosting.SDK.Objects.TeamSpeakServer(901).ServiceId)
            Assert.Equal({"ts3server", "license_accepted=1", "/srv/ts3"}, {service.Executable, service.CommandLineArguments, service.WorkingDirectory})
            Assert.Equal({1, 1}, {service.ServerId, service.UserId})

            Dim reopened = OpenHost()
            Assert.True(CType(reopened.FindControl("CheckBoxTeamSpeakService"), CheckBox).Checked)
            Assert.Equal("license_accepted=1", CType(reopened.FindControl("TextBoxTeamSpeakArguments"), TextBox).Text)
        Finally
            HttpContext.Current = Nothing
            db.ExecuteNonQuery("DELETE FROM gsp_Services WHERE ServiceId = (SELECT ServiceId FROM TCA_GH_TeamSpeakServers WHERE TS_Id = 901)")
            db.ExecuteNonQuery("DELETE FROM TCA_GH_TeamSpeakServers WHERE TS_Id = 901")
        End Try
    End Sub

End Class
