' Builds the control tree for an error page whose behaviour comes from a base error handler class,
' and places its markup inside the main content region of a master page. FrameworkInitialize sets
' page-level options and registers a content template. When that template is instantiated, the
' content builder adds literals, an error label and three hidden placeholder sections, each
' holding a heading label and a pre element. Every named control is also stored in a field, so
' code elsewhere can fill it in and reveal its section. The only shared state is a one-time file
' dependency list and a tracing method found by reflection, which may be absent.
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
''' <summary>
''' Implementing IReadOnlySessionState, whose parent interface is IRequiresSessionState, gives the
''' page read-only access to session state, so it reads the session without taking the exclusive
''' lock a writable session would hold.
''' </summary>
<CompilerGlobalScope()>
Public Class interface_base_errorhandler_aspx
    Inherits Global.Web.Base.ErrorHandler
    Implements SessionState.IRequiresSessionState, SessionState.IReadOnlySessionState

    ''' <summary>
    ''' Shared by all instances; it ensures the dependency array is built only once per application
    ''' domain.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the wrapped dependency list from the first constructor run, and FrameworkInitialize
    ''' attaches it to every instance.
    ''' </summary>
    Private Shared __fileDependencies As Object
    ''' <summary>
    ''' Resolved once, when the type is first used; if the helper type or method is not found, this
    ''' stays Nothing and every trace call does nothing.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/ErrorHandler.aspx"
        ' Once this flag is set, later instances skip the block and reuse the shared list.
        If Not __initialized Then
            ' A VB array declared with upper bound 2 has three slots, indexes 0 to 2, which
            ' matches the three paths assigned below.
            Dim dependencies(2) As String
            dependencies(0) = "~/Interface/Base/ErrorHandler.aspx"
            dependencies(1) = "~/App_Themes_Code/Default/Main.master"
            dependencies(2) = "~/Interface/Base/UserControls/SessionInformation.ascx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is measured in seconds, so this value lets the error page run for a very
        ' long time before the request is stopped.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' The CType cast throws if the context's profile is not a DefaultProfile.
    ''' </summary>
    Protected ReadOnly Property Profile As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False turns off automatic wiring of page events by method name, so handlers such
    ''' as Page_Load run only if they are attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Casts the running application object to global_asax and throws if it is another type.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        ' Opens the outer div, which control12 closes at the end, and an inner div, which control3
        ' closes right after the error label.
        Dim literal As New LiteralControl(vbCrLf & "<div style=""margin-top:25px;margin-left:25px;"">" & vbCrLf & "    <div>")
        literal.TemplateControl = Me
        ' The argument array is passed unchanged to the tracing helper, if one was loaded.
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 270, 60, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
        ' With throwOnError set to False, Type.GetType returns Nothing instead of throwing when
        ' the assembly or type cannot be loaded, so the page works without the tracing library.
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            ' GetMethod returns Nothing when there is no public method with this name, and that in
            ' turn disables tracing.
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            ' The target is Nothing because the helper method is invoked as a shared (static)
            ' method.
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelErrorMessage() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        ' The field is assigned before any properties are set, so it points to this same instance
        ' from the moment the label is created.
        LabelErrorMessage = label
        label.TemplateControl = Me
        ' The theme skin is applied before ID and CssClass are set, so those later assignments
        ' override any value the skin supplies.
        label.ApplyStyleSheetSkin(Me)
        label.ID = "LabelErrorMessage"
        ' No text is set here, so the label renders empty unless other code assigns its Text.
        label.CssClass = "LabelOff"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 330, 95, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Dim literal As New LiteralControl("</div>" & vbCrLf & "    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 425, 12, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As LiteralControl
        ' Opens the div that wraps the section heading; control5 closes it.
        Dim literal As New LiteralControl(vbCrLf & "        <div style=""margin-top:25px;"">")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 518, 40, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelExceptionStack() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelExceptionStack = label
        label.ApplyStyleSheetSkin(Me)
        label.ID = "LabelExceptionStack"
        label.CssClass = "LabelOff"
        label.Text = "Exception:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 558, 115, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As LiteralControl
        Dim literal As New LiteralControl("</div>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 673, 16, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlExceptionDetails() As HtmlGenericControl
        ' A pre element keeps whitespace and line breaks, so multi-line exception text keeps its
        ' layout.
        Dim element As New HtmlGenericControl("pre")
        ExceptionDetails = element
        element.ID = "ExceptionDetails"
        Me.__PageInspector_SetTraceData(New Object() {element, Nothing, 689, 48, False})
        Return element
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderException() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim holder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderException = holder
        holder.TemplateControl = Me
        holder.ID = "PlaceHolderException"
        ' While Visible is False, neither the placeholder nor any of its children renders, until
        ' something sets it to True.
        holder.Visible = False
        Dim openingLiteral As LiteralControl = __BuildControl__control4()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim closingLiteral As LiteralControl
        Dim details As HtmlGenericControl
        ' AddParsedSubObject adds children in call order, and that order is the render order:
        ' opening div, heading label, closing div, then the pre details block.
        Dim parser As IParserAccessor = holder
        parser.AddParsedSubObject(openingLiteral)
        label = __BuildControlLabelExceptionStack()
        parser.AddParsedSubObject(label)
        closingLiteral = __BuildControl__control5()
        parser.AddParsedSubObject(closingLiteral)
        details = __BuildControlExceptionDetails()
        parser.AddParsedSubObject(details)
        Me.__PageInspector_SetTraceData(New Object() {holder, Nothing, 437, 331, False})
        Return holder
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 768, 6, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        <div style=""margin-top:25px;"">")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 858, 40, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelWebExceptionStack() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelWebExceptionStack = label
        label.ApplyStyleSheetSkin(Me)
        label.ID = "LabelWebExceptionStack"
        label.CssClass = "LabelOff"
        label.Text = "Web Exception:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 898, 122, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As LiteralControl
        Dim literal As New LiteralControl("</div>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1020, 16, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlWebExceptionDetails() As HtmlGenericControl
        ' Filled through the WebExceptionDetails field; like the other pre blocks, it keeps line
        ' breaks in the text.
        Dim element As New HtmlGenericControl("pre")
        WebExceptionDetails = element
        element.ID = "WebExceptionDetails"
        Me.__PageInspector_SetTraceData(New Object() {element, Nothing, 1036, 51, False})
        Return element
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderWebException() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim holder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderWebException = holder
        holder.TemplateControl = Me
        holder.ID = "PlaceHolderWebException"
        ' Hidden by default, like the exception section; it stays hidden unless it is explicitly
        ' made visible.
        holder.Visible = False
        Dim openingLiteral As LiteralControl = __BuildControl__control7()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim closingLiteral As LiteralControl
        Dim details As HtmlGenericControl
        Dim parser As IParserAccessor = holder
        parser.AddParsedSubObject(openingLiteral)
        label = __BuildControlLabelWebExceptionStack()
        parser.AddParsedSubObject(label)
        closingLiteral = __BuildControl__control8()
        parser.AddParsedSubObject(closingLiteral)
        details = __BuildControlWebExceptionDetails()
        parser.AddParsedSubObject(details)
        Me.__PageInspector_SetTraceData(New Object() {holder, Nothing, 774, 344, False})
        Return holder
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As LiteralControl
        ' Two line breaks separate the web exception section from the environment information
        ' section in the rendered markup.
        Dim literal As New LiteralControl(vbCrLf & vbCrLf & "    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1118, 8, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        <div style=""margin-top:25px;"">")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1216, 40, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel2() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        ' Unlike the other labels, this heading is stored in a field called Label2, and any code
        ' that refers to it must use that name.
        Label2 = label
        label.ApplyStyleSheetSkin(Me)
        label.ID = "Label2"
        label.CssClass = "LabelOff"
        label.Text = "Environment Information:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 1256, 116, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As LiteralControl
        Dim literal As New LiteralControl("</div>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1372, 16, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlVersionDetails() As HtmlGenericControl
        Dim element As New HtmlGenericControl("pre")
        VersionDetails = element
        element.ID = "VersionDetails"
        Me.__PageInspector_SetTraceData(New Object() {element, Nothing, 1388, 46, False})
        Return element
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderVersionInformation() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim holder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderVersionInformation = holder
        holder.TemplateControl = Me
        holder.ID = "PlaceHolderVersionInformation"
        ' The environment information section also starts hidden, so version details appear only
        ' when this is set to True.
        holder.Visible = False
        Dim openingLiteral As LiteralControl = __BuildControl__control10()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim closingLiteral As LiteralControl
        Dim details As HtmlGenericControl
        Dim parser As IParserAccessor = holder
        parser.AddParsedSubObject(openingLiteral)
        label = __BuildControlLabel2()
        parser.AddParsedSubObject(label)
        closingLiteral = __BuildControl__control11()
        parser.AddParsedSubObject(closingLiteral)
        details = __BuildControlVersionDetails()
        parser.AddParsedSubObject(details)
        Me.__PageInspector_SetTraceData(New Object() {holder, Nothing, 1126, 339, False})
        Return holder
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As LiteralControl
        ' Closes the outer div opened by control2, so the content region's markup ends balanced.
        Dim literal As New LiteralControl(vbCrLf & "</div>" & vbCrLf)
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1465, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim openingLiteral As LiteralControl = __BuildControl__control2()
        Dim errorLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim literal3 As LiteralControl
        Dim exceptionHolder As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim literal6 As LiteralControl
        Dim webExceptionHolder As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim literal9 As LiteralControl
        Dim versionHolder As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(openingLiteral)
        errorLabel = __BuildControlLabelErrorMessage()
        parser.AddParsedSubObject(errorLabel)
        literal3 = __BuildControl__control3()
        parser.AddParsedSubObject(literal3)
        exceptionHolder = __BuildControlPlaceHolderException()
        parser.AddParsedSubObject(exceptionHolder)
        literal6 = __BuildControl__control6()
        parser.AddParsedSubObject(literal6)
        webExceptionHolder = __BuildControlPlaceHolderWebException()
        parser.AddParsedSubObject(webExceptionHolder)
        literal9 = __BuildControl__control9()
        parser.AddParsedSubObject(literal9)
        versionHolder = __BuildControlPlaceHolderVersionInformation()
        parser.AddParsedSubObject(versionHolder)
        closingLiteral = __BuildControl__control12()
        parser.AddParsedSubObject(closingLiteral)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_errorhandler_aspx)
        __ctrl.Title = ""
        ' The master page is assigned here, during FrameworkInitialize, because ASP.NET only
        ' accepts MasterPageFile changes up to PreInit.
        __ctrl.MasterPageFile = "~/App_Themes_Code/Default/Main.master"
        ' Always forces view state encryption whether or not any control asks for it.
        __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
        ' After a postback, the browser is returned to its previous scroll position.
        __ctrl.MaintainScrollPositionOnPostBack = True
        Me.InitializeCulture()
        ' The key must match a ContentPlaceHolder ID in the master page listed above; the content
        ' controls exist only after the master page instantiates this template.
        Me.AddContentTemplate("ContentPlaceHolderMain", New CompiledTemplateBuilder(AddressOf __BuildControlContent1))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first, then the page's own tree is built, and last the
        ' dependencies are attached.
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
        ' Uses the shared list that the constructor filled in; a constructor always runs before
        ' FrameworkInitialize on an instance, so the list is set by this point.
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed value, the same for every instance of this page type.
        Return -1528917394
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        ' Passes the request to the base class unchanged, and that drives the whole page
        ' lifecycle, including FrameworkInitialize.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
