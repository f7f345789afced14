Imports System.Reflection
Imports System.Web.UI
Imports Telerik.Web.UI

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_gameconfigfileformbuilder_ascx
        Inherits Global.Web.GameHosting.GameConfigFileFormBuilder1

        Private Shared __initialized As Boolean

        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/GameConfigFileFormBuilder.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Shadows ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As AjaxUpdatedControl
            Dim __ctrl As AjaxUpdatedControl = New AjaxUpdatedControl()
            __ctrl.ControlID = "RadTabStripConfigEditor"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As AjaxUpdatedControl
            Dim __ctrl As AjaxUpdatedControl = New AjaxUpdatedControl()
            __ctrl.ControlID = "RadMultiPageConfigurationEditor"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As AjaxUpdatedControlsCollection)
            Dim __ctrl1 As AjaxUpdatedControl = Me.__BuildControl__control5()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As AjaxUpdatedControl = Me.__BuildControl__control6()
            __ctrl.Add(__ctrl2)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As AjaxSetting
            Dim __ctrl As AjaxSetting = New AjaxSetting()
            __ctrl.AjaxControlID = "RadTabStripConfigEditor"
            Me.__BuildControl__control4(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As AjaxSettingsCollection)
            Dim __ctrl1 As AjaxSetting = Me.__BuildControl__control3()
            __ctrl.Add(__ctrl1)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManager1() As RadAjaxManagerProxy
            Dim __ctrl As RadAjaxManagerProxy = New RadAjaxManagerProxy()
            Me.RadAjaxManager1 = __ctrl
            __ctrl.ID = "RadAjaxManager1"
            Me.__BuildControl__control2(__ctrl.AjaxSettings)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 597, 567, False})
            Return __ctrl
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
        Private Function __BuildControl__control7() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1164, 2, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1259, 13, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTabConfigEditorDesign() As RadTab
            Dim __ctrl As RadTab = New RadTab()
            Me.TabConfigEditorDesign = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.Text = "Configuration Editor"
            CType(__ctrl, IAttributeAccessor).SetAttribute("ID", "TabConfigEditorDesign")
            __ctrl.PageViewID = "PageViewConfigEditorDesign"
            __ctrl.PostBack = False
            __ctrl.Selected = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1434, 190, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTabConfigEditorPreview() As RadTab
            Dim __ctrl As RadTab = New RadTab()
            Me.TabConfigEditorPreview = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            CType(__ctrl, IAttributeAccessor).SetAttribute("ID", "TabConfigEditorPreview")
            __ctrl.Text = "Preview"
            __ctrl.PageViewID = "PageViewConfigEditorPreview"
            __ctrl.PostBack = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1638, 163, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As RadTabCollection)
            Dim __ctrl1 As RadTab = Me.__BuildControlTabConfigEditorDesign()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As RadTab = Me.__BuildControlTabConfigEditorPreview()
            __ctrl.Add(__ctrl2)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadTabStripConfigEditor() As RadTabStrip
            Dim __ctrl As RadTabStrip = New RadTabStrip()
            Me.RadTabStripConfigEditor = __ctrl
            __ctrl.SkinID = "RadTabStrip"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadTabStripConfigEditor"
            __ctrl.MultiPageID = "RadMultiPageConfigurationEditor"
            Me.__BuildControl__control9(__ctrl.Tabs)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1272, 574, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1846, 6, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            Dim __ctrl As interface_base_usercontrols_tabtoolbar_ascx = New interface_base_usercontrols_tabtoolbar_ascx()
            Me.TabToolBar1 = __ctrl
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "TabToolBar1"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1852, 50, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "</div>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1902, 10, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2008, 6, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2119, 10, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlFormBuilder1() As interface_base_usercontrols_dynamicforms_formbuilder_ascx
            Dim __ctrl As interface_base_usercontrols_dynamicforms_formbuilder_ascx = New interface_base_usercontrols_dynamicforms_formbuilder_ascx()
            Me.FormBuilder1 = __ctrl
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "FormBuilder1"
            __ctrl.DynamicFormSource = "SolneZa.GameHosting.SDK.Objects.GameConfigFile"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2129, 119, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2248, 6, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPageViewConfigEditorDesign() As RadPageView
            Dim __ctrl As RadPageView = New RadPageView()
            Me.PageViewConfigEditorDesign = __ctrl
            __ctrl.SkinID = "RadPageView"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PageViewConfigEditorDesign"
            __ctrl.Selected = True
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control13()
            Dim __ctrl2 As interface_base_usercontrols_dynamicforms_formbuilder_ascx
            Dim __ctrl3 As LiteralControl
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControlFormBuilder1()
            __parser.AddParsedSubObject(__ctrl2)
            __ctrl3 = Me.__BuildControl__control14()
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2014, 262, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2276, 6, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2372, 10, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2439, 10, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlFormViewer1() As interface_base_usercontrols_dynamicforms_formviewer_ascx
            Dim __ctrl As interface_base_usercontrols_dynamicforms_formviewer_ascx = New interface_base_usercontrols_dynamicforms_formviewer_ascx()
            Me.FormViewer1 = __ctrl
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "FormViewer1"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2449, 50, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2499, 10, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelViewerWrapper() As Global.SolneZa.SDK.Web.UI.Panel
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel = New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelViewerWrapper = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PanelViewerWrapper"
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control17()
            Dim __ctrl2 As interface_base_usercontrols_dynamicforms_formviewer_ascx
            Dim __ctrl3 As LiteralControl
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControlFormViewer1()
            __parser.AddParsedSubObject(__ctrl2)
            __ctrl3 = Me.__BuildControl__control18()
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2382, 146, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2528, 6, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPageViewConfigEditorPreview() As RadPageView
            Dim __ctrl As RadPageView = New RadPageView()
            Me.PageViewConfigEditorPreview = __ctrl
            __ctrl.SkinID = "RadPageView"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PageViewConfigEditorPreview"
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control16()
            Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Panel
            Dim __ctrl3 As LiteralControl
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControlPanelViewerWrapper()
            __parser.AddParsedSubObject(__ctrl2)
            __ctrl3 = Me.__BuildControl__control19()
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2282, 274, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2556, 2, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadMultiPageConfigurationEditor() As RadMultiPage
            Dim __ctrl As RadMultiPage = New RadMultiPage()
            Me.RadMultiPageConfigurationEditor = __ctrl
            __ctrl.SkinID = "RadMultiPage"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadMultiPageConfigurationEditor"
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control12()
            Dim __ctrl2 As RadPageView
            Dim __ctrl3 As LiteralControl
            Dim __ctrl4 As RadPageView
            Dim __ctrl5 As LiteralControl
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControlPageViewConfigEditorDesign()
            __parser.AddParsedSubObject(__ctrl2)
            __ctrl3 = Me.__BuildControl__control15()
            __parser.AddParsedSubObject(__ctrl3)
            __ctrl4 = Me.__BuildControlPageViewConfigEditorPreview()
            __parser.AddParsedSubObject(__ctrl4)
            __ctrl5 = Me.__BuildControl__control20()
            __parser.AddParsedSubObject(__ctrl5)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1912, 669, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2581, 2, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel = New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelContainer = __ctrl
            __ctrl.SkinID = "Panel"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PanelContainer"
            __ctrl.IsHeaderContainer = True
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control8()
            Dim __ctrl2 As RadTabStrip
            Dim __ctrl3 As LiteralControl
            Dim __ctrl4 As interface_base_usercontrols_tabtoolbar_ascx
            Dim __ctrl5 As LiteralControl
            Dim __ctrl6 As RadMultiPage
            Dim __ctrl7 As LiteralControl
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControlRadTabStripConfigEditor()
            __parser.AddParsedSubObject(__ctrl2)
            __ctrl3 = Me.__BuildControl__control10()
            __parser.AddParsedSubObject(__ctrl3)
            __ctrl4 = Me.__BuildControlTabToolBar1()
            __parser.AddParsedSubObject(__ctrl4)
            __ctrl5 = Me.__BuildControl__control11()
            __parser.AddParsedSubObject(__ctrl5)
            __ctrl6 = Me.__BuildControlRadMultiPageConfigurationEditor()
            __parser.AddParsedSubObject(__ctrl6)
            __ctrl7 = Me.__BuildControl__control21()
            __parser.AddParsedSubObject(__ctrl7)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1166, 1436, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_gameconfigfileformbuilder_ascx)
            Dim __ctrl1 As RadAjaxManagerProxy = Me.__BuildControlRadAjaxManager1()
            Dim __ctrl2 As LiteralControl
            Dim __ctrl3 As Global.SolneZa.SDK.Web.UI.Panel
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(__ctrl2)
            __ctrl3 = Me.__BuildControlPanelContainer()
            __parser.AddParsedSubObject(__ctrl3)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub

    End Class

End Namespace
