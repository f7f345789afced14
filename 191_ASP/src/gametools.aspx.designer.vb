Option Strict On
Option Explicit On

Imports System.Reflection
Imports System.Web
Imports System.Web.UI

Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class interface_gamehosting_gametools_aspx
    Inherits Global.Web.GameHosting.GameTools
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.SessionState.IReadOnlySessionState

    Private Shared __initialized As Boolean

    Private Shared __fileDependencies As Object

    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/GameTools.aspx"
        If Not __initialized Then
            Dim dependencies(15) As String
            dependencies(0) = "~/Interface/GameHosting/UserControls/ProcessSteamGameDownloader.ascx"
            dependencies(1) = "~/Interface/Base/UserControls/TabToolBar.ascx"
            dependencies(2) = "~/Interface/GameHosting/UserControls/ProcessBatchSteamUpdate.ascx"
            dependencies(3) = "~/App_Themes_Code/Default/Main.master"
            dependencies(4) = "~/Interface/Base/UserControls/SessionInformation.ascx"
            dependencies(5) = "~/Interface/GameHosting/UserControls/ProcessBatchUpdate.ascx"
            dependencies(6) = "~/Interface/Base/UserControls/ObjectSelection/AdvancedDropDownList.ascx"
            dependencies(7) = "~/Interface/GameHosting/UserControls/ProcessBatchCreate.ascx"
            dependencies(8) = "~/Interface/Base/UserControls/ObjectSelection/DateTime.ascx"
            dependencies(9) = "~/Interface/GameHosting/UserControls/ProcessRestartServices.ascx"
            dependencies(10) = "~/Interface/GameHosting/GameTools.aspx"
            dependencies(11) = "~/Interface/Base/UserControls/ObjectSelection/Servers.ascx"
            dependencies(12) = "~/Interface/Base/UserControls/ObjectSelection/Users.ascx"
            dependencies(13) = "~/Interface/GameHosting/UserControls/ProcessBatchDelete.ascx"
            dependencies(14) = "~/Interface/GameHosting/UserControls/ProcessBatchModInstall.ascx"
            dependencies(15) = "~/Interface/GameHosting/UserControls/GameTools.ascx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 372, 6, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        End If
        Return Nothing
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlGameTools1() As interface_gamehosting_usercontrols_gametools_ascx
        Dim gameToolsControl As New interface_gamehosting_usercontrols_gametools_ascx()
        Me.GameTools1 = gameToolsControl
        gameToolsControl.InitializeAsUserControl(Me.Page)
        gameToolsControl.ID = "GameTools1"
        Me.__PageInspector_SetTraceData(New Object() {gameToolsControl, Nothing, 378, 48, False})
        Return gameToolsControl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf)
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 426, 2, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control2()
        Dim gameToolsControl As interface_gamehosting_usercontrols_gametools_ascx
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(leadingLiteral)
        gameToolsControl = Me.__BuildControlGameTools1()
        parser.AddParsedSubObject(gameToolsControl)
        trailingLiteral = Me.__BuildControl__control3()
        parser.AddParsedSubObject(trailingLiteral)
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_gametools_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "~/App_Themes_Code/Default/Main.master"
        DirectCast(__ctrl, Global.SolneZa.SDK.Web.UI.Page).PageId = 61
        __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
        __ctrl.MaintainScrollPositionOnPostBack = True
        Me.InitializeCulture()
        Me.AddContentTemplate("ContentPlaceHolderMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -425988672
    End Function

    <DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace

Namespace __ASP
Friend Class FastObjectFactory_app_web_gametools_aspx_8495a772

    Private Sub New()
    End Sub

    Public Shared Function Create_ASP_interface_gamehosting_gametools_aspx() As Object
        Return New Global.ASP.interface_gamehosting_gametools_aspx()
    End Function

End Class
End Namespace
