Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class interface_base_usercontrols_servercomponents_ascx
    Inherits Global.Web.Base.ServerComponents1

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ServerComponents.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''SupportAutoEvents property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return false
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance,global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadAjaxManagerProxy1() As Global.Telerik.Web.UI.RadAjaxManagerProxy
        Dim ctrl As Global.Telerik.Web.UI.RadAjaxManagerProxy = New Global.Telerik.Web.UI.RadAjaxManagerProxy()
        RadAjaxManagerProxy1 = ctrl
        ctrl.ID = "RadAjaxManagerProxy1"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 281, 102, False})
        Return ctrl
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

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "<table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""Top"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 383, 116, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTabServerComponents() As Global.Telerik.Web.UI.RadTab
        Dim ctrl As Global.Telerik.Web.UI.RadTab = New Global.Telerik.Web.UI.RadTab()
        TabServerComponents = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "Server Components"
        ctrl.PageViewID = "PageViewServerComponents"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabServerComponents")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 670, 136, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control3(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
        Dim tab As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabServerComponents()
        __ctrl.Add(tab)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadTabStripServerComponents() As Global.Telerik.Web.UI.RadTabStrip
        Dim ctrl As Global.Telerik.Web.UI.RadTabStrip = New Global.Telerik.Web.UI.RadTabStrip()
        RadTabStripServerComponents = ctrl
        ctrl.SkinID = "RadTabStrip"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadTabStripServerComponents"
        ctrl.MultiPageID = "RadMultiPageServerComponents"
        ctrl.SelectedIndex = 0
        Me.__BuildControl__control3(ctrl.Tabs)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 499, 364, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 863, 14, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim ctrl As interface_base_usercontrols_tabtoolbar_ascx = New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "TabToolBar1"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 877, 50, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 927, 64, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1101, 18, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        <table  cellspacing=""0"" cellpadding=""0"" border=""0"">" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""SolneZa_VerticalSpacer"" colspan=""2""></td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td colspan=""2"" class=""Centered"">" & vbCrLf & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1222, 371, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlGridComponents() As interface_base_usercontrols_grid_grid_ascx
        Dim ctrl As interface_base_usercontrols_grid_grid_ascx = New interface_base_usercontrols_grid_grid_ascx()
        GridComponents = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "GridComponents"
        ctrl.DataSourceAssembly = "SolneZa.SDK"
        ctrl.DataSourceClass = "SolneZa.SDK.Objects.ModuleComponent"
        ctrl.ShowCursorOnMouseOverRow = False
        ctrl.EnableFiltering = False
        ctrl.EnableRowSelection = True
        ctrl.EnableMultiRowSelection = True
        ctrl.EnableSelectAll = False
        ctrl.EnableExport = True
        ctrl.EnableRefresh = True
        ctrl.EnableSorting = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1593, 334, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""SolneZa_VerticalSpacer"" colspan=""2""></td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1927, 281, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPageViewServerComponents() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As Global.Telerik.Web.UI.RadPageView = New Global.Telerik.Web.UI.RadPageView()
        PageViewServerComponents = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageViewServerComponents"
        ctrl.Selected = True
        Dim literalBefore As System.Web.UI.LiteralControl = Me.__BuildControl__control7()
        Dim grid As interface_base_usercontrols_grid_grid_ascx
        Dim literalAfter As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literalBefore)
        grid = Me.__BuildControlGridComponents()
        parser.AddParsedSubObject(grid)
        literalAfter = Me.__BuildControl__control8()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1119, 1111, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2230, 14, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadMultiPageServerComponents() As Global.Telerik.Web.UI.RadMultiPage
        Dim ctrl As Global.Telerik.Web.UI.RadMultiPage = New Global.Telerik.Web.UI.RadMultiPage()
        RadMultiPageServerComponents = ctrl
        ctrl.SkinID = "RadTabStrip"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadMultiPageServerComponents"
        ctrl.SelectedIndex = 0
        Dim literalBefore As System.Web.UI.LiteralControl = Me.__BuildControl__control6()
        Dim pageView As Global.Telerik.Web.UI.RadPageView
        Dim literalAfter As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literalBefore)
        pageView = Me.__BuildControlPageViewServerComponents()
        parser.AddParsedSubObject(pageView)
        literalAfter = Me.__BuildControl__control9()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 991, 1276, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2267, 38, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_servercomponents_ascx)
        Dim ajaxProxy As Global.Telerik.Web.UI.RadAjaxManagerProxy = Me.__BuildControlRadAjaxManagerProxy1()
        Dim tableStart As System.Web.UI.LiteralControl
        Dim tabStrip As Global.Telerik.Web.UI.RadTabStrip
        Dim toolBarSpacer As System.Web.UI.LiteralControl
        Dim toolBar As interface_base_usercontrols_tabtoolbar_ascx
        Dim rowBreak As System.Web.UI.LiteralControl
        Dim multiPage As Global.Telerik.Web.UI.RadMultiPage
        Dim tableEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(ajaxProxy)
        tableStart = Me.__BuildControl__control2()
        parser.AddParsedSubObject(tableStart)
        tabStrip = Me.__BuildControlRadTabStripServerComponents()
        parser.AddParsedSubObject(tabStrip)
        toolBarSpacer = Me.__BuildControl__control4()
        parser.AddParsedSubObject(toolBarSpacer)
        toolBar = Me.__BuildControlTabToolBar1()
        parser.AddParsedSubObject(toolBar)
        rowBreak = Me.__BuildControl__control5()
        parser.AddParsedSubObject(rowBreak)
        multiPage = Me.__BuildControlRadMultiPageServerComponents()
        parser.AddParsedSubObject(multiPage)
        tableEnd = Me.__BuildControl__control10()
        parser.AddParsedSubObject(tableEnd)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
