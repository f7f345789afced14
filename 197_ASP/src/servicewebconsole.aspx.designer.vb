Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_servicewebconsole_aspx
    Inherits Global.Web.GameHosting.ServiceWebConsole
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.SessionState.IReadOnlySessionState

    Private Shared __initialized As Boolean

    Private Shared __fileDependencies As Object

    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/ServiceWebConsole.aspx"
        If Not __initialized Then
            Dim dependencies(2) As String
            dependencies(0) = "~/Interface/GameHosting/ServiceWebConsole.aspx"
            dependencies(1) = "~/App_Themes_Code/Default/Dialog.master"
            dependencies(2) = "~/Interface/GameHosting/UserControls/ServiceWebConsole.ascx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''Auto events.
    '''</summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return false
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected Shadows ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance,global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf)
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 420, 2, True})
        Return __ctrl
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlServiceWebConsole() As interface_gamehosting_usercontrols_servicewebconsole_ascx
        Dim __ctrl As interface_gamehosting_usercontrols_servicewebconsole_ascx = New interface_gamehosting_usercontrols_servicewebconsole_ascx()
        Me.ServiceWebConsole = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "ServiceWebConsole"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 422, 63, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf)
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 485, 2, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
        Dim __ctrl2 As interface_gamehosting_usercontrols_servicewebconsole_ascx
        Dim __ctrl3 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlServiceWebConsole()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control3()
        __parser.AddParsedSubObject(__ctrl3)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_servicewebconsole_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "~/App_Themes_Code/Default/Dialog.master"
        __ctrl.PageId = 55
        __ctrl.IsDialog = True
        __ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always
        __ctrl.MaintainScrollPositionOnPostBack = True
        Me.InitializeCulture()
        Me.AddContentTemplate("ContentPlaceHolderMain", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -180775677
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
