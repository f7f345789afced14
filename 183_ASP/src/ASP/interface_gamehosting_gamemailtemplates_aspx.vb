' Serves the game mail templates page by building its control tree when ASP.NET processes a
' request. It attaches the master page, then fills the main content placeholder with a single game
' mail templates user control, which sits between two whitespace literals. The constructor builds
' a shared list of the markup files the page depends on. FrameworkInitialize builds the tree and
' then registers that list. Each built control is also passed to an optional browser-link trace
' helper, which is looked up by reflection and skipped when it is absent.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_gamemailtemplates_aspx
        Inherits Global.Web.GameHosting.GameMailTemplates
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.SessionState.IReadOnlySessionState

        ''' <summary>
        ''' Shared by all instances, so only the first constructor call builds the dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped dependency list built in the constructor; FrameworkInitialize reads
        ''' it, so it must be filled before that runs.
        ''' </summary>
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' Resolved once when the type loads; it stays Nothing when the helper type cannot be
        ''' found, which makes every trace call below do nothing.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/GameMailTemplates.aspx"
            If Not __initialized Then
                ' Upper bound 9 gives ten slots, indices 0 to 9, one for each file listed below.
                Dim dependencies(9) As String
                dependencies(0) = "~/Interface/Base/UserControls/ObjectSelection/Variables.ascx"
                dependencies(1) = "~/Interface/Base/UserControls/ObjectSelection/Roles.ascx"
                dependencies(2) = "~/Interface/Base/UserControls/MailTemplate.ascx"
                dependencies(3) = "~/App_Themes_Code/Default/Main.master"
                dependencies(4) = "~/Interface/Base/UserControls/SessionInformation.ascx"
                dependencies(5) = "~/Interface/Base/UserControls/ObjectSelection/AdvancedDropDownList.ascx"
                dependencies(6) = "~/Interface/Base/UserControls/RecordInformation.ascx"
                dependencies(7) = "~/Interface/Base/UserControls/TabToolBar.ascx"
                dependencies(8) = "~/Interface/GameHosting/GameMailTemplates.aspx"
                dependencies(9) = "~/Interface/GameHosting/UserControls/GameMailTemplates.ascx"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds and is set again on every construction, which
            ' gives the request a very large time limit.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False means handlers such as Page_Load are not wired up by name, so the base
        ''' class must attach its events itself.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            ' The whitespace placed before the user control inside the content placeholder.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    ")
            literal.TemplateControl = Me
            ' Five arguments are passed positionally to the trace helper: the control, Nothing,
            ' two integers and a flag; their order must match the helper's parameter list.
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 402
            traceData(3) = 6
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            ' The two False arguments make a missing type return Nothing instead of throwing, and
            ' keep name matching case-sensitive.
            Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod yields Nothing if no public method has this name, which again disables
                ' tracing.
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' The target is Nothing because the helper method is called as a shared (static)
                ' method.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlGameMailTemplates1() As Global.ASP.interface_gamehosting_usercontrols_gamemailtemplates_ascx
            Dim templatesControl As New Global.ASP.interface_gamehosting_usercontrols_gamemailtemplates_ascx()
            ' The inherited field is assigned before initialization, so the base page code can
            ' reach the user control by that field.
            Me.GameMailTemplates1 = CType(templatesControl, Global.Web.GameHosting.GameMailTemplates1)
            ' The control is bound to this page before its ID is set and before it is added to the
            ' tree.
            templatesControl.InitializeAsUserControl(Me.Page)
            templatesControl.ID = "GameMailTemplates1"
            Dim traceData(4) As Object
            traceData(0) = templatesControl
            traceData(1) = Nothing
            traceData(2) = 408
            traceData(3) = 64
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return templatesControl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf)
            literal.TemplateControl = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 472
            traceData(3) = 2
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            ' Children are added in rendering order: the leading whitespace, then the user
            ' control, then the trailing newline.
            Dim leadingLiteral As System.Web.UI.LiteralControl = __BuildControl__control2()
            Dim templatesControl As Global.ASP.interface_gamehosting_usercontrols_gamemailtemplates_ascx
            Dim trailingLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(leadingLiteral)
            templatesControl = __BuildControlGameMailTemplates1()
            parser.AddParsedSubObject(templatesControl)
            trailingLiteral = __BuildControl__control3()
            parser.AddParsedSubObject(trailingLiteral)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_gamemailtemplates_aspx)
            __ctrl.Title = ""
            ' The master page must be set here, during framework initialization, because ASP.NET
            ' only accepts a MasterPageFile change up to PreInit.
            __ctrl.MasterPageFile = "~/App_Themes_Code/Default/Main.master"
            ' The cast reaches the PageId property declared on the shared page base type.
            DirectCast(__ctrl, Global.SolneZa.SDK.Web.UI.Page).PageId = 32
            ' With Always, view state is encrypted on every response, even when no control asks
            ' for it.
            __ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always
            __ctrl.MaintainScrollPositionOnPostBack = True
            Me.InitializeCulture()
            ' The content is built lazily: the master page calls __BuildControlContent1 when it
            ' instantiates the ContentPlaceHolderMain template.
            Me.AddContentTemplate("ContentPlaceHolderMain", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base class initializes first, then the tree is built, then the shared dependency
            ' list from the constructor is registered.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value that ASP.NET uses to match view state to this page type.
            Return 2104204117
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
