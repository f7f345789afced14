' Defines the runtime page class for the game script allowed-games dialog, built on the
' code-behind type Web.GameHosting.GameScriptAllowedGamesDialog. When the page is constructed, it
' records its own virtual path and, once per type, the files it depends on. FrameworkInitialize
' then builds the control tree: page settings, the dialog master page, and a content template for
' ContentPlaceHolderMain. That template wraps the allowed-games user control between two
' line-break literals. Every built control is reported to an optional tracing helper found by
' reflection, and nothing happens when that helper is absent.
Imports System.Reflection
Imports System.Web
Imports System.Web.Profile
Imports System.Web.SessionState
Imports System.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_gamescriptallowedgamesdialog_aspx
        Inherits Global.Web.GameHosting.GameScriptAllowedGamesDialog
        Implements IRequiresSessionState, IReadOnlySessionState

        ''' <summary>
        ''' Shared by all instances, so the dependency list below is built only by the first
        ''' instance constructed.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' The wrapped dependency set built in the constructor, reattached to each page instance in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' Resolved once when the type initializes. It stays Nothing if the tracing assembly or
        ''' method cannot be found, and then every trace call does nothing.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/GameScriptAllowedGamesDialog.aspx"
            If Not __initialized Then
                ' New String(3) allocates four slots, indices 0 to 3, one per file below.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/Interface/GameHosting/GameScriptAllowedGamesDialog.aspx"
                dependencies(1) = "~/App_Themes_Code/Default/Dialog.master"
                dependencies(2) = "~/Interface/Base/UserControls/TabToolBar.ascx"
                dependencies(3) = "~/Interface/GameHosting/UserControls/GameScriptAllowedGamesDialog.ascx"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected ReadOnly Property Profile As DefaultProfile
            Get
                ' CType throws InvalidCastException if the current profile is not a
                ' DefaultProfile.
                Return CType(Me.Context.Profile, DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                ' Returning False stops handlers such as Page_Load from being wired up
                ' automatically by name.
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf)
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 463, 2, True})
            Return literal
        End Function

        Private Shared Function __PageInspector_LoadHelper(helperName As String) As MethodInfo
            ' With throwOnError set to False, GetType returns Nothing instead of throwing when the
            ' type cannot be loaded.
            Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod returns Nothing if the helper type has no public method with this
                ' name.
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' Passing Nothing as the target means the helper is invoked as a shared method.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlGameScriptAllowedGamesDialog1() As interface_gamehosting_usercontrols_gamescriptallowedgamesdialog_ascx
            Dim dialogControl As New interface_gamehosting_usercontrols_gamescriptallowedgamesdialog_ascx()
            ' Stored in the base-class field so code-behind logic can reach this user control
            ' instance.
            Me.GameScriptAllowedGamesDialog1 = CType(dialogControl, Global.Web.GameHosting.GameScriptAllowedGamesDialog1)
            ' The control is initialized against the owning page before its ID is assigned.
            dialogControl.InitializeAsUserControl(Me.Page)
            dialogControl.ID = "GameScriptAllowedGamesDialog1"
            Me.__PageInspector_SetTraceData(New Object() {dialogControl, Nothing, 465, 86, False})
            Return dialogControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf)
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 551, 2, True})
            Return literal
        End Function

        ''' <summary>
        ''' Builds the placeholder content: a line break, the dialog user control, and another line
        ''' break. They are added in this order, and that order is the order they render.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(__ctrl As Control)
            Dim literalBefore As LiteralControl = __BuildControl__control2()
            Dim dialogControl As interface_gamehosting_usercontrols_gamescriptallowedgamesdialog_ascx
            Dim literalAfter As LiteralControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literalBefore)
            dialogControl = __BuildControlGameScriptAllowedGamesDialog1()
            parser.AddParsedSubObject(dialogControl)
            literalAfter = __BuildControl__control3()
            parser.AddParsedSubObject(literalAfter)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As interface_gamehosting_gamescriptallowedgamesdialog_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/App_Themes_Code/Default/Dialog.master"
            __ctrl.PageId = 75
            __ctrl.IsDialog = True
            ' Always encrypts view state for this page, whatever the application-wide setting.
            __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            __ctrl.MaintainScrollPositionOnPostBack = True
            ' Culture is initialized before the content template is registered and before any
            ' child controls are created.
            Me.InitializeCulture()
            ' Only registers a builder here. The master page calls __BuildControlContent1 later,
            ' when it fills ContentPlaceHolderMain.
            Me.AddContentTemplate("ContentPlaceHolderMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1979188824
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
