' Builds the mail templates page on a master page and places the mail templates user control in
' its main content area. The constructor fills a shared list of file dependencies once.
' FrameworkInitialize then builds the control tree and attaches that shared list to the page. The
' tree registers a content template for ContentPlaceHolderMain. When the master page instantiates
' that template, it adds a whitespace literal, the user control and another literal, in that
' order. Each built control is also passed to an optional tracing helper. The helper is resolved
' by reflection, and the calls do nothing when it cannot be loaded.
Imports System.Reflection
Imports System.Web.HttpUtility
Imports SolneZa.Interface.Common
Imports SolneZa.Interface.Common.WebControls
Imports SolneZa.SDK
Imports SolneZa.SDK.Extensions
Imports SolneZa.SDK.Web
Imports SolneZa.SDK.Web.UI
Imports System.Web.UI
Imports System.Web.UI.WebControls
Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class interface_base_mailtemplates_aspx
    Inherits Global.Web.Base.MailTemplates
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.SessionState.IReadOnlySessionState

    ''' <summary>
    ''' Shared by every instance, so the dependency list is built only by the first instance
    ''' constructed in the application domain.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __fileDependencies As Object
    ''' <summary>
    ''' Resolved once, when the class is first used. It stays Nothing when the helper type cannot be
    ''' loaded, which turns every trace call into a no-op.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/MailTemplates.aspx"
        If Not interface_base_mailtemplates_aspx.__initialized Then
            ' New String(5) allocates six slots, indexes 0 through 5, one for each file listed
            ' below.
            Dim dependencies() As String = New String(5) {}
            dependencies(0) = "~/Interface/Base/MailTemplates.aspx"
            dependencies(1) = "~/App_Themes_Code/Default/Main.master"
            dependencies(2) = "~/Interface/Base/UserControls/SessionInformation.ascx"
            dependencies(3) = "~/Interface/Base/UserControls/Grid/Grid.ascx"
            dependencies(4) = "~/Interface/Base/UserControls/MailTemplates.ascx"
            dependencies(5) = "~/Interface/Base/UserControls/TabToolBar.ascx"
            ' The wrapped list is kept in a shared field so that FrameworkInitialize on every
            ' later instance reuses it.
            interface_base_mailtemplates_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            interface_base_mailtemplates_aspx.__initialized = True
        End If
        ' ScriptTimeout is in seconds and is set again on every construction.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False stops handler methods from being wired to page events by their names, so any
    ''' handlers must be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Hides the base property so callers get the application instance typed as global_asax; the
    ''' CType throws if the instance is of another type.
    ''' </summary>
    Protected Shadows ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(MyBase.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(ControlChars.CrLf & ControlChars.CrLf & "    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 378, 8, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        ' Passing False for throwOnError makes a missing assembly or type yield Nothing instead of
        ' an exception.
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        End If
        Return Nothing
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters() As Object)
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            ' The parameter array is forwarded as the helper's argument list with no target
            ' object.
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMailTemplates1() As interface_base_usercontrols_mailtemplates_ascx
        Dim control As interface_base_usercontrols_mailtemplates_ascx = New interface_base_usercontrols_mailtemplates_ascx()
        ' The page field is assigned before initialization, so it refers to this exact instance;
        ' the cast requires the control class to derive from Web.Base.MailTemplates1.
        Me.MailTemplates1 = CType(control, Global.Web.Base.MailTemplates1)
        ' Ties the control to this page so it runs its own framework initialization before it
        ' joins the tree.
        control.InitializeAsUserControl(Me.Page)
        control.ID = "MailTemplates1"
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 386, 56, False})
        Return control
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(ControlChars.CrLf & ControlChars.CrLf)
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 442, 4, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal container As System.Web.UI.Control)
        Dim literalBefore As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
        Dim templates As interface_base_usercontrols_mailtemplates_ascx
        Dim literalAfter As System.Web.UI.LiteralControl
        ' Children are added through IParserAccessor the same way parsed markup adds them; the
        ' order of the calls below fixes the render order.
        Dim parser As System.Web.UI.IParserAccessor = container
        parser.AddParsedSubObject(literalBefore)
        templates = Me.__BuildControlMailTemplates1()
        parser.AddParsedSubObject(templates)
        literalAfter = Me.__BuildControl__control3()
        parser.AddParsedSubObject(literalAfter)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal page As interface_base_mailtemplates_aspx)
        page.Title = ""
        page.MasterPageFile = "~/App_Themes_Code/Default/Main.master"
        ' The cast throws unless the base chain derives from SolneZa.SDK.Web.UI.Page.
        CType(page, Global.SolneZa.SDK.Web.UI.Page).PageId = 2
        ' Always encrypts view state whether or not any control asks for it.
        page.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always
        page.MaintainScrollPositionOnPostBack = True
        Me.InitializeCulture()
        ' The key must match a ContentPlaceHolder ID in the master page; the builder method runs
        ' only when the master instantiates that placeholder.
        Me.AddContentTemplate("ContentPlaceHolderMain", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base runs first, then the tree is built, and only then are the dependencies gathered
        ' in the constructor added.
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(interface_base_mailtemplates_aspx.__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1143736984
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
