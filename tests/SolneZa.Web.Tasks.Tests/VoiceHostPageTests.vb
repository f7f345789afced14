Imports System.Reflection
Imports System.Web
Imports System.Web.UI.WebControls
Imports SolneZa.SDK.Objects

''' <summary>
''' The voice host page (110 TeamSpeakServerDetails with its compiled class) against deploy/db.sh's
''' MariaDB. The voice server's own query texts are hidden (n.a), so only the host record is stored
''' here; the login is blocked, so the page runs in a request with the SDK's security check off.
''' </summary>
<Collection("SDK settings")>
Public Class VoiceHostPageTests

    ''' <summary>The tool bar's Save stores a new voice host with its connection and version.</summary>
    <MariaDbFact>
    Public Sub VoiceHost_SavedFromTheToolBar()
        TestDatabase.UseApplicationDatabase("solneza_web_tasks_tests")
        ' The host page shows the tool bar's message; it is made before the request, as a Page reads its configuration through one.
        Dim host As New System.Web.UI.Page()
        HttpContext.Current = New HttpContext(New HttpRequest("", "http://localhost/x.aspx", ""), New HttpResponse(IO.TextWriter.Null))
        Try
            Dim page As New ASP.interface_gamehosting_usercontrols_teamspeakserverdetails_ascx()
            page.InitializeAsUserControl(host)
            ObjectBase.GlobalSkipSecurityCheck = True
            page.GetType().GetMethod("OnInit", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(page, {EventArgs.Empty})
            Dim datacenters = CType(page.FindControl("DropDownListDatacenter"), DropDownList)
            datacenters.Items.Add(New ListItem("local", "1"))
            CType(page.FindControl("DropDownListTeamspeakVersion"), DropDownList).SelectedValue = "3"
            CType(page.FindControl("TextBoxName"), TextBox).Text = "voice host test"
            CType(page.FindControl("TextBoxHostname"), TextBox).Text = "127.0.0.1"
            CType(page.FindControl("NumericTextBoxTelnetPort"), SolneZa.SDK.Web.UI.NumericTextBox).Value = 10011
            CType(page.FindControl("TextBoxSuperAdmin"), TextBox).Text = "serveradmin"
            CType(page.FindControl("TextBoxTS3WelcomeMessage"), TextBox).Text = "welcome"

            Dim toolBar = CType(page.FindControl("TabToolBar1"), Global.Web.Base.TabToolBar)
            page.GetType().BaseType.GetMethod("ToolBar_ButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(page, {toolBar.ToolBar, New Telerik.Web.UI.RadToolBarEventArgs(toolBar.ButtonSave)})

            Dim stored = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager().Execute(
                "SELECT Version, TSTelnetPort, TSSuperAdminLogin, TSWelcomeMessage FROM TCA_GH_TeamSpeakServers WHERE BaseName = 'voice host test'")
            Assert.Equal(1, stored.Rows.Count)
            Assert.Equal({"3", "10011", "serveradmin", "welcome"}, stored.Rows(0).ItemArray.Select(Function(v) Convert.ToString(v)))
        Finally
            HttpContext.Current = Nothing
            SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager().ExecuteNonQuery("DELETE FROM TCA_GH_TeamSpeakServers WHERE BaseName = 'voice host test'")
        End Try
    End Sub

End Class
