' Builds a fixed control tree for a user control that extends the ServiceExecuteScript base class.
' The root is a skinned panel holding a tab toolbar and a multi-page, whose one selected page view
' wraps a config panel around a form viewer. FrameworkInitialize starts the build. Each
' __BuildControl function creates one node, stores it in its inherited field where it has one, and
' returns it so its parent can append it in markup order. Every node is also handed to an optional
' trace hook, which is looked up by reflection once per type and skipped when absent.
Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_serviceexecutescript_ascx
    Inherits Web.GameHosting.ServiceExecuteScript

    ''' <summary>
    ''' Shared by all instances. The constructor sets it on the first construction, and it stays
    ''' True for the life of the type.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Resolved once when the type is initialized. It stays Nothing when the helper type or its
    ''' method cannot be found, which makes every __PageInspector_SetTraceData call a no-op.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Relative URLs inside the control are resolved against the folder of this path.
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServiceExecuteScript.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Hides the base Profile with a typed view of the request's profile. The CType throws
    ''' InvalidCastException if the profile is not a DefaultProfile.
    ''' </summary>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False turns off wiring of handlers by method name, such as Page_Load, so handlers
    ''' in the base class must be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Typed access to the request's application object. The CType throws InvalidCastException if
    ''' that object is not a global_asax.
    ''' </summary>
    Protected Shadows ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 450, 13, True})
        Return literal
    End Function

    ''' <summary>
    ''' Looks up a public method by name on the helper type. Type.GetType is called with
    ''' throwOnError and ignoreCase both False, so a missing assembly or type gives Nothing instead
    ''' of an exception. GetMethod likewise gives Nothing for an unknown name.
    ''' </summary>
    Private Shared Function __PageInspector_LoadHelper(helperName As String) As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Passes the array as the argument list and uses a Nothing target, so the helper method must
    ''' be shared. Does nothing when the lookup at type load failed.
    ''' </summary>
    Private Sub __PageInspector_SetTraceData(parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = CType(toolBar, Global.Web.Base.TabToolBar)
        toolBar.InitializeAsUserControl(Me.Page)
        toolBar.ID = "TabToolBar1"
        Me.__PageInspector_SetTraceData(New Object() {toolBar, Nothing, 463, 50, False})
        Return toolBar
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 513, 10, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        ' Whitespace only; it keeps the rendered output laid out like the markup around the
        ' multi-page.
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 649, 6, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 748, 10, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            <table cellpadding=""0"" cellspacing=""0"" border=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 808, 207, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFormViewer1() As interface_base_usercontrols_dynamicforms_formviewer_ascx
        Dim viewer As New interface_base_usercontrols_dynamicforms_formviewer_ascx()
        FormViewer1 = CType(viewer, Global.Web.Base.FormViewer)
        viewer.InitializeAsUserControl(Me.Page)
        viewer.ID = "FormViewer1"
        Me.__PageInspector_SetTraceData(New Object() {viewer, Nothing, 1015, 50, False})
        Return viewer
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "            </table>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1065, 247, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelConfig() As Global.SolneZa.SDK.Web.UI.Panel
        Dim configPanel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelConfig = configPanel
        configPanel.ApplyStyleSheetSkin(Me.Page)
        configPanel.ID = "PanelConfig"
        Dim openingLiteral As System.Web.UI.LiteralControl = __BuildControl__control6()
        Dim viewer As interface_base_usercontrols_dynamicforms_formviewer_ascx
        Dim closingLiteral As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = configPanel
        parser.AddParsedSubObject(openingLiteral)
        viewer = __BuildControlFormViewer1()
        parser.AddParsedSubObject(viewer)
        closingLiteral = __BuildControl__control7()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {configPanel, Nothing, 758, 573, False})
        Return configPanel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1331, 6, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewConfig() As Global.Telerik.Web.UI.RadPageView
        Dim pageView As New Global.Telerik.Web.UI.RadPageView()
        PageViewConfig = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewConfig"
        pageView.Selected = True
        Dim openingLiteral As System.Web.UI.LiteralControl = __BuildControl__control5()
        Dim configPanel As Global.SolneZa.SDK.Web.UI.Panel
        Dim closingLiteral As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = pageView
        parser.AddParsedSubObject(openingLiteral)
        configPanel = __BuildControlPanelConfig()
        parser.AddParsedSubObject(configPanel)
        closingLiteral = __BuildControl__control8()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {pageView, Nothing, 655, 704, False})
        Return pageView
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1359, 2, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadMultiPageExecuteScript() As Global.Telerik.Web.UI.RadMultiPage
        Dim multiPage As New Global.Telerik.Web.UI.RadMultiPage()
        RadMultiPageExecuteScript = multiPage
        multiPage.SkinID = "RadMultiPage"
        multiPage.ApplyStyleSheetSkin(Me.Page)
        multiPage.ID = "RadMultiPageExecuteScript"
        multiPage.SelectedIndex = 0
        multiPage.ScrollBars = Global.Telerik.Web.UI.MultiPageScrollBars.Auto
        Dim openingLiteral As System.Web.UI.LiteralControl = __BuildControl__control4()
        Dim pageView As Global.Telerik.Web.UI.RadPageView
        Dim closingLiteral As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = multiPage
        parser.AddParsedSubObject(openingLiteral)
        pageView = __BuildControlPageViewConfig()
        parser.AddParsedSubObject(pageView)
        closingLiteral = __BuildControl__control9()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {multiPage, Nothing, 523, 861, False})
        Return multiPage
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1384, 2, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim container As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelContainer = container
        container.SkinID = "Panel"
        container.ApplyStyleSheetSkin(Me.Page)
        container.ID = "PanelContainer"
        container.IsHeaderContainer = True
        Dim openingLiteral As System.Web.UI.LiteralControl = __BuildControl__control2()
        Dim toolBar As interface_base_usercontrols_tabtoolbar_ascx
        Dim middleLiteral As System.Web.UI.LiteralControl
        Dim multiPage As Global.Telerik.Web.UI.RadMultiPage
        Dim closingLiteral As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = container
        parser.AddParsedSubObject(openingLiteral)
        toolBar = __BuildControlTabToolBar1()
        parser.AddParsedSubObject(toolBar)
        middleLiteral = __BuildControl__control3()
        parser.AddParsedSubObject(middleLiteral)
        multiPage = __BuildControlRadMultiPageExecuteScript()
        parser.AddParsedSubObject(multiPage)
        closingLiteral = __BuildControl__control10()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {container, Nothing, 357, 1048, False})
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As interface_gamehosting_usercontrols_serviceexecutescript_ascx)
        Dim container As Global.SolneZa.SDK.Web.UI.Panel = __BuildControlPanelContainer()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(container)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
