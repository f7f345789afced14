' Builds the page at the ServiceLink path by setting its master page, page id, view-state
' encryption and culture, then registering a template for the master's main content placeholder.
' That template adds, in order, a line break, an iframe whose src starts empty and is reachable
' through the inherited CustomLink member, and a script block. The script shows a loading cover as
' soon as it runs and defines AdjustIFrame, which grows the frame until its scroll width changes
' and then hides the cover. Each built control is also handed to an optional trace helper that is
' found by reflection.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_servicelink_aspx
        Inherits Web.GameHosting.ServiceLink
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.SessionState.IReadOnlySessionState

        ''' <summary>
        ''' Shared across all instances, so the file dependency list is wrapped only by the first
        ''' constructor that finds this still False.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Wrapped once in the constructor and attached to every later instance in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' Resolved once when the type initializes. It stays Nothing when the helper type cannot be
        ''' found, which turns every trace call below into a no-op.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/ServiceLink.aspx"
            If Not __initialized Then
                Dim dependencies As String() = New String(2) {}
                dependencies(0) = "~/Interface/GameHosting/ServiceLink.aspx"
                dependencies(1) = "~/App_Themes_Code/Default/Main.master"
                dependencies(2) = "~/Interface/Base/UserControls/SessionInformation.ascx"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds, and this value is applied each time a page
            ' instance is constructed.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                ' The direct cast throws InvalidCastException if the configured profile is not a
                ' DefaultProfile.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                ' With False, handlers named like Page_Load are not wired up by name, so any
                ' handlers must be attached explicitly.
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                ' The direct cast requires the running application object to be global_asax.
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf)
            literal.TemplateControl = Me
            ' The argument array goes unchanged to the helper's static SetTraceData method when
            ' that helper exists.
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 287, 2, True})
            Return literal
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            ' Passing throwOnError False makes a missing assembly or type return Nothing instead
            ' of raising an exception.
            Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod returns Nothing when no public method has this name, which also
                ' disables tracing.
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' The target is Nothing because the helper method is invoked as a static method.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCustomLink() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim frame As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("iframe")
            ' Storing the frame in the inherited field is what lets other page code set its src
            ' later.
            CustomLink = frame
            frame.TemplateControl = Me
            frame.ID = "CustomLink"
            ' With an empty src the frame shows nothing until another piece of code assigns a real
            ' address.
            CType(frame, System.Web.UI.IAttributeAccessor).SetAttribute("src", "")
            ' The 100px height here matches the starting height that AdjustIFrame resets the frame
            ' to.
            CType(frame, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100%; overflow: visible; height: 100px;")
            CType(frame, System.Web.UI.IAttributeAccessor).SetAttribute("frameborder", "0")
            Me.__PageInspector_SetTraceData(New Object() {frame, Nothing, 289, 126, False})
            Return frame
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
            ' AdjustIFrame adds 100px per loop while scrollWidth stays unchanged. After n loops
            ' the height is 100 + 100n px, so the 2000-loop cap stops it at 200100px. The cover is
            ' hidden in either case.
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf &
                "<script>" & vbCrLf &
                "    function AdjustIFrame(id) {" & vbCrLf &
                "        var frame = document.getElementById(id);" & vbCrLf &
                "        var maxW = frame.scrollWidth;" & vbCrLf &
                "        var minW = maxW;" & vbCrLf &
                "        var FrameH = 100; //IFrame starting height" & vbCrLf &
                "        frame.style.height = FrameH + ""px""" & vbCrLf &
                "        var maxloops = 2000;" & vbCrLf &
                "        var loops = 0;" & vbCrLf &
                "        while (minW == maxW & loops < maxloops) {" & vbCrLf &
                "            FrameH = FrameH + 100; //Increment" & vbCrLf &
                "            frame.style.height = FrameH + ""px"";" & vbCrLf &
                "            minW = frame.scrollWidth;" & vbCrLf &
                "            loops += 1;" & vbCrLf &
                "        }" & vbCrLf &
                "        SolneZa.LayoutManager.hidePageLoadingCover();" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    SolneZa.LayoutManager.showPageLoadingCover();" & vbCrLf &
                "</script>" & vbCrLf)
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 415, 659, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            ' Sub-objects render in the order they are added, so the script block comes after the
            ' iframe element it looks up by id.
            Dim leadingLiteral As System.Web.UI.LiteralControl = __BuildControl__control2()
            Dim customLinkFrame As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim scriptLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(leadingLiteral)
            customLinkFrame = __BuildControlCustomLink()
            parser.AddParsedSubObject(customLinkFrame)
            scriptLiteral = __BuildControl__control3()
            parser.AddParsedSubObject(scriptLiteral)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_servicelink_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/App_Themes_Code/Default/Main.master"
            ' PageId is set through the SDK page base type, which this class inherits through
            ' ServiceLink.
            CType(__ctrl, SolneZa.SDK.Web.UI.Page).PageId = 74
            ' With Always, view state is encrypted even if no control asks for encryption.
            __ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always
            __ctrl.MaintainScrollPositionOnPostBack = True
            Me.InitializeCulture()
            ' The content builder is stored here and runs only when the master page instantiates
            ' the ContentPlaceHolderMain placeholder.
            Me.AddContentTemplate("ContentPlaceHolderMain", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs before the control tree is built, and the shared
            ' dependencies are attached last.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 914613598
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
