' Builds a page that puts one game-keys user control into the master page's
' "ContentPlaceHolderMain" region. The first instance records the files the page depends on in
' shared fields. After that, FrameworkInitialize on each instance builds the control tree, adds
' the content template and attaches those dependencies. The template adds a leading literal, the
' GameKeys1 control and a trailing literal, in that order. Each built control is reported to an
' optional trace helper found through reflection; when that helper's type cannot be loaded,
' reporting does nothing.
Imports System.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_gamekeys_aspx
        Inherits Global.Web.GameHosting.GameKeys
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.SessionState.IReadOnlySessionState

        ''' <summary>
        ''' Shared by all instances and set only after the dependency list is wrapped, so later
        ''' constructions skip that work.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' Resolved once when the type initializes; it stays Nothing when the helper type is
        ''' absent, and that makes every trace call a no-op.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/GameKeys.aspx"
            If Not __initialized Then
                ' A Visual Basic upper bound of 7 gives eight slots, indices 0 through 7, one for
                ' each file listed below.
                Dim dependencies(7) As String
                dependencies(0) = "~/Interface/GameHosting/GameKeys.aspx"
                dependencies(1) = "~/App_Themes_Code/Default/Main.master"
                dependencies(2) = "~/Interface/Base/UserControls/SessionInformation.ascx"
                dependencies(3) = "~/Interface/Base/UserControls/Grid/Grid.ascx"
                dependencies(4) = "~/Interface/Base/UserControls/ObjectSelection/AdvancedDropDownList.ascx"
                dependencies(5) = "~/Interface/Base/UserControls/ObjectSelection/Servers.ascx"
                dependencies(6) = "~/Interface/Base/UserControls/TabToolBar.ascx"
                dependencies(7) = "~/Interface/GameHosting/UserControls/GameKeys.ascx"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs in every constructor call, not only on the first one, so each request gets this
            ' timeout.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False tells the page framework not to bind handlers such as Page_Load by their
        ''' names.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Shadows ReadOnly Property ApplicationInstance As global_asax
            Get
                Return CType(Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "    ")
            literal.TemplateControl = Me
            ' The object array becomes the argument list of the reflected method, so its length
            ' and order must match that method's parameters.
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 390, 6, True})
            Return literal
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            ' The two False arguments make a missing type return Nothing instead of throwing, and
            ' make the name match case-sensitively.
            Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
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

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlGameKeys1() As interface_gamehosting_usercontrols_gamekeys_ascx
            Dim control As interface_gamehosting_usercontrols_gamekeys_ascx = New interface_gamehosting_usercontrols_gamekeys_ascx()
            ' The control is stored in the GameKeys1 member before setup, so the base page can
            ' reach it through that member.
            Me.GameKeys1 = control
            ' Ties the control to the page before its ID is assigned.
            control.InitializeAsUserControl(Me.Page)
            control.ID = "GameKeys1"
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 396, 46, False})
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf)
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 442, 2, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim leadingLiteral As LiteralControl = __BuildControl__control2()
            Dim gameKeysControl As interface_gamehosting_usercontrols_gamekeys_ascx
            Dim trailingLiteral As LiteralControl
            ' AddParsedSubObject appends children in call order, so the three calls below fix the
            ' rendered order: literal, control, literal.
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(leadingLiteral)
            gameKeysControl = __BuildControlGameKeys1()
            parser.AddParsedSubObject(gameKeysControl)
            trailingLiteral = __BuildControl__control3()
            parser.AddParsedSubObject(trailingLiteral)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_gamekeys_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/App_Themes_Code/Default/Main.master"
            __ctrl.PageId = 50
            ' View state for this page is always encrypted, whatever the controls on it request.
            __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            __ctrl.MaintainScrollPositionOnPostBack = True
            ' The culture is set before the content template is added, so later culture-dependent
            ' work uses it.
            Me.InitializeCulture()
            ' The delegate runs only when the master page fills ContentPlaceHolderMain, not at
            ' this point.
            Me.AddContentTemplate("ContentPlaceHolderMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' This trailing literal is added to the page itself, outside the content template.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base setup runs first; the tree is then built, and the dependencies wrapped in
            ' the constructor are attached last.
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 907292620
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes the request straight to the base page, which runs the usual page lifecycle.
            MyBase.ProcessRequest(context)
        End Sub

    End Class
End Namespace
