' Builds the page that hosts the service-update user control inside the dialog master page. The
' constructor builds the list of file dependencies once and keeps it in shared fields.
' FrameworkInitialize later builds the control tree and attaches that list, so it relies on the
' constructor having run first. __BuildControlTree sets the page properties and registers
' __BuildControlContent1 as the template for the ContentPlaceHolderMain slot. Each built control
' is reported to an optional tracing helper, and those reports do nothing when the helper type
' cannot be loaded.
Imports System.Reflection
Imports System.Web.UI

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_updateservices_aspx
    Inherits Global.Web.GameHosting.UpdateServices
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.SessionState.IReadOnlySessionState

    ''' <summary>
    ''' Shared by all instances. It becomes True after the first constructor, so later constructors
    ''' skip rebuilding the dependency list.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __fileDependencies As Object
    ''' <summary>
    ''' Resolved when the class is first initialized. It stays Nothing when the tracing assembly is
    ''' absent, which makes every __PageInspector_SetTraceData call a no-op.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UpdateServices.aspx"
        If Not __initialized Then
            Dim dependencies(2) As String
            dependencies(0) = "~/Interface/GameHosting/UpdateServices.aspx"
            dependencies(1) = "~/App_Themes_Code/Default/Dialog.master"
            dependencies(2) = "~/Interface/GameHosting/UserControls/UpdateServices.ascx"
            ' Kept in the shared field and attached to each instance in FrameworkInitialize.
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            ' Returning False means handlers such as Page_Load are not wired up by name, so any
            ' handler must be attached explicitly.
            Return False
        End Get
    End Property

    Protected Shadows ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 410, 6, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
        ' Passing False for both flags makes GetType return Nothing instead of throwing when the
        ' assembly is missing, and makes the name match case-sensitively.
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        End If
        Return Nothing
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            ' The target is Nothing because the helper is invoked as a shared method; the
            ' parameter array is passed through as given.
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdateServices1() As interface_gamehosting_usercontrols_updateservices_ascx
        Dim userControl As New interface_gamehosting_usercontrols_updateservices_ascx()
        ' Assigned to the inherited UpdateServices1 field before initialization, so the base page
        ' class can reach the control through that field.
        Me.UpdateServices1 = userControl
        userControl.InitializeAsUserControl(Me.Page)
        userControl.ID = "UpdateServices1"
        Me.__PageInspector_SetTraceData(New Object() {userControl, Nothing, 416, 58, False})
        Return userControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf)
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 474, 2, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim leadingLiteral As LiteralControl = __BuildControl__control2()
        Dim userControl As interface_gamehosting_usercontrols_updateservices_ascx
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = __ctrl
        ' The order of the AddParsedSubObject calls fixes the render order: leading whitespace,
        ' then the user control, then a trailing line break.
        parser.AddParsedSubObject(leadingLiteral)
        userControl = __BuildControlUpdateServices1()
        parser.AddParsedSubObject(userControl)
        trailingLiteral = __BuildControl__control3()
        parser.AddParsedSubObject(trailingLiteral)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_updateservices_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "~/App_Themes_Code/Default/Dialog.master"
        ' PageId and IsDialog are defined on the inherited base page type, so the cast is needed
        ' to set them.
        CType(__ctrl, Global.SolneZa.SDK.Web.UI.Page).PageId = 60
        CType(__ctrl, Global.SolneZa.SDK.Web.UI.Page).IsDialog = True
        __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
        __ctrl.MaintainScrollPositionOnPostBack = True
        Me.InitializeCulture()
        ' This only registers the template; __BuildControlContent1 runs later, when the template
        ' is instantiated into the placeholder.
        Me.AddContentTemplate("ContentPlaceHolderMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
        ' Uses the shared list that the constructor filled in.
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 817809094
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Passes the request straight to the base page; this override adds no behavior of its own.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
