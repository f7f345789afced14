Imports System.Reflection
Imports System.Web
Imports SolneZa.SDK.Objects

''' <summary>
''' The service pages' own classes driven as their requests drive them (selected service in the query
''' string), against the seeded MariaDB of deploy/db.sh.
''' </summary>
Public Class ServicePageTests

    Friend Shared Sub Invoke(target As Object, method As String, ParamArray arguments As Object())
        target.GetType().BaseType.GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, arguments)
    End Sub

    Friend Shared Function Field(Of T)(target As Object, name As String) As T
        ' WithEvents controls are properties.
        Return CType(target.GetType().BaseType.GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target), T)
    End Function

    <MariaDbFact>
    Public Sub DeleteAtATime_SchedulesTheAutomationsDeleteJob()
        UseApplicationDatabase("solneza_web_services_tests")
        ObjectBase.GlobalSkipSecurityCheck = True
        ' A web request: no monitor server id set.
        SolneZa.SDK.MonitorConfiguration.ThisServerId = 0
        Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
        db.ExecuteNonQuery("INSERT IGNORE INTO tblModuleProcess (ModuleId, ProcessId, Command, Name, Enabled) VALUES ('GameHosting', 10, 'DeleteProcess', 'Delete Service', 1)")
        db.ExecuteNonQuery("INSERT INTO gsp_Services (ServiceId, ServerId, UserId, GameId, ServiceName, RootDirectory, Startup, GamePort, Slots, IpAddress) VALUES (501, 1, 1, 1, 'Test game', '/tmp/solneza-501', 1, 27015, 16, '127.0.0.1')")

        ' The XML serializer reads its diagnostics settings once: outside a hosted site this must
        ' happen before a request is set (a site reads them from its web.config).
        SolneZa.SDK.Misc.ObjectXml.ObjectToXml(New SolneZa.GameHosting.SDK.Automation.GameHostingDeletionInfo())
        ' The page is made before the request is set, as the runtime makes its handler.
        Dim page As New SolneZa.SDK.Web.UI.Page()
        HttpContext.Current = New HttpContext(New HttpRequest("", "http://localhost/ServiceActions.aspx", "srvid=501"), New HttpResponse(IO.TextWriter.Null))
        Try
            ' Nobody can log in (the User object's names are hidden): the request skips the
            ' security check, as the SDK's own code does, in place of a signed-in administrator.
            ObjectBase.GlobalSkipSecurityCheck = True
            ' For the same reason no user can be loaded by SQL: the selected user is the one a
            ' signed-in request holds (the page variable is read under its hidden name's stand-in text).
            SolneZa.SDK.Utility.PageLoadVariables("392265186") = New User()
            Dim actions As New ASP.interface_gamehosting_usercontrols_serviceactions_ascx()
            actions.InitializeAsUserControl(page)
            Invoke(actions, "Page_Load", actions, EventArgs.Empty)

            Dim deleteTime As Date = Date.Now.AddDays(1)
            Field(Of System.Web.UI.WebControls.RadioButton)(actions, "RadioButtonDeleteTime").Checked = True
            CType(Field(Of System.Web.UI.Control)(actions, "DateTimeDeletionTime").FindControl("DateTimePicker1"), Telerik.Web.UI.RadDatePicker).DateInput.Text = deleteTime.ToString("yyyy-MM-dd HH:mm")
            Invoke(actions, "ButtonDeleteService_Click", actions, EventArgs.Empty)
        Finally
            HttpContext.Current = Nothing
        End Try

        Dim task As SolneZa.TaskScheduler.SDK.Objects.Task = SolneZa.TaskScheduler.SDK.Objects.Task.GetTasksForSource(GetType(SolneZa.GameHosting.SDK.Objects.Service).ToString(), "501").Cast(Of SolneZa.TaskScheduler.SDK.Objects.Task)().Single()
        Assert.Equal(SolneZa.TaskScheduler.ModuleApi.TaskStatus.Scheduled, task.Status)
        Dim taskStep As SolneZa.TaskScheduler.SDK.Objects.TaskStep = SolneZa.TaskScheduler.SDK.Objects.TaskStep.GetTaskSteps(task.TaskId).Cast(Of SolneZa.TaskScheduler.SDK.Objects.TaskStep)().Single()
        Dim deletion = CType(SolneZa.SDK.Misc.ObjectXml.XmlToObject(taskStep.Arguments, GetType(SolneZa.GameHosting.SDK.Automation.GameHostingDeletionInfo)), SolneZa.GameHosting.SDK.Automation.GameHostingDeletionInfo)
        Assert.Equal({501}, deletion.ServiceIds)
        Assert.Equal(1, deletion.UserId)
    End Sub

    <MariaDbFact>
    Public Sub CommandLineApply_SavesTheServicesVariables()
        UseApplicationDatabase("solneza_web_services_tests")
        ObjectBase.GlobalSkipSecurityCheck = True
        SolneZa.SDK.MonitorConfiguration.ThisServerId = 0
        Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
        db.ExecuteNonQuery("INSERT INTO gsp_Services (ServiceId, ServerId, UserId, GameId, ServiceName, RootDirectory, Startup, GamePort, Slots, IpAddress) VALUES (502, 1, 1, 1, 'Command line', '/tmp/solneza-502', 1, 27016, 16, '127.0.0.1')")

        Dim page As New SolneZa.SDK.Web.UI.Page()
        HttpContext.Current = New HttpContext(New HttpRequest("", "http://localhost/Servers.aspx", "srvid=502"), New HttpResponse(IO.TextWriter.Null))
        Try
            ' In place of a signed-in administrator, as in the test above.
            ObjectBase.GlobalSkipSecurityCheck = True
            SolneZa.SDK.Utility.PageLoadVariables("392265186") = New User()
            Dim commandLine As New ASP.interface_gamehosting_usercontrols_servicecmdlineparameters_ascx()
            commandLine.InitializeAsUserControl(page)
            Invoke(commandLine, "Page_Load", commandLine, EventArgs.Empty)
            ' Nobody can log in, so the form shows no variable (each asks the user's access): the
            ' value is put where the form viewer keeps what the user posts.
            Dim values = CType(commandLine.GetType().BaseType.GetField("_values", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(commandLine), SolneZa.SDK.Database.XmlField)
            values("MapName") = "de_dust2"
            Invoke(commandLine, "ButtonApply_Click", commandLine, EventArgs.Empty)
        Finally
            HttpContext.Current = Nothing
        End Try

        Assert.Equal("de_dust2", New SolneZa.GameHosting.SDK.Objects.Service(502).Variables.GetValue("MapName", Nothing))
    End Sub

    <MariaDbFact>
    Public Sub ApiSettings_SaveHandsTheApiConfigToItsGameHostingPart()
        UseApplicationDatabase("solneza_web_services_tests")
        SolneZa.SDK.MonitorConfiguration.ThisServerId = 0
        ' The server lists are kept as XML: the serializer reads its settings before a request is set (see above).
        SolneZa.SDK.Misc.ObjectXml.ObjectToXml(New String() {})
        Dim page As New SolneZa.SDK.Web.UI.Page()
        HttpContext.Current = New HttpContext(New HttpRequest("", "http://localhost/ApiSettings.aspx", ""), New HttpResponse(IO.TextWriter.Null))
        ' The page is the request's handler, as when the runtime runs it (its messages find it there).
        GetType(HttpContext).GetMethod("PushHandler", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(HttpContext.Current, {page})
        Try
            ' In place of a signed-in administrator, as in the tests above.
            ObjectBase.GlobalSkipSecurityCheck = True
            Dim settings As New ASP.interface_base_usercontrols_apisettings_ascx()
            settings.InitializeAsUserControl(page)
            Dim gameHosting As New ASP.interface_gamehosting_usercontrols_apisettings_ascx()
            gameHosting.InitializeAsUserControl(page)
            For Each list In {"DropDownListServerSelection", "DropDownListTeamspeakServerSelection"}
                Field(Of System.Web.UI.WebControls.DropDownList)(gameHosting, list).Items.Add("LessSlots")
            Next
            ' The markup checks it; unset, the setting reads True.
            Field(Of System.Web.UI.WebControls.CheckBox)(gameHosting, "CheckBoxFailIfServiceDoesNotExist").Checked = False
            ' As the page adds its dynamic tabs of type "ApiSettings".
            settings.AddDynamicControl(gameHosting)
            Dim toolBar = Field(Of ASP.interface_base_usercontrols_tabtoolbar_ascx)(settings, "TabToolBar1")
            Invoke(settings, "TabToolBar1_ButtonClick", toolBar.ToolBar, New Telerik.Web.UI.RadToolBarEventArgs(toolBar.ButtonSave))
        Finally
            HttpContext.Current = Nothing
        End Try

        ' The game hosting part saved its setting with the API settings.
        Assert.False(SolneZa.GameHosting.SDK.Objects.Extensions.ApiConfig.GetFailIfServiceNotFoundDelete(New ApiConfig(1)))
    End Sub

End Class
