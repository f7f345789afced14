Imports System.Reflection
Imports System.Web
Imports SolneZa.SDK.Objects

''' <summary>
''' The workshop browser of a service (167 WorkshopBrowser with its compiled class) against
''' deploy/db.sh's MariaDB: Install hands a file to the automation's workshop install job. (Listing
''' the service's files reads their details with the JSON serializer, which reads the site's
''' configuration: a request without a hosted site has none.)
''' </summary>
Public Class WorkshopPageTests

    <MariaDbFact>
    Public Sub WorkshopInstall_SchedulesTheWorkshopInstallJobForTheService()
        UseApplicationDatabase("solneza_web_services_tests")
        SolneZa.SDK.MonitorConfiguration.ThisServerId = 0
        Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
        db.ExecuteNonQuery("INSERT INTO gsp_Services (ServiceId, ServerId, UserId, GameId, ServiceName, RootDirectory, Startup, GamePort, Slots, IpAddress) VALUES (503, 1, 1, 1, 'Workshop', '/tmp/solneza-503', 1, 27017, 16, '127.0.0.1')")

        Dim page As New SolneZa.SDK.Web.UI.Page()
        HttpContext.Current = New HttpContext(New HttpRequest("", "http://localhost/Workshop.aspx", "srvid=503"), New HttpResponse(IO.TextWriter.Null))
        Try
            ' In place of a signed-in administrator, as in ServicePageTests.
            ObjectBase.GlobalSkipSecurityCheck = True
            SolneZa.SDK.Utility.PageLoadVariables("392265186") = New User()
            Dim browser As New ASP.interface_gamehosting_usercontrols_workshopbrowser_ascx()
            browser.InitializeAsUserControl(page)
            Dim codeBehind As Type = browser.GetType().BaseType
            codeBehind.GetMethod("Page_Load", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(browser, {browser, EventArgs.Empty})

            ' A searched file's link, as the repeater binds it for an item not installed.
            Dim link As New System.Web.UI.WebControls.LinkButton() With {.CommandName = "Install", .CommandArgument = "2222"}
            Try
                codeBehind.GetMethod("Install", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(browser, {link, EventArgs.Empty})
            Catch ex As TargetInvocationException
                ' The task is saved; starting it asks the server's monitor, which does not run here.
            End Try
        Finally
            HttpContext.Current = Nothing
        End Try

        Dim task = SolneZa.TaskScheduler.SDK.Objects.Task.GetTasksForSource(GetType(SolneZa.GameHosting.SDK.Objects.Service).ToString(), "503").Cast(Of SolneZa.TaskScheduler.SDK.Objects.Task)().Single()
        Dim taskStep = SolneZa.TaskScheduler.SDK.Objects.TaskStep.GetTaskSteps(task.TaskId).Cast(Of SolneZa.TaskScheduler.SDK.Objects.TaskStep)().Single()
        Assert.Equal(21, taskStep.ProcessId)
        Dim arguments As New SolneZa.SDK.Database.XmlField(taskStep.Arguments)
        Assert.Equal({"503", "2222"}, {CStr(arguments("serviceId")), CStr(arguments("fileId"))})
    End Sub

End Class
