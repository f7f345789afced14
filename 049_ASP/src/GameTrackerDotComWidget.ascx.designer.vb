Option Strict On
Option Explicit On

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_widgets_gametrackerdotcomwidget_ascx
        Inherits Global.Web.GameHosting.GameTrackerDotComWidget

        Private Shared __initialized As Boolean

        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")

        Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/Widgets/GameTrackerDotComWidget.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        '''<summary>
        '''Profile property.
        '''</summary>
        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        '''<summary>
        '''SupportAutoEvents property.
        '''</summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        '''<summary>
        '''ApplicationInstance property.
        '''</summary>
        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 443, 6, True})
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

        Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
            If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
                __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
            If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
                __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "        <legend>")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 526, 18, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelSettingsLegend() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelSettingsLegend = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelSettingsLegend"
            ctrl.EnableViewState = False
            ctrl.Text = "General"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 544, 99, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl("</legend>" & vbCrLf & "        <table cellspacing=""0"" cellpadding=""2"" border=""0"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td>")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 643, 109, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelServiceId() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelServiceId = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelServiceId"
            ctrl.EnableViewState = False
            ctrl.Text = "Service:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 752, 95, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 847, 49, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListServices() As SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl As New SolneZa.SDK.Web.UI.DropDownList()
            DropDownListServices = ctrl
            ctrl.SkinID = "DropDownList"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DropDownListServices"
            ctrl.DataTextField = "GameShortNameAndConnectionInfo"
            ctrl.DataValueField = "UniqueServiceId"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 896, 194, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1090, 82, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelRefreshInterval() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelRefreshInterval = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelRefreshInterval"
            ctrl.EnableViewState = False
            ctrl.Text = "Refresh Interval:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1172, 110, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                <td class=""NoWrap"">" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1282, 64, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxRefreshInterval() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxRefreshInterval = ctrl
            ctrl.SkinID = "NumericTextBoxUInt"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxRefreshInterval"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1346, 133, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCpuIntervalSeconds() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelCpuIntervalSeconds = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelCpuIntervalSeconds"
            ctrl.EnableViewState = False
            ctrl.Text = "seconds"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1479, 103, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1582, 66, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlGroupBoxGeneralSettings() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("fieldset")
            GroupBoxGeneralSettings = ctrl
            ctrl.ID = "GroupBoxGeneralSettings"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin-top:4px")
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control3())
            parser.AddParsedSubObject(__BuildControlLabelSettingsLegend())
            parser.AddParsedSubObject(__BuildControl__control4())
            parser.AddParsedSubObject(__BuildControlLabelServiceId())
            parser.AddParsedSubObject(__BuildControl__control5())
            parser.AddParsedSubObject(__BuildControlDropDownListServices())
            parser.AddParsedSubObject(__BuildControl__control6())
            parser.AddParsedSubObject(__BuildControlLabelRefreshInterval())
            parser.AddParsedSubObject(__BuildControl__control7())
            parser.AddParsedSubObject(__BuildControlNumericTextBoxRefreshInterval())
            parser.AddParsedSubObject(__BuildControlLabelCpuIntervalSeconds())
            parser.AddParsedSubObject(__BuildControl__control8())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 449, 1210, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1659, 6, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "        <legend>")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1723, 18, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelFeatures() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelFeatures = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelFeatures"
            ctrl.EnableViewState = False
            ctrl.Text = "GameTracker.com Features"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1741, 110, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl("</legend>" & vbCrLf & "        <table cellspacing=""0"" cellpadding=""2"" border=""0"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td>")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1851, 109, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelTheme() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelTheme = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelTheme"
            ctrl.EnableViewState = False
            ctrl.Text = "Theme:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1960, 89, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2049, 49, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "Default"
            item.Value = "Default"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "Gray"
            item.Value = "Gray"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "Blue"
            item.Value = "Blue"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "Orange"
            item.Value = "Orange"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "White"
            item.Value = "White"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "Camo"
            item.Value = "Camo"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            __ctrl.Add(__BuildControl__control14())
            __ctrl.Add(__BuildControl__control15())
            __ctrl.Add(__BuildControl__control16())
            __ctrl.Add(__BuildControl__control17())
            __ctrl.Add(__BuildControl__control18())
            __ctrl.Add(__BuildControl__control19())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListThemes() As SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl As New SolneZa.SDK.Web.UI.DropDownList()
            DropDownListThemes = ctrl
            ctrl.SkinID = "DropDownList"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DropDownListThemes"
            __BuildControl__control13(ctrl.Items)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2098, 626, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td></td>" & vbCrLf & "                <td>")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2724, 109, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxShowCurrentPlayers() As SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxShowCurrentPlayers = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxShowCurrentPlayers"
            ctrl.Text = "Show current players"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2833, 116, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2949, 38, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 3042, 9, False})
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxShowCurrentMap() As SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxShowCurrentMap = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxShowCurrentMap"
            ctrl.Text = "Show current map"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3073, 108, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            Dim checkBox As SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxShowCurrentMap()
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(checkBox)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 3069, 117, False})
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            __ctrl.Add(__BuildControl__control23())
            __ctrl.Add(__BuildControl__control24())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRCurrentMap() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
            TRCurrentMap = row
            row.ID = "TRCurrentMap"
            __BuildControl__control22(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 2987, 218, False})
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3205, 14, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 3274, 9, False})
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxShowTopPlayers() As SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxShowTopPlayers = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxShowTopPlayers"
            ctrl.Text = "Show top players"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3305, 108, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            Dim checkBox As SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxShowTopPlayers()
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(checkBox)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 3301, 117, False})
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            __ctrl.Add(__BuildControl__control27())
            __ctrl.Add(__BuildControl__control28())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRTopPlayers() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
            TRTopPlayers = row
            row.ID = "TRTopPlayers"
            __BuildControl__control26(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 3219, 218, False})
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            <tr>" & vbCrLf & "                <td></td>" & vbCrLf & "                <td>")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3437, 67, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxShowBlogs() As SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxShowBlogs = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxShowBlogs"
            ctrl.Text = "Show recent blog posts"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3504, 109, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3613, 48, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlGroupBoxGameTrackerFeatures() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("fieldset")
            GroupBoxGameTrackerFeatures = ctrl
            ctrl.ID = "GroupBoxGameTrackerFeatures"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control10())
            parser.AddParsedSubObject(__BuildControlLabelFeatures())
            parser.AddParsedSubObject(__BuildControl__control11())
            parser.AddParsedSubObject(__BuildControlLabelTheme())
            parser.AddParsedSubObject(__BuildControl__control12())
            parser.AddParsedSubObject(__BuildControlDropDownListThemes())
            parser.AddParsedSubObject(__BuildControl__control20())
            parser.AddParsedSubObject(__BuildControlCheckBoxShowCurrentPlayers())
            parser.AddParsedSubObject(__BuildControl__control21())
            parser.AddParsedSubObject(__BuildControlTRCurrentMap())
            parser.AddParsedSubObject(__BuildControl__control25())
            parser.AddParsedSubObject(__BuildControlTRTopPlayers())
            parser.AddParsedSubObject(__BuildControl__control29())
            parser.AddParsedSubObject(__BuildControlCheckBoxShowBlogs())
            parser.AddParsedSubObject(__BuildControl__control30())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1665, 2007, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3672, 6, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelStats() As SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New SolneZa.SDK.Web.UI.Panel()
            PanelStats = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelStats"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "overflow:hidden;")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3678, 93, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3771, 6, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3891, 9, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButtonSave() As SolneZa.SDK.Web.UI.Button
            Dim ctrl As New SolneZa.SDK.Web.UI.Button()
            ButtonSave = ctrl
            ctrl.SkinID = "SaveButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "ButtonSave"
            ctrl.EnableViewState = False
            ctrl.Text = "Save"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3900, 126, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4026, 5, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelSave() As SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New SolneZa.SDK.Web.UI.Panel()
            PanelSave = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelSave"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "padding-bottom:5px;")
            ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
            ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control33())
            parser.AddParsedSubObject(__BuildControlButtonSave())
            parser.AddParsedSubObject(__BuildControl__control34())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3777, 273, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4050, 2, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlXmlHttpPanel1() As SolneZa.SDK.Web.UI.XmlHttpPanel
            Dim ctrl As New SolneZa.SDK.Web.UI.XmlHttpPanel()
            XmlHttpPanel1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "XmlHttpPanel1"
            ctrl.EnableClientScriptEvaluation = True
            ctrl.OnClientResponseEnded = "SolneZa.LayoutManager.hidePageLoadingCover"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control2())
            parser.AddParsedSubObject(__BuildControlGroupBoxGeneralSettings())
            parser.AddParsedSubObject(__BuildControl__control9())
            parser.AddParsedSubObject(__BuildControlGroupBoxGameTrackerFeatures())
            parser.AddParsedSubObject(__BuildControl__control31())
            parser.AddParsedSubObject(__BuildControlPanelStats())
            parser.AddParsedSubObject(__BuildControl__control32())
            parser.AddParsedSubObject(__BuildControlPanelSave())
            parser.AddParsedSubObject(__BuildControl__control35())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 281, 3797, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_widgets_gametrackerdotcomwidget_ascx)
            Dim panel As SolneZa.SDK.Web.UI.XmlHttpPanel = __BuildControlXmlHttpPanel1()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(panel)
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            Dim traceData As Object() = New Object() {__w, "/Interface/GameHosting/UserControls/Widgets/GameTrackerDotComWidget.ascx", 148, 32, True}
            Me.__PageInspector_BeginRenderTracing(traceData)
            __w.Write(vbCrLf & "<style type=""text/css"">" & vbCrLf & "    #")
            traceData = New Object() {__w}
            Me.__PageInspector_EndRenderTracing(traceData)
            traceData = New Object() {__w, "/Interface/GameHosting/UserControls/Widgets/GameTrackerDotComWidget.ascx", 180, 40, False}
            Me.__PageInspector_BeginRenderTracing(traceData)
            __w.Write(Me.Dock.TitlebarContainer.ClientID)
            traceData = New Object() {__w}
            Me.__PageInspector_EndRenderTracing(traceData)
            traceData = New Object() {__w, "/Interface/GameHosting/UserControls/Widgets/GameTrackerDotComWidget.ascx", 220, 61, True}
            Me.__PageInspector_BeginRenderTracing(traceData)
            __w.Write(" em " & vbCrLf & "    {" & vbCrLf & "    " & vbTab & "width: 231px !important;" & vbCrLf & "    }" & vbCrLf & "</style>" & vbCrLf)
            traceData = New Object() {__w}
            Me.__PageInspector_EndRenderTracing(traceData)
            parameterContainer.Controls(0).RenderControl(__w)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub

    End Class
End Namespace
