Imports System.Web
Imports System.Web.UI.WebControls
Imports SolneZa.SDK.Objects
Imports SolneZa.TaskScheduler.SDK.Objects

''' <summary>
''' The create page, the service actions' repair and the server's game hosting tab, driven through
''' their compiled classes against the seeded MariaDB of deploy/db.sh, as ServicePageTests drive
''' the service pages.
''' </summary>
Public Class GameHostingPageTests

    ''' <summary>A request of the page with the query, as a signed-in administrator (see ServicePageTests).</summary>
    Private Shared Function Request(page As String, query As String) As SolneZa.SDK.Web.UI.Page
        UseApplicationDatabase("solneza_web_services_tests")
        SolneZa.SDK.MonitorConfiguration.ThisServerId = 0
        SolneZa.SDK.Misc.ObjectXml.ObjectToXml(New SolneZa.GameHosting.SDK.Automation.GameHostingCreateInfo() With {.StartUp = ServiceStartup.Manual, .Priority = ProcessPriorityClass.Normal})
        Dim handler As New SolneZa.SDK.Web.UI.Page()
        HttpContext.Current = New HttpContext(New HttpRequest("", "http://localhost/" & page, query), New HttpResponse(IO.TextWriter.Null))
        ' The page is the request's handler (its messages find it there).
        GetType(HttpContext).GetMethod("PushHandler", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(HttpContext.Current, {handler})
        ObjectBase.GlobalSkipSecurityCheck = True
        SolneZa.SDK.Utility.PageLoadVariables("392265186") = New User()
        Return handler
    End Function

    ''' <summary>The steps of the process in the owner's tasks, read outside the request (as a job reads them).</summary>
    Private Shared Function StepsOf(processId As Integer) As List(Of TaskStep)
        Dim context As HttpContext = HttpContext.Current
        HttpContext.Current = Nothing
        Try
            Return Task.GetTasksForSource(GetType(User).ToString(), "1").Cast(Of Task)().SelectMany(Function(t) TaskStep.GetTaskSteps(t.TaskId).Cast(Of TaskStep)()).Where(Function(s) s.ProcessId = processId).ToList()
        Finally
            HttpContext.Current = context
        End Try
    End Function

    <MariaDbFact>
    Public Sub CreateGameServer_SchedulesTheCreateJobOfTheFormsServerAndRefusesAnEmptyAddress()
        Dim page = Request("CreateGameVoiceServer.aspx", "")
        Try
            Dim create As New ASP.interface_gamehosting_usercontrols_creategamevoiceserver_ascx()
            create.InitializeAsUserControl(page)
            ServicePageTests.Invoke(create, "Page_Load", create, EventArgs.Empty)
            ' The owner list is the hidden User object's: the owner is put where the user picks it.
            Dim owners = CObj(ServicePageTests.Field(Of Object)(ServicePageTests.Field(Of Object)(create, "UsersOwner"), "AdvancedDropDownList1")).DropDownList
            owners.Items.Add(New ListItem("admin", "1"))
            owners.SelectedValue = "1"
            CObj(ServicePageTests.Field(Of Object)(create, "ServersGameServerDedicatedServer")).DropDownList.SelectedValue = "1"
            ' The server's games come from its file provider (the monitor's web services): the game is posted.
            Dim games = ServicePageTests.Field(Of DropDownList)(create, "DropDownListGameServers")
            games.Items.Add(New ListItem("Test game", "1"))
            games.SelectedValue = "1"
            ServicePageTests.Field(Of SolneZa.SDK.Web.UI.NumericTextBox)(create, "NumericTextBoxGameServerSlots").Value = 12

            ' No address: refused, nothing scheduled.
            ServicePageTests.Invoke(create, "CreateServices")
            Assert.Empty(StepsOf(1))

            Dim ips = ServicePageTests.Field(Of DropDownList)(create, "DropDownListGameServerIps")
            ips.Items.Add("127.0.0.1")
            ips.SelectedValue = "127.0.0.1"
            ServicePageTests.Invoke(create, "CreateServices")
        Finally
            HttpContext.Current = Nothing
        End Try

        Dim createStep As TaskStep = StepsOf(1).Single()
        Dim info = CType(SolneZa.SDK.Misc.ObjectXml.XmlToObject(createStep.Arguments, GetType(SolneZa.GameHosting.SDK.Automation.GameHostingCreateInfo)), SolneZa.GameHosting.SDK.Automation.GameHostingCreateInfo)
        Assert.Equal({1, 1, 1, 12}, {info.UserId, info.ServerId, info.GameId, info.Slots})
        Assert.Equal("127.0.0.1", info.IpAddress)
        Assert.True(info.AutomaticPort)
        Assert.Equal(1, createStep.ServerId)
        Assert.Equal("d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9", createStep.ModuleId)
    End Sub

    <MariaDbFact>
    Public Sub Repair_SchedulesTheServerRepairJobOfTheServiceWithItsOptions()
        Dim page = Request("ServiceActions.aspx", "srvid=504")
        SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager().ExecuteNonQuery("INSERT INTO gsp_Services (ServiceId, ServerId, UserId, GameId, ServiceName, RootDirectory, Startup, GamePort, Slots, IpAddress) VALUES (504, 1, 1, 1, 'Repair', '/tmp/solneza-504', 1, 27018, 16, '127.0.0.1')")
        Try
            Dim actions As New ASP.interface_gamehosting_usercontrols_serviceactions_ascx()
            actions.InitializeAsUserControl(page)
            ServicePageTests.Invoke(actions, "Page_Load", actions, EventArgs.Empty)
            ServicePageTests.Field(Of CheckBox)(actions, "CheckBoxUpdateWindowsFirewall").Checked = False
            ServicePageTests.Field(Of CheckBox)(actions, "CheckBoxUpdateRunAs").Checked = True
            ServicePageTests.Invoke(actions, "ButtonRepair_Click", actions, EventArgs.Empty)
        Finally
            HttpContext.Current = Nothing
        End Try

        Dim task As Task = Task.GetTasksForSource(GetType(SolneZa.GameHosting.SDK.Objects.Service).ToString(), "504").Cast(Of Task)().Single()
        Dim repair As New SolneZa.SDK.Database.XmlField(TaskStep.GetTaskSteps(task.TaskId).Cast(Of TaskStep)().Single(Function(s) s.ProcessId = 34).Arguments)
        Assert.Equal(504, CInt(repair("ServiceId")))
        Assert.False(CBool(repair("ConfigureFirewall")))
        Assert.True(CBool(repair("SwitchAccount")))
    End Sub

    <MariaDbFact>
    Public Sub ServerGameHostingTab_SavesWithTheServerAndShowsItsValuesAgain()
        Dim page = Request("ServerDetails.aspx", "serverId=1")
        Try
            Dim tab As New ASP.interface_gamehosting_usercontrols_serverdetails_ascx()
            tab.InitializeAsUserControl(page)
            ServicePageTests.Invoke(tab, "Page_Load", tab, EventArgs.Empty)
            ServicePageTests.Field(Of TextBox)(tab, "TextBoxUserFilesPath").Text = "/srv/users"
            ServicePageTests.Field(Of TextBox)(tab, "TextBoxFastDownloadUrl").Text = "http://fast.example"
            ServicePageTests.Field(Of CheckBox)(tab, "CheckBoxDisableNewServices").Checked = True
            ServicePageTests.Field(Of CheckBox)(tab, "CheckBoxSeparateVoiceSlots").Checked = True
            ' As the server details page hands its save on to its dynamic tabs.
            tab.ParentCallback(tab, New SolneZa.SDK.Web.UI.DynamicControlCallbackArgs("Save", New Server(1)))
        Finally
            HttpContext.Current = Nothing
        End Try

        Dim again = Request("ServerDetails.aspx", "serverId=1")
        Try
            Dim tab As New ASP.interface_gamehosting_usercontrols_serverdetails_ascx()
            tab.InitializeAsUserControl(again)
            ServicePageTests.Invoke(tab, "Page_Load", tab, EventArgs.Empty)
            Assert.Equal("/srv/users", ServicePageTests.Field(Of TextBox)(tab, "TextBoxUserFilesPath").Text)
            Assert.Equal("http://fast.example", ServicePageTests.Field(Of TextBox)(tab, "TextBoxFastDownloadUrl").Text)
            Assert.True(ServicePageTests.Field(Of CheckBox)(tab, "CheckBoxDisableNewServices").Checked)
            Assert.True(ServicePageTests.Field(Of CheckBox)(tab, "CheckBoxSeparateVoiceSlots").Checked)
            Assert.False(ServicePageTests.Field(Of CheckBox)(tab, "CheckBoxSeparateVoiceServices").Checked)
        Finally
            HttpContext.Current = Nothing
        End Try
    End Sub

    <MariaDbFact>
    Public Sub QueryMonitoring_SavesTheFailureScriptsAndShowsThemAgain()
        ' The script lists are kept as XML: the serializer reads its settings before a request is set (see ServicePageTests).
        SolneZa.SDK.Misc.ObjectXml.ObjectToXml(New Integer() {})
        Dim page = Request("EditGame.aspx", "GameId=1")
        SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager().ExecuteNonQuery("INSERT INTO avail_game_script (game_id, script_id, description, mod_id, update_id) VALUES (1, 71, 'Restart on failure', 0, 0), (1, 72, 'Notify', 0, 0)")
        Try
            Dim monitoring As New ASP.interface_gamehosting_usercontrols_gamequerymonitoring_ascx()
            monitoring.InitializeAsUserControl(page)
            ServicePageTests.Invoke(monitoring, "Page_Load", monitoring, EventArgs.Empty)
            ServicePageTests.Field(Of ListBox)(monitoring, "ListBoxQueryFailureScript").Items.FindByValue("72").Selected = True
            ServicePageTests.Invoke(monitoring, "SaveQueryMonitoring")
        Finally
            HttpContext.Current = Nothing
        End Try

        Dim again = Request("EditGame.aspx", "GameId=1")
        Try
            Dim monitoring As New ASP.interface_gamehosting_usercontrols_gamequerymonitoring_ascx()
            monitoring.InitializeAsUserControl(again)
            ServicePageTests.Invoke(monitoring, "Page_Load", monitoring, EventArgs.Empty)
            Dim scripts = ServicePageTests.Field(Of ListBox)(monitoring, "ListBoxQueryFailureScript").Items.Cast(Of ListItem)()
            Assert.Equal({"72"}, scripts.Where(Function(item) item.Selected).Select(Function(item) item.Value))
            Assert.Equal(String.Empty, ServicePageTests.Field(Of DropDownList)(monitoring, "DropDownListQueryFailureUserTemplate").SelectedValue)
        Finally
            HttpContext.Current = Nothing
        End Try
    End Sub

End Class
