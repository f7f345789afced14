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

    Public Sub SetText(control As Control, name As String, value As String)
        Field(Of System.Web.UI.WebControls.TextBox)(control, name).Text = value
    End Sub

End Module
