' Builds and serves a logout confirmation page. When the framework initializes the page, it
' assembles a fixed tree of markup literals, a head and a form in document order, and leaves
' request handling to the inherited logout class. The form holds two divs: a visible success block
' with a message label and a link back to the login page, and a hidden failure block whose only
' content is a script alert. Each built control is passed to an optional tracing helper found by
' reflection, and those calls do nothing when the helper can't be resolved. A shared flag and a
' shared field cache the page's file dependency list across instances.
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Web
Imports System.Web.Profile
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
    ''' <summary>
    ''' Implementing IRequiresSessionState gives the page read and write access to session state
    ''' during the request.
    ''' </summary>
    <CompilerGlobalScope()>
    Public Class interface_base_logout_aspx
        Inherits Web.Base.Logout
        Implements IRequiresSessionState

        ''' <summary>
        ''' Set by the first constructor that runs and never cleared, so the dependency list is
        ''' computed once per application domain.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped dependency list built in the constructor and read by
        ''' FrameworkInitialize for every instance.
        ''' </summary>
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' Resolved once when the type initializes. It stays Nothing when the helper type or method
        ''' can't be found, which turns every trace call into a no-op.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/Logout.aspx"
            If Not interface_base_logout_aspx.__initialized Then
                ' New String(0) {} has an upper bound of 0, so it holds exactly one slot for the
                ' single page path.
                Dim dependencies As String() = New String(0) {}
                dependencies(0) = "~/Interface/Base/Logout.aspx"
                interface_base_logout_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                interface_base_logout_aspx.__initialized = True
            End If
            ' ScriptTimeout is measured in seconds, and this value is assigned again on every
            ' construction.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' The cast throws InvalidCastException if the configured profile isn't a DefaultProfile.
        ''' </summary>
        Protected ReadOnly Property Profile() As DefaultProfile
            Get
                Return CType(Me.Context.Profile, DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False means methods named by convention, such as Page_Load, aren't hooked up
        ''' automatically; only overrides or explicitly attached handlers run.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' The cast throws if the running application object isn't global_asax.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            ' Emits the doctype and the opening html tag; the head follows as a separate control.
            Dim literal As New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf)
            ' The array holds the control, Nothing, two integers and a flag, and is passed
            ' unchanged to the helper. Literals pass True here and element controls pass False.
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 130, 175, True})
            Return literal
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
            ' The two False arguments make a missing assembly or type return Nothing instead of
            ' throwing, and keep the name match case-sensitive.
            Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod returns Nothing when there is no public method with that name.
                Return helperType.GetMethod(helperName)
            End If
            Return Nothing
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' The Nothing target invokes the method as a shared member.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlTitle
            ' Renders an empty title unless Page.Title is given a value before rendering.
            Dim title As New HtmlTitle()
            Me.__PageInspector_SetTraceData(New Object() {title, Nothing, 332, 15, False})
            Return title
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim title As HtmlTitle = Me.__BuildControl__control4()
            Dim parser As IParserAccessor = head
            ' Adding the title as a child of the server-side head lets page code reach both
            ' through Page.Header.
            parser.AddParsedSubObject(title)
            Me.__PageInspector_SetTraceData(New Object() {head, Nothing, 305, 51, False})
            Return head
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            ' Opens the body with the class used for styling; the form is added next, between this
            ' literal and the closing tags.
            Dim literal As New LiteralControl(vbCrLf & "<body class=""LoginMainBody"">" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 356, 36, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 424, 6, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    " & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 472, 16, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim literal As New LiteralControl("You have been logged out.")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 533, 25, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            ' Stored in the page field so page code can change the message text or visibility.
            Me.Label1 = label
            ' The skin is applied before the ID and children are set, so values set afterwards
            ' override the theme.
            DirectCast(label, Control).ApplyStyleSheetSkin(Me)
            DirectCast(label, Control).ID = "Label1"
            Dim literal As LiteralControl = Me.__BuildControl__control8()
            Dim parser As IParserAccessor = label
            parser.AddParsedSubObject(literal)
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 488, 89, False})
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 577, 10, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LiteralControl
            Dim literal As New LiteralControl("Click here to log in again")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 696, 26, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHyperLink1() As Global.SolneZa.SDK.Web.UI.HyperLink
            Dim link As New Global.SolneZa.SDK.Web.UI.HyperLink()
            Me.HyperLink1 = link
            DirectCast(link, Control).ApplyStyleSheetSkin(Me)
            DirectCast(link, Control).ID = "HyperLink1"
            ' The app-relative path is resolved against the application root when the link
            ' renders.
            DirectCast(link, System.Web.UI.WebControls.HyperLink).NavigateUrl = "~/Interface/Base/Login.aspx"
            Dim literal As LiteralControl = Me.__BuildControl__control10()
            Dim parser As IParserAccessor = link
            parser.AddParsedSubObject(literal)
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 587, 158, False})
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    " & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 745, 12, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivLogOutSuccess() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            ' The success block has no Visible setting, so it shows unless page code hides it.
            Me.DivLogOutSuccess = div
            div.ID = "DivLogOutSuccess"
            Dim leading As LiteralControl = Me.__BuildControl__control7()
            Dim label As Global.SolneZa.SDK.Web.UI.Label
            Dim middle As LiteralControl
            Dim link As Global.SolneZa.SDK.Web.UI.HyperLink
            Dim trailing As LiteralControl
            ' Children render in the order they are added: whitespace, label, whitespace, link,
            ' whitespace.
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(leading)
            label = Me.__BuildControlLabel1()
            parser.AddParsedSubObject(label)
            middle = Me.__BuildControl__control9()
            parser.AddParsedSubObject(middle)
            link = Me.__BuildControlHyperLink1()
            parser.AddParsedSubObject(link)
            trailing = Me.__BuildControl__control11()
            parser.AddParsedSubObject(trailing)
            Me.__PageInspector_SetTraceData(New Object() {div, Nothing, 430, 333, False})
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 763, 6, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As LiteralControl
            ' The script runs in the browser only if this literal is rendered.
            Dim literal As New LiteralControl(vbCrLf & "        <script type=""text/javascript"">alert(""To log out correctly please close all your browser windows."");</script>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 827, 125, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivLogOutFailure() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Me.DivLogOutFailure = div
            div.ID = "DivLogOutFailure"
            ' Hidden by default, so neither the div nor its alert script is sent unless Visible is
            ' set to True before rendering.
            div.Visible = False
            Dim literal As LiteralControl = Me.__BuildControl__control13()
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(literal)
            Me.__PageInspector_SetTraceData(New Object() {div, Nothing, 769, 189, False})
            Return div
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 958, 6, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            Me.form1 = form
            form.ID = "form1"
            Dim leading As LiteralControl = Me.__BuildControl__control6()
            Dim successDiv As HtmlGenericControl
            Dim middle As LiteralControl
            Dim failureDiv As HtmlGenericControl
            Dim trailing As LiteralControl
            ' The success div is added before the failure div, which fixes their order in the
            ' output.
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(leading)
            successDiv = Me.__BuildControlDivLogOutSuccess()
            parser.AddParsedSubObject(successDiv)
            middle = Me.__BuildControl__control12()
            parser.AddParsedSubObject(middle)
            failureDiv = Me.__BuildControlDivLogOutFailure()
            parser.AddParsedSubObject(failureDiv)
            trailing = Me.__BuildControl__control14()
            parser.AddParsedSubObject(trailing)
            Me.__PageInspector_SetTraceData(New Object() {form, Nothing, 392, 579, False})
            Return form
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 971, 18, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_logout_aspx)
            ' Forces view state to be encrypted whatever the individual controls request.
            __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            ' After a postback, the browser is returned to its previous scroll position.
            __ctrl.MaintainScrollPositionOnPostBack = True
            ' Runs before any control is built, so culture settings are in place while the tree is
            ' assembled.
            Me.InitializeCulture()
            Dim header As LiteralControl = Me.__BuildControl__control2()
            Dim head As HtmlHead
            Dim bodyStart As LiteralControl
            Dim form As HtmlForm
            Dim footer As LiteralControl
            ' The page itself receives the five top-level children: header literal, head, body
            ' start, form and footer.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(header)
            head = Me.__BuildControl__control3()
            parser.AddParsedSubObject(head)
            bodyStart = Me.__BuildControl__control5()
            parser.AddParsedSubObject(bodyStart)
            form = Me.__BuildControlform1()
            parser.AddParsedSubObject(form)
            footer = Me.__BuildControl__control15()
            parser.AddParsedSubObject(footer)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base setup runs first, then the tree is built; the dependencies are attached
            ' last.
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            ' Uses the shared list, which the constructor has already filled because construction
            ' precedes FrameworkInitialize.
            Me.AddWrappedFileDependencies(interface_base_logout_aspx.__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed integer for this page type, the same for every instance.
            Return 1237317267
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal requestContext As HttpContext)
            ' Adds no logic of its own; the whole request lifecycle runs in the base
            ' implementation.
            MyBase.ProcessRequest(requestContext)
        End Sub
    End Class
End Namespace
