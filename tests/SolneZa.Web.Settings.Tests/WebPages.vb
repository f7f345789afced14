Imports System.Reflection
Imports System.Web
Imports System.Web.UI

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What a request gives the page classes: an HttpContext whose handler is the page (the SDK's
''' messages find the page through it), and the controls a page's compiled class would create.
''' </summary>
Public Module WebPages

    ''' <summary>Makes <paramref name="page"/> the handler of a request to ~/x.aspx on this machine.</summary>
    Public Function UsePage(Optional page As System.Web.UI.Page = Nothing) As System.Web.UI.Page
        ' The network settings are read once, from the program's own settings (a request made here
        ' has no site for System.Web's settings to come from).
        HttpContext.Current = Nothing
        Dim protocols = System.Net.ServicePointManager.SecurityProtocol
        If page Is Nothing Then page = New SolneZa.SDK.Web.UI.Page()
        HttpContext.Current = New HttpContext(New Hosting.SimpleWorkerRequest("/", Path.GetTempPath(), "x.aspx", "", TextWriter.Null))
        HttpContext.Current.Handler = page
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

End Module
