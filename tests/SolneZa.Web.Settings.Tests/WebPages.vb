Imports System.Reflection
Imports System.Web
Imports System.Web.UI

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What a request gives the page classes: an HttpContext for a request to the site folder
''' <see cref="SiteRoot"/> whose handler is the page (the SDK's messages find the page through it),
''' and the controls a page's compiled class would create.
''' </summary>
Public Module WebPages

    Public ReadOnly SiteRoot As String = Path.Combine(Path.GetTempPath(), "solneza-settings-site")

    ''' <summary>A request to ~/x.aspx with the query and cookie given, mapped onto the site folder.</summary>
    Private Class SiteRequest
        Inherits Hosting.SimpleWorkerRequest

        Private ReadOnly _cookie As String

        Public Sub New(query As String, cookie As String)
            MyBase.New("/", SiteRoot, "x.aspx", query, TextWriter.Null)
            _cookie = cookie
        End Sub

        Public Overrides Function MapPath(virtualPath As String) As String
            Return Path.Combine(SiteRoot, virtualPath.TrimStart("/"c))
        End Function

        Public Overrides Function GetKnownRequestHeader(index As Integer) As String
            If index = HeaderCookie Then Return _cookie
            Return MyBase.GetKnownRequestHeader(index)
        End Function
    End Class

    ''' <summary>Makes <paramref name="page"/> the handler of a request to ~/x.aspx on this machine.</summary>
    Public Function UsePage(Optional page As System.Web.UI.Page = Nothing, Optional query As String = "", Optional cookie As String = Nothing) As System.Web.UI.Page
        Directory.CreateDirectory(SiteRoot)
        AppDomain.CurrentDomain.SetData(".appPath", SiteRoot & Path.DirectorySeparatorChar)
        AppDomain.CurrentDomain.SetData(".appVPath", "/")
        HttpContext.Current = Nothing
        If page Is Nothing Then page = New SolneZa.SDK.Web.UI.Page()
        HttpContext.Current = New HttpContext(New SiteRequest(query, cookie))
        HttpContext.Current.Handler = page
        ' The page's own Request and Response, as the runtime sets them when it runs the page.
        Dim setContext = GetType(System.Web.UI.Page).GetMethod("SetContext", BindingFlags.Instance Or BindingFlags.NonPublic)
        If setContext IsNot Nothing Then setContext.Invoke(page, New Object() {HttpContext.Current})
        ' Mono's CurrentHandler is the top of the handler stack the runtime pushes while it runs a page.
        Dim push = GetType(HttpContext).GetMethod("PushHandler", BindingFlags.Instance Or BindingFlags.NonPublic)
        If push IsNot Nothing Then push.Invoke(HttpContext.Current, New Object() {page})
        ' Nobody can log in (the User object's SQL names are hidden), so the request runs with the
        ' object security checks skipped, as an administrator's would pass them.
        SolneZa.SDK.Objects.ObjectBase.GlobalSkipSecurityCheck = True
        Return page
    End Function

    ''' <summary>
    ''' Gives each control property a code-behind class declares a new control (the tool bar its
    ''' compiled class), as the page's compiled class does, and adds them to the page.
    ''' </summary>
    Public Sub CreateControls(target As Control, declaringType As Type)
        For Each prop In declaringType.GetProperties(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            If Not GetType(Control).IsAssignableFrom(prop.PropertyType) OrElse Not prop.CanWrite OrElse prop.GetIndexParameters().Length > 0 Then Continue For
            Dim ctrl As Control
            If prop.PropertyType Is GetType(Global.Web.Base.TabToolBar) OrElse prop.PropertyType Is GetType(ASP.interface_base_usercontrols_tabtoolbar_ascx) Then
                ctrl = New ASP.interface_base_usercontrols_tabtoolbar_ascx()
            ElseIf prop.PropertyType.IsAbstract OrElse prop.PropertyType.GetConstructor(Type.EmptyTypes) Is Nothing Then
                Continue For
            Else
                ctrl = CType(Activator.CreateInstance(prop.PropertyType), Control)
            End If
            ctrl.ID = prop.Name
            prop.SetValue(target, ctrl)
            target.Controls.Add(ctrl)
            If TypeOf ctrl Is System.Web.UI.UserControl Then CType(ctrl, System.Web.UI.UserControl).InitializeAsUserControl(target.Page)
        Next
    End Sub

    ''' <summary>Runs the Init phase of a control tree, as the page does (item templates instantiate then).</summary>
    Public Sub RunInit(ctrl As Control)
        RunPhase(ctrl, "InitRecursive", New Object() {Nothing})
    End Sub

    ''' <summary>Runs one of Control's own phase methods on a control tree (LoadRecursive, PreRenderRecursiveInternal, ...).</summary>
    Public Sub RunPhase(ctrl As Control, name As String, ParamArray args As Object())
        GetType(Control).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctrl, args)
    End Sub

    ''' <summary>Ends the request and the skipped checks.</summary>
    Public Sub EndRequest()
        HttpContext.Current = Nothing
        SolneZa.SDK.Objects.ObjectBase.GlobalSkipSecurityCheck = False
    End Sub

End Module
