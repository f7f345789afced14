' Builds the control tree for a theme-details user control: a tab strip with three tabs, an
' embedded toolbar user control, a table of labelled fields (system theme drop-down, location, MVC
' location, owner selector), and a script block that hands a text box's client ID to browser
' script. Each __BuildControl method creates one control, stores it in its field, applies skin and
' fixed properties, and returns it to a parent builder, which adds it in markup order. Every
' builder also reports its control to an optional tracing helper that is located by reflection
' when the type loads. If that helper type cannot be found, the three trace wrappers do nothing.
' The only shared state is the one-time initialization flag and the cached helper methods.
Imports System.Reflection
Imports System.Web
Imports System.Web.Profile
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web.UI

Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class interface_base_usercontrols_themedetails_ascx
    Inherits Global.Web.Base.ThemeDetails

    ''' <summary>
    ''' Shared across all instances in the AppDomain, so the block guarded by this flag in the
    ''' constructor runs for the first instance only.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Resolved once, when the type's shared fields are initialized; each of the three fields is
    ''' Nothing if the helper type cannot be loaded, and the wrapper methods check for that before
    ''' invoking.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")
    Private Shared __PageInspector_BeginRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
    Private Shared __PageInspector_EndRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set before anything else so that app-relative paths inside the control resolve against
        ' this control's own location rather than the hosting page's.
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ThemeDetails.ascx"
        If Not __initialized Then
            __stringResource = Nothing ' Mono reads this from a Win32 resource, which an SDK build lacks: the resource pieces write nothing
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' CType on a reference type throws InvalidCastException if the request's profile is of a
    ''' different class, and yields Nothing if Context.Profile is Nothing.
    ''' </summary>
    Protected ReadOnly Property Profile As DefaultProfile
        Get
            Return CType(Context.Profile, DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False stops ASP.NET from wiring Page_Load-style handlers by method name, so any
    ''' lifecycle handlers must be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Same cast rule as Profile: it fails if the running application object is not a global_asax
    ''' instance.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Context.ApplicationInstance, global_asax)
        End Get
    End Property

    ''' <summary>
    ''' The script block gets no child controls; its output comes entirely from the render delegate,
    ''' so the markup is produced at render time, when client IDs are final.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadScriptBlock1() As Global.Telerik.Web.UI.RadScriptBlock
        Dim __ctrl As New Global.Telerik.Web.UI.RadScriptBlock()
        Me.RadScriptBlock1 = __ctrl
        __ctrl.ID = "RadScriptBlock1"
        __ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf Me.__RenderRadScriptBlock1))
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 279, 202, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Emits a script that sets window.SelectedHtmlField to the header text box's ClientID, for
    ''' example window.SelectedHtmlField = "ctl00_TextBoxHtmlHeader"; if that were the ID. ClientID
    ''' is read here rather than at build time because it depends on the naming containers the
    ''' control ends up in. Each Begin/End tracing pair brackets exactly one Write.
    ''' </summary>
    Private Sub __RenderRadScriptBlock1(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/ThemeDetails.ascx", 339, 67, True})
        __w.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    window.SelectedHtmlField = """)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/ThemeDetails.ascx", 406, 35, False})
        __w.Write(Me.TextBoxHtmlHeader.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/ThemeDetails.ascx", 441, 15, True})
        __w.Write(""";" & vbCrLf & "</script>" & vbCrLf)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
    End Sub

    ''' <summary>
    ''' Type.GetType with throwOnError False returns Nothing rather than throwing when the assembly
    ''' or type is absent, so a missing helper only disables tracing. GetMethod also returns Nothing
    ''' when no public method has that name.
    ''' </summary>
    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Invoke with a Nothing target calls a shared (static) method. The array elements become its
    ''' arguments in order and are passed through unchanged.
    ''' </summary>
    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    ''' <summary>
    ''' Called before each rendered fragment; the array holds the writer, the control's path and
    ''' fixed values that are passed through as given.
    ''' </summary>
    Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
        If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
            __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    ''' <summary>
    ''' Called after each fragment with only the writer, closing the range that the matching Begin
    ''' call opened.
    ''' </summary>
    Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
        If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
            __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    ''' <summary>
    ''' Opens the wrapper div; the tab strip and the toolbar are added after it, and the closing div
    ''' literal follows them.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 576, 21, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' ApplyStyleSheetSkin runs before the explicit assignments, so Text, PageViewID and Selected
    ''' set here take precedence over any stylesheet-theme values for the same properties.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTabThemeInfo() As Global.Telerik.Web.UI.RadTab
        Dim __ctrl As New Global.Telerik.Web.UI.RadTab()
        Me.TabThemeInfo = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        ' The ID goes through IAttributeAccessor as a named attribute instead of being set as a
        ' property.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabThemeInfo")
        __ctrl.Text = "Theme Information"
        ' Ties this tab to the page view with that ID in the multi-page the tab strip points to;
        ' selecting the tab shows that view.
        __ctrl.PageViewID = "PageViewThemeInfo"
        ' Only this tab is marked selected, which agrees with the strip's SelectedIndex of 0
        ' because this tab is added first.
        __ctrl.Selected = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 781, 138, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTabThemeOptions() As Global.Telerik.Web.UI.RadTab
        Dim __ctrl As New Global.Telerik.Web.UI.RadTab()
        Me.TabThemeOptions = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabThemeOptions")
        __ctrl.Text = "Theme Options"
        __ctrl.PageViewID = "PageViewThemeOptions"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 937, 124, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTabThemeAdvanced() As Global.Telerik.Web.UI.RadTab
        Dim __ctrl As New Global.Telerik.Web.UI.RadTab()
        Me.TabThemeAdvanced = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabThemeAdvanced")
        __ctrl.Text = "Advanced"
        __ctrl.PageViewID = "PageViewAdvanced"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1079, 116, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Add order sets the tab indexes: 0 Theme Information, 1 Theme Options, 2 Advanced. Reordering
    ''' these calls changes which tab SelectedIndex = 0 refers to.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
        Dim tabInfo As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabThemeInfo()
        __ctrl.Add(tabInfo)
        Dim tabOptions As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabThemeOptions()
        __ctrl.Add(tabOptions)
        Dim tabAdvanced As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabThemeAdvanced()
        __ctrl.Add(tabAdvanced)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadTabStripLanguageDetails() As Global.Telerik.Web.UI.RadTabStrip
        Dim __ctrl As New Global.Telerik.Web.UI.RadTabStrip()
        Me.RadTabStripLanguageDetails = __ctrl
        ' SkinID has to be set before ApplyStyleSheetSkin, because the skin lookup uses it;
        ' setting it afterwards would apply the default skin instead.
        __ctrl.SkinID = "RadTabStrip"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadTabStripLanguageDetails"
        ' Names the multi-page control whose views the tabs switch; it is resolved by ID, so
        ' renaming that control breaks the link without a compile error.
        __ctrl.MultiPageID = "RadMultiPageThemeDetails"
        __ctrl.SelectedIndex = 0
        ' Tabs are built after the strip's own properties are set, and they are added straight
        ' into its Tabs collection rather than as parsed child controls.
        Me.__BuildControl__control3(__ctrl.Tabs)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 597, 651, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1248, 10, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' A user control created in code needs InitializeAsUserControl with the hosting page before
    ''' use, so that it is attached to the page and its own lifecycle runs.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim __ctrl As New interface_base_usercontrols_tabtoolbar_ascx()
        Me.TabToolBar1 = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "TabToolBar1"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1258, 50, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1308, 18, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1433, 10, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1539, 14, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Global.System.Web.UI.LiteralControl
        ' The spacer row spans two columns to match the name/value cell pairs of the rows that
        ' follow.
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1606, 261, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' EnableViewState is off because the text is fixed here and rebuilt on every request, so
    ''' storing it in view state would only add payload.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSystemTheme() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelSystemTheme = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelSystemTheme"
        __ctrl.Text = "System Theme:"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1953, 134, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' AddParsedSubObject makes the label a child of the cell, so the label renders inside the td.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim label As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelSystemTheme()
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1931, 161, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListSystemTheme() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListSystemTheme = __ctrl
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListSystemTheme"
        ' AutoPostBack is on but the list starts disabled; a disabled select is not submitted and
        ' cannot post back until something sets Enabled to True.
        __ctrl.AutoPostBack = True
        __ctrl.Enabled = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2141, 153, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim dropDown As Global.SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListSystemTheme()
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(dropDown)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2118, 181, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Cells are added name first, then value, which fixes the column order of the row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control10()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control11()
        __ctrl.Add(valueCell)
    End Sub

    ''' <summary>
    ''' Built as a server-side row with an ID, unlike the literal rows, so code can hide or show the
    ''' whole row at once.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTRSystemTheme() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRSystemTheme = __ctrl
        __ctrl.ID = "TRSystemTheme"
        Me.__BuildControl__control9(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1867, 459, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' The location row is assembled from literal fragments around labels, so it has no server-side
    ''' row object to hide; only its labels are reachable from code.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2326, 74, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelThemeLocation() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelThemeLocation = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelThemeLocation"
        __ctrl.Text = "Location:"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2400, 132, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                        <td class=""FieldValue"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2532, 54, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' No Text is set and view state stays enabled, so a value assigned elsewhere (the directory
    ''' shown) is kept across postbacks through view state.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelThemeLocationDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelThemeLocationDisplay = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelThemeLocationDisplay"
        __ctrl.ToolTip = "The directory where your theme is located."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2586, 151, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2737, 54, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelMVCThemeLocation() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelMVCThemeLocation = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelMVCThemeLocation"
        __ctrl.Text = "MVC Location:"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2898, 139, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim label As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelMVCThemeLocation()
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2876, 166, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Same as the other location display label: empty text, tooltip only, view state enabled so an
    ''' assigned path survives postbacks.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelMVCThemeLocationDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelMVCThemeLocationDisplay = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelMVCThemeLocationDisplay"
        __ctrl.ToolTip = "The directory where your theme is located."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3091, 154, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim label As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelMVCThemeLocationDisplay()
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3068, 182, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control16()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control17()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRMVCThemeLocation() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRMVCThemeLocation = __ctrl
        ' With Visible False the row is not rendered at all, neither hidden nor empty, until code
        ' sets Visible to True.
        __ctrl.Visible = False
        __ctrl.ID = "TRMVCThemeLocation"
        Me.__BuildControl__control15(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2791, 486, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3277, 22, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Like the other static caption labels, the text is fixed and excluded from view state.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelThemeOwner() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelThemeOwner = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelThemeOwner"
        __ctrl.Text = "Theme Owner:"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3384, 132, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim label As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelThemeOwner()
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3362, 159, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' The selector user control is attached to the page before its ID and its AutoDataBind
    ''' property are set, in the same order as the toolbar control.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlUsersOwner() As interface_base_usercontrols_objectselection_users_ascx
        Dim __ctrl As New interface_base_usercontrols_objectselection_users_ascx()
        Me.UsersOwner = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "UsersOwner"
        __ctrl.AutoDataBind = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3570, 65, False})
        Return __ctrl
    End Function
End Class
End Namespace
