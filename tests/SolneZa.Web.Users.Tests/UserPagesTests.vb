Imports System.Reflection
Imports System.Web
Imports System.Web.UI
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security

''' <summary>
''' The pages of users, roles, session, notifications and errors, driven as the site builds them:
''' the compiled page class, its control tree, its load and tool bar handlers.
''' </summary>
<Collection("Web")>
Public Class UserPagesTests

    Private Shared Function Request(query As String) As HttpContext
        Return New HttpContext(New HttpRequest("", "http://localhost/x.aspx", query), New HttpResponse(TextWriter.Null))
    End Function

    ''' <summary>Builds the control tree of a compiled page or control, as ASP.NET does first.</summary>
    Private Shared _handler As SolneZa.SDK.Web.UI.Page

    ''' <summary>A request whose handler is a page of the SDK, as the site's pages are.</summary>
    Private Shared Function PageRequest(query As String) As HttpContext
        Dim context = Request(query)
        Handle(context, _handler)
        Return context
    End Function

    ''' <summary>Makes the page the request's current handler, as the runtime does when it runs it.</summary>
    Private Shared Function Handle(context As HttpContext, page As System.Web.UI.Page) As HttpContext
        context.Handler = page
        Dim push = GetType(HttpContext).GetMethod("PushHandler", BindingFlags.Instance Or BindingFlags.NonPublic)
        If push IsNot Nothing Then push.Invoke(context, {page})
        Return context
    End Function

    Private Shared Function Build(Of T As Control)(control As T) As T
        Dim uc = TryCast(control, System.Web.UI.UserControl)
        If uc IsNot Nothing Then
            _handler = New SolneZa.SDK.Web.UI.Page()
            uc.InitializeAsUserControl(_handler)
        Else
            GetType(TemplateControl).GetMethod("FrameworkInitialize", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, Nothing)
        End If
        Return control
    End Function

    Private Shared Sub Raise(control As Control, method As String, ParamArray args As Object())
        Dim type As Type = control.GetType()
        Do Until type.GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly) IsNot Nothing
            type = type.BaseType
        Loop
        type.GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly).Invoke(control, args)
    End Sub

    ''' <summary>
    ''' Runs pages inside an ASP.NET domain on a folder holding this test's assemblies, where a page
    ''' can be made for a request as the site makes it.
    ''' </summary>
    Public Class PageHost
        Inherits MarshalByRefObject

        Private Shared Function Load(page As System.Web.UI.Page, context As HttpContext) As System.Web.UI.Page
            HttpContext.Current = context
            Build(page)
            Raise(page, "Page_Load", page, EventArgs.Empty)
            Return page
        End Function

        ''' <summary>The logout page's success and failure texts: shown or not.</summary>
        Public Function Logout(webRequest As Boolean) As Boolean()
            Dim context = New HttpContext(New Hosting.SimpleWorkerRequest("Interface/Base/Logout.aspx", "", TextWriter.Null))
            HttpContext.Current = context
            Dim page = New ASP.interface_base_logout_aspx()
            ' Outside a web request (a monitor server's id set) the SDK refuses to sign out.
            SolneZa.SDK.MonitorConfiguration.ThisServerId = If(webRequest, 0, 1)
            Try
                Load(page, context)
            Finally
                SolneZa.SDK.MonitorConfiguration.ThisServerId = 0
            End Try
            Return {Field(Of HtmlControls.HtmlGenericControl)(page, "DivLogOutSuccess").Visible, Field(Of HtmlControls.HtmlGenericControl)(page, "DivLogOutFailure").Visible}
        End Function

        ''' <summary>The error page for a request that failed: its message, exception and web exception.</summary>
        Public Function ErrorPage(message As String) As String()
            Dim context = New HttpContext(New Hosting.SimpleWorkerRequest("Interface/Base/ErrorHandler.aspx", "", TextWriter.Null))
            context.AddError(New HttpException("Unhandled", New InvalidOperationException(message)))
            HttpContext.Current = context
            Dim page As New ASP.interface_base_errorhandler_aspx()
            Build(page)
            ' The page's content sits in its master page's place holder: built as the master does.
            Raise(page, "__BuildControlContent1", New Control())
            Raise(page, "Page_Load", page, EventArgs.Empty)
            Return {Field(Of WebControls.Label)(page, "LabelErrorMessage").Text,
                    Field(Of HtmlControls.HtmlGenericControl)(page, "ExceptionDetails").InnerText,
                    If(Field(Of WebControls.PlaceHolder)(page, "PlaceHolderWebException").Visible, Field(Of HtmlControls.HtmlGenericControl)(page, "WebExceptionDetails").InnerText, Nothing)}
        End Function

        ''' <summary>
        ''' The about page where the master server's monitor gives no licence: the key, its
        ''' entry box and the save button, shown or not.
        ''' </summary>
        Public Function AboutWithoutLicence(settings As String()) As Boolean()
            TestDatabase.UseSettings(settings)
            Dim context = New HttpContext(New Hosting.SimpleWorkerRequest("Interface/Base/About.aspx", "", TextWriter.Null))
            HttpContext.Current = context
            Dim page As New ASP.interface_base_about_aspx()
            Build(page)
            Raise(page, "__BuildControlContent1", New Control())
            Handle(context, page)
            Raise(page, "Page_Load", page, EventArgs.Empty)
            Return {Field(Of WebControls.Label)(page, "LabelKeyDisplay").Visible, Field(Of WebControls.TextBox)(page, "TextBoxKey").Visible,
                    Field(Of WebControls.PlaceHolder)(page, "PlaceHolderSave").Visible}
        End Function

        ''' <summary>
        ''' The permissions builder: parses the source, adds an empty group, and gives the source back.
        ''' </summary>
        Public Function RebuildPermissions(settings As String(), source As String) As String
            TestDatabase.UseSettings(settings)
            Dim context = New HttpContext(New Hosting.SimpleWorkerRequest("Interface/Base/PermissionsBuilder.aspx", "", TextWriter.Null))
            HttpContext.Current = context
            Dim page As New ASP.interface_base_permissionsbuilder_aspx()
            Build(page)
            Dim content As New Control()
            Raise(page, "__BuildControlContent1", content)
            page.Controls.Add(content)
            Handle(context, page)
            Field(Of WebControls.TextBox)(page, "TextBoxSource").Text = source
            Raise(page, "ButtonParse_Click", page, EventArgs.Empty)
            Raise(page, "ButtonAddGroup_Click", page, EventArgs.Empty)
            Raise(page, "ButtonGetSource_Click", page, EventArgs.Empty)
            Return Field(Of WebControls.TextBox)(page, "TextBoxUpdatedSource").Text
        End Function
    End Class

    Private Shared _host As PageHost

    ''' <summary>The SDK's settings of this domain, as key/value pairs for the host's domain.</summary>
    Private Shared Function Settings() As String()
        Dim current = SolneZa.SDK.Utility.AppSettings
        Return current.AllKeys.SelectMany(Function(k) {k, current(k)}).ToArray()
    End Function

    Private Shared Function Host() As PageHost
        If _host Is Nothing Then
            Dim site As String = Path.Combine(Path.GetTempPath(), "web-users-test-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(Path.Combine(site, "bin"))
            For Each dll As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory).Where(Function(f) f.EndsWith(".dll") OrElse f.EndsWith(".pdb"))
                File.Copy(dll, Path.Combine(site, "bin", Path.GetFileName(dll)))
            Next
            File.WriteAllText(Path.Combine(site, "web.config"), "<?xml version=""1.0""?><configuration><system.web><compilation debug=""true""/></system.web></configuration>")
            _host = CType(Hosting.ApplicationHost.CreateApplicationHost(GetType(PageHost), "/", site), PageHost)
        End If
        Return _host
    End Function

    Private Shared Function Field(Of T)(control As Control, name As String) As T
        ' A WithEvents field is a property over a hidden field.
        Return CType(control.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(control), T)
    End Function

    <Fact>
    Public Sub Logout_ShowsTheLoggedOutTextOrTheFailureWhenTheSignOutFails()
        Assert.Equal({True, False}, Host().Logout(True))
        Assert.Equal({False, True}, Host().Logout(False))
    End Sub

    <Fact>
    Public Sub ErrorHandler_ShowsTheRequestsErrorAndTheWebExceptionAroundIt()
        Dim shown As String() = Host().ErrorPage("The role <x> was not found.")
        Assert.Equal("The role &lt;x&gt; was not found.", shown(0))
        Assert.Contains("InvalidOperationException", shown(1))
        Assert.Contains("Unhandled", shown(2))
    End Sub

    <MariaDbFact>
    Public Sub About_OffersTheKeyEntryWhereTheMonitorGivesNoLicence()
        TestDatabase.UseApplicationDatabase("solneza_web_users_tests")
        Assert.Equal({False, True, True}, Host().AboutWithoutLicence(Settings()))
    End Sub

    <MariaDbFact>
    Public Sub PermissionsBuilder_GivesBackTheParsedGroupsWithTheAddedOne()
        TestDatabase.UseApplicationDatabase("solneza_web_users_tests")
        AddTestPermissions()
        Assert.Equal("({Test.Module,2,72,0}{Test.Module,1,0,0})({Other.Module,3,0,512})()",
                     Host().RebuildPermissions(Settings(), "({Test.Module,2,72}{Test.Module,1})({Other.Module,3,0,512})"))
    End Sub

    Private Shared Sub AddTestPermissions()
        Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
        Try
            db.ExecuteNonQuery("DELETE FROM CoreSecurityPermissions WHERE ModuleId = 'Test.Module'")
            db.ExecuteNonQuery("INSERT INTO CoreSecurityPermissions (PermissionId, ModuleId, Name, PermissionTypeId) VALUES (1, 'Test.Module', 'View users', 0), (2, 'Test.Module', 'Edit users', 0)")
        Finally
            db.Disconnect()
        End Try
    End Sub

    <MariaDbFact>
    Public Sub RoleDetails_RefusesTheRoleToARequestWithoutAUser()
        TestDatabase.UseApplicationDatabase("solneza_web_users_tests")
        HttpContext.Current = Nothing
        Dim control = Build(New ASP.interface_base_usercontrols_roledetails_ascx())
        HttpContext.Current = PageRequest("section=1")
        Try
            Raise(control, "Page_Load", control, EventArgs.Empty)
            Assert.Equal(String.Empty, Field(Of WebControls.TextBox)(control, "TextBoxRoleName").Text)
            Assert.False(Field(Of WebControls.Panel)(control, "PanelContainer").Enabled)
        Finally
            HttpContext.Current = Nothing
        End Try
    End Sub

    <MariaDbFact>
    Public Sub RoleDetails_SavesTheRoleAndItsCheckedPermissions()
        TestDatabase.UseApplicationDatabase("solneza_web_users_tests")
        HttpContext.Current = Nothing
        AddTestPermissions()
        Dim role As New Role() With {.RoleId = 30, .Name = "Staff", .OwnerId = SecurityManager.SystemAdminUserId}
        If Not role.Find() Then role.Save()

        ' Nobody can log in (the user's table is hidden): the request runs with the checks off, as
        ' for a user whom they let through.
        Dim control = Build(New ASP.interface_base_usercontrols_roledetails_ascx())
        HttpContext.Current = PageRequest("section=30")
        SolneZa.SDK.Objects.ObjectBase.GlobalSkipSecurityCheck = True
        control.SelectedRole = New Role(30)
        Raise(control, "LoadRole", control.SelectedRole)
        Dim tree = Field(Of Telerik.Web.UI.RadTreeView)(control, "RadTreeViewPermissions")
        Dim nodes = tree.Nodes.Cast(Of Telerik.Web.UI.RadTreeNode)().Single(Function(n) n.Value = "Test.Module").Nodes
        Assert.False(nodes(1).Checked)
        Field(Of WebControls.TextBox)(control, "TextBoxRoleName").Text = "Support staff"
        nodes(1).Checked = True
        Raise(control, "SaveRole")

        Assert.Equal("Support staff", New Role(30).Name)
        Assert.False(SecurityManager.RoleHasPermission(30, "Test.Module", 1))
        Assert.True(SecurityManager.RoleHasPermission(30, "Test.Module", 2))

        ' Unchecked again, the permission is taken away and the role refused.
        HttpContext.Current = Nothing
        control = Build(New ASP.interface_base_usercontrols_roledetails_ascx())
        HttpContext.Current = PageRequest("section=30")
        SolneZa.SDK.Objects.ObjectBase.GlobalSkipSecurityCheck = True
        control.SelectedRole = New Role(30)
        Raise(control, "LoadRole", control.SelectedRole)
        tree = Field(Of Telerik.Web.UI.RadTreeView)(control, "RadTreeViewPermissions")
        nodes = tree.Nodes.Cast(Of Telerik.Web.UI.RadTreeNode)().Single(Function(n) n.Value = "Test.Module").Nodes
        Assert.True(nodes(1).Checked)
        nodes(1).Checked = False
        Raise(control, "SaveRole")
        Assert.False(SecurityManager.RoleHasPermission(30, "Test.Module", 2))
        HttpContext.Current = Nothing
    End Sub

    <MariaDbFact>
    Public Sub ViewNotification_ShowsTheMessageAndMarksItRead()
        TestDatabase.UseApplicationDatabase("solneza_web_users_tests")
        HttpContext.Current = Nothing
        Dim message As New UserMessage() With {.UserId = 1, .MessageId = 7, .Subject = "Maintenance", .Message = "The server restarts at <b>noon</b>.", .SentDate = DateTime.UtcNow}
        If Not message.Find() Then message.Save()

        Dim holder As New WebControls.PlaceHolder()
        ASP.interface_base_usercontrols_viewnotificationpopup_ascx.ShowNotification(holder, New UserMessage(1, 7))

        Dim html = CType(holder.Controls(0), LiteralControl).Text
        Assert.Contains("<h3>Maintenance</h3>", html)
        Assert.Contains("<b>noon</b>", html)
        Assert.True(New UserMessage(1, 7).Read)
    End Sub

    <MariaDbFact>
    Public Sub PasswordRules_RefuseATooShortPasswordWhereTheyAreEnforced()
        TestDatabase.UseApplicationDatabase("solneza_web_users_tests")
        HttpContext.Current = Nothing
        Dim config As New SecurityConfig()
        Assert.Equal(6, config.MinPasswordLength)
        ' The seed enforces no rules: any password passes.
        Assert.True(config.CheckPasswordRules(2, UserType.User, "abc").PassedLength)
        config.EnforcePasswordRulesUsers = True
        Assert.False(config.CheckPasswordRules(2, UserType.User, "abc").PassedLength)
        Assert.True(config.CheckPasswordRules(2, UserType.User, "abcdef").PassedLength)
    End Sub

End Class
