' Builds the page that edits a global game variable on top of its base class. The constructor
' records the page's virtual path and, on first use only, wraps the list of files the page depends
' on. FrameworkInitialize then builds the control tree and attaches that shared list. The tree
' sets the master page and page options, and registers a template for the ContentPlaceHolderMain
' region that places the custom-variable details control between two whitespace literals. Each
' built control is also passed to an optional tracing helper found by reflection, which does
' nothing when that helper cannot be loaded.
Option Strict Off

Imports System.Reflection
Imports System.Web
Imports System.Web.Profile
Imports System.Web.SessionState
Imports System.Web.UI

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_editglobalgamevariable_aspx
    Inherits Global.Web.GameHosting.EditGlobalGameVariable
    Implements IRequiresSessionState, IReadOnlySessionState

    ''' <summary>
    ''' Shared by every instance of the page; becomes True after the first constructor wraps the
    ''' dependency list, so later instances reuse __fileDependencies as is.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __fileDependencies As Object
    ''' <summary>
    ''' Resolved once when the class is first used; stays Nothing when the helper type cannot be
    ''' loaded, which makes every __PageInspector_SetTraceData call a no-op.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

#Region "Constructor"

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/EditGlobalGameVariable.aspx"
        If Not __initialized Then
            ' Dim dependencies(5) gives six slots, indices 0 to 5: the page itself, its master
            ' page and four user controls.
            Dim dependencies(5) As String
            dependencies(0) = "~/Interface/GameHosting/EditGlobalGameVariable.aspx"
            dependencies(1) = "~/App_Themes_Code/Default/Main.master"
            dependencies(2) = "~/Interface/Base/UserControls/SessionInformation.ascx"
            dependencies(3) = "~/Interface/Base/UserControls/RecordInformation.ascx"
            dependencies(4) = "~/Interface/Base/UserControls/TabToolBar.ascx"
            dependencies(5) = "~/Interface/GameHosting/UserControls/GameCustomVariableDetails.ascx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is measured in seconds, so 30000000 allows roughly 347 days before the
        ' request is cut off.
        Me.Server.ScriptTimeout = 30000000
    End Sub

#End Region

    Protected ReadOnly Property Profile() As DefaultProfile
        Get
            Return CType(Me.Context.Profile, DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False means handlers such as Page_Load are not hooked up by name, so event
    ''' handlers have to be attached explicitly.
    ''' </summary>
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
        Dim literal As New LiteralControl(vbCrLf & "    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 433, 6, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
        ' The two False arguments stop Type.GetType from throwing and keep the match
        ' case-sensitive, so a missing assembly yields Nothing rather than an exception.
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            ' Called as a shared method with no target; the Object array must match the helper's
            ' parameter list or Invoke throws.
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlGameCustomVariableDetails1() As interface_gamehosting_usercontrols_gamecustomvariabledetails_ascx
        Dim details As New interface_gamehosting_usercontrols_gamecustomvariabledetails_ascx()
        ' The field is set before InitializeAsUserControl so base-class code can reach the control
        ' through GameCustomVariableDetails1.
        Me.GameCustomVariableDetails1 = details
        details.InitializeAsUserControl(Me.Page)
        details.ID = "GameCustomVariableDetails1"
        Me.__PageInspector_SetTraceData(New Object() {details, Nothing, 439, 80, False})
        Return details
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf)
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 519, 2, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' The order of the AddParsedSubObject calls fixes the child order: leading literal,
        ' details control, trailing literal.
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control2()
        Dim details As interface_gamehosting_usercontrols_gamecustomvariabledetails_ascx
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(leadingLiteral)
        details = Me.__BuildControlGameCustomVariableDetails1()
        parser.AddParsedSubObject(details)
        trailingLiteral = Me.__BuildControl__control3()
        parser.AddParsedSubObject(trailingLiteral)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_editglobalgamevariable_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "~/App_Themes_Code/Default/Main.master"
        __ctrl.PageId = 80
        __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
        __ctrl.MaintainScrollPositionOnPostBack = True
        Me.InitializeCulture()
        ' The master page runs this template when it instantiates ContentPlaceHolderMain, passing
        ' the placeholder as __ctrl to __BuildControlContent1.
        Me.AddContentTemplate("ContentPlaceHolderMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The base call has to run first; the shared dependency list is added only after the tree
        ' exists.
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 217006238
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
