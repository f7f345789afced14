Option Strict On
Option Explicit On

Imports System.Reflection
Imports System.Web
Imports System.Web.Profile
Imports System.Web.SessionState
Imports System.Web.UI

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_mvcconfigeditor_aspx
    Inherits Global.MvcConfigEditor
    Implements IRequiresSessionState, IReadOnlySessionState

    Private Shared __initialized As Boolean
    Private Shared __fileDependencies As Object
    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/MvcConfigEditor.aspx"
        If Not __initialized Then
            Dim dependencies(3) As String
            dependencies(0) = "~/Interface/GameHosting/MvcConfigEditor.aspx"
            dependencies(1) = "~/App_Themes_Code/MVC/Dialog.master"
            dependencies(2) = "~/Interface/Base/UserControls/DynamicForms/FormViewer.ascx"
            dependencies(3) = "~/Interface/GameHosting/UserControls/MvcConfigEditor.ascx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    Protected ReadOnly Property Profile() As DefaultProfile
        Get
            Return CType(Me.Context.Profile, DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "    ")
        literal.TemplateControl = Me
        Dim parameters(4) As Object
        parameters(0) = literal
        parameters(1) = Nothing
        parameters(2) = 365
        parameters(3) = 6
        parameters(4) = True
        Me.__PageInspector_SetTraceData(parameters)
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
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

    <DebuggerNonUserCode()>
    Private Function __BuildControlMvcConfigEditor1() As interface_gamehosting_usercontrols_mvcconfigeditor_ascx
        Dim editor As interface_gamehosting_usercontrols_mvcconfigeditor_ascx = New interface_gamehosting_usercontrols_mvcconfigeditor_ascx()
        Me.MvcConfigEditor1 = CType(editor, Global.MvcConfigEditor1)
        editor.InitializeAsUserControl(Me.Page)
        editor.ID = "MvcConfigEditor1"
        Dim parameters(4) As Object
        parameters(0) = editor
        parameters(1) = Nothing
        parameters(2) = 371
        parameters(3) = 60
        parameters(4) = False
        Me.__PageInspector_SetTraceData(parameters)
        Return editor
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf)
        literal.TemplateControl = Me
        Dim parameters(4) As Object
        parameters(0) = literal
        parameters(1) = Nothing
        parameters(2) = 431
        parameters(3) = 2
        parameters(4) = True
        Me.__PageInspector_SetTraceData(parameters)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim leadingLiteral As LiteralControl = __BuildControl__control2()
        Dim editor As interface_gamehosting_usercontrols_mvcconfigeditor_ascx
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(leadingLiteral)
        editor = __BuildControlMvcConfigEditor1()
        parser.AddParsedSubObject(editor)
        trailingLiteral = __BuildControl__control3()
        parser.AddParsedSubObject(trailingLiteral)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_mvcconfigeditor_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "~/App_Themes_Code/MVC/Dialog.master"
        __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
        __ctrl.MaintainScrollPositionOnPostBack = True
        Me.InitializeCulture()
        Me.AddContentTemplate("ContentPlaceHolderMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1870437458
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
