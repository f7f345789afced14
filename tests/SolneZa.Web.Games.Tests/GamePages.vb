Imports System.Reflection
Imports System.Web
Imports System.Web.UI

''' <summary>
''' Drives the games area's code-behind classes (Web.GameHosting) as their compiled page classes
''' would: a request with the page's query string, the controls that the page assigns, and the
''' handler the tool bar's button or the dialog's button runs.
''' </summary>
Public Module GamePages

    ''' <summary>A request for a page of the panel with this query string (the SDK reads the ids from it).</summary>
    Public Sub Request(query As String, Optional page As String = "EditGame.aspx")
        ' The application's virtual root, which the web host gives and "~/..." URLs resolve against.
        AppDomain.CurrentDomain.SetData(".appVPath", "/")
        HttpContext.Current = New HttpContext(New HttpRequest("", "http://localhost/Interface/GameHosting/" & page, query), New HttpResponse(TextWriter.Null))
        ' Saving needs a signed-in user, and nobody signs in here (the user table's names are
        ' hidden): the SDK's security check is skipped for the request, as the other SDK tests do.
        SolneZa.SDK.Objects.ObjectBase.GlobalSkipSecurityCheck = True
    End Sub

    ''' <summary>
    ''' Gives the control every field its compiled page class assigns (controls, rows, tabs), except
    ''' the nested user controls (tool bar, record information), which the page loads by path.
    ''' </summary>
    Public Function WithControls(Of T As Control)(control As T) As T
        Dim type As Type = control.GetType()
        While type IsNot Nothing AndAlso type IsNot GetType(Control)
            For Each info In type.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
                If GetType(Control).IsAssignableFrom(info.FieldType) AndAlso Not GetType(System.Web.UI.UserControl).IsAssignableFrom(info.FieldType) AndAlso
                   Not info.FieldType.IsAbstract AndAlso info.GetValue(control) Is Nothing AndAlso info.FieldType.GetConstructor(Type.EmptyTypes) IsNot Nothing Then
                    Dim child As Control = CType(Activator.CreateInstance(info.FieldType), Control)
                    child.ID = info.Name.TrimStart("_"c)
                    info.SetValue(control, child)
                    control.Controls.Add(child)
                End If
            Next
            type = type.BaseType
        End While
        ' ASP.NET's Page reads its configuration section through the request when there is one,
        ' which these requests (no application host) cannot give; it is made outside the request.
        If Not TypeOf control Is Page Then
            Dim context = HttpContext.Current
            HttpContext.Current = Nothing
            control.Page = New Page()
            HttpContext.Current = context
            ToRequest(control.Page)
        End If
        Return control
    End Function

    ''' <summary>Hands the page the current request, as the runtime does when it runs the page.</summary>
    Public Sub ToRequest(page As Page)
        For Each name In {"_context", "_request", "_response"}
            Dim value As Object = If(name = "_context", HttpContext.Current, If(name = "_request", CObj(HttpContext.Current.Request), HttpContext.Current.Response))
            GetType(Page).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(page, value)
        Next
    End Sub

    ''' <summary>The value of a field of the control (as the page's form posts it) set by name.</summary>
    Public Function Field(Of T)(control As Control, name As String) As T
        Dim type As Type = control.GetType()
        While type IsNot Nothing
            Dim info = type.GetField("_" & name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            If info Is Nothing Then info = type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            If info IsNot Nothing Then Return CType(info.GetValue(control), T)
            type = type.BaseType
        End While
        Throw New MissingFieldException(control.GetType().Name, name)
    End Function

    ''' <summary>Runs one of the control's handlers or actions (Protected), as its event would.</summary>
    Public Function Run(control As Control, method As String, ParamArray args As Object()) As Object
        Try
            Return control.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(control, args)
        Catch ex As TargetInvocationException
            System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Return Nothing
        End Try
    End Function

    ''' <summary>The page's tab tool bar with its Save, Delete and Cancel buttons, as its compiled class builds it.</summary>
    Private Class ToolBar
        Inherits Global.Web.Base.TabToolBar

        Public Sub New()
            RadToolBar1 = New Telerik.Web.UI.RadToolBar() With {.ID = "RadToolBar1"}
            For Each value In {"save", "delete", "cancel"}
                RadToolBar1.Items.Add(New Telerik.Web.UI.RadToolBarButton() With {.Value = value})
            Next
            Controls.Add(RadToolBar1)
        End Sub
    End Class

    ''' <summary>Loads the page (its Load handler) with its tab tool bar and returns the tool bar.</summary>
    Public Function LoadWithToolBar(page As Control) As Telerik.Web.UI.RadToolBar
        Dim bar As New ToolBar()
        page.GetType().GetProperty("TabToolBar1", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(page, bar)
        page.Controls.Add(bar)
        Run(page, "Page_Load", page, EventArgs.Empty)
        Return bar.ToolBar
    End Function

    ''' <summary>Posts the tool bar's button back, as a click on it does.</summary>
    Public Sub Click(toolBar As Telerik.Web.UI.RadToolBar, value As String)
        Dim index = toolBar.Items.Cast(Of Telerik.Web.UI.RadToolBarButton)().ToList().FindIndex(Function(b) b.Value = value)
        CType(toolBar, IPostBackEventHandler).RaisePostBackEvent(CStr(index))
    End Sub

    Public Sub SetText(control As Control, name As String, value As String)
        Field(Of System.Web.UI.WebControls.TextBox)(control, name).Text = value
    End Sub

End Module
