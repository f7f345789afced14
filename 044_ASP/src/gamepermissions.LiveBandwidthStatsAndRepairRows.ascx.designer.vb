Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
    Inherits Global.Web.GameHosting.GamePermissions

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control577() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34116, 14, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxLiveBandwidthStatsResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxLiveBandwidthStatsResellerAccess = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxLiveBandwidthStatsResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34130, 120, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control578() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34250, 10, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control576() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control577()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = Me.__BuildControlCheckBoxLiveBandwidthStatsResellerAccess()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = Me.__BuildControl__control578()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34069, 196, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control580() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34336, 14, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxLiveBandwidthStatsResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxLiveBandwidthStatsResellerOverride = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxLiveBandwidthStatsResellerOverride"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34350, 122, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control581() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34472, 10, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control579() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control580()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = Me.__BuildControlCheckBoxLiveBandwidthStatsResellerOverride()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = Me.__BuildControl__control581()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34275, 212, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control583() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34544, 14, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxLiveBandwidthStatsUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxLiveBandwidthStatsUserAccess = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxLiveBandwidthStatsUserAccess"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34558, 98, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control584() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34656, 10, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control582() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control583()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = Me.__BuildControlCheckBoxLiveBandwidthStatsUserAccess()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = Me.__BuildControl__control584()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34497, 174, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control569(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim cell1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control570()
        __ctrl.Add(cell1)
        Dim cell2 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control573()
        __ctrl.Add(cell2)
        Dim cell3 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control576()
        __ctrl.Add(cell3)
        Dim cell4 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control579()
        __ctrl.Add(cell4)
        Dim cell5 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control582()
        __ctrl.Add(cell5)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control568() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "LiveBandwidthStats")
        Me.__BuildControl__control569(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 33646, 1036, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control588() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34748, 14, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control589() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("Repair File Permissions")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34827, 23, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelRepair() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelRepair = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelRepair"
        Dim textLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control589()
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(textLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34762, 107, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control587() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control588()
        Dim repairLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        repairLabel = Me.__BuildControlLabelRepair()
        parser.AddParsedSubObject(repairLabel)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34725, 149, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control591() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34931, 14, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxRepairSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxRepairSubAdminAccess = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxRepairSubAdminAccess"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34945, 108, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control592() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35053, 10, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control590() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control591()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = Me.__BuildControlCheckBoxRepairSubAdminAccess()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = Me.__BuildControl__control592()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34884, 184, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control594() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35125, 14, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxRepairResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxRepairResellerAccess = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxRepairResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35139, 108, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control595() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35247, 10, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control593() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control594()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = Me.__BuildControlCheckBoxRepairResellerAccess()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = Me.__BuildControl__control595()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35078, 184, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control597() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35333, 14, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxRepairResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxRepairResellerOverride = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxRepairResellerOverride"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35347, 110, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control598() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35457, 10, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control596() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control597()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = Me.__BuildControlCheckBoxRepairResellerOverride()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = Me.__BuildControl__control598()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35272, 200, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control600() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35529, 14, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxRepairUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxRepairUserAccess = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxRepairUserAccess"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35543, 86, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control601() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35629, 10, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control599() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control600()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = Me.__BuildControlCheckBoxRepairUserAccess()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = Me.__BuildControl__control601()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35482, 162, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control586(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim cell1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control587()
        __ctrl.Add(cell1)
        Dim cell2 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control590()
        __ctrl.Add(cell2)
        Dim cell3 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control593()
        __ctrl.Add(cell3)
        Dim cell4 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control596()
        __ctrl.Add(cell4)
        Dim cell5 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control599()
        __ctrl.Add(cell5)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control585() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "Repair")
        Me.__BuildControl__control586(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34688, 967, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control605() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35728, 14, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control606() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("Repair Options")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35814, 14, True})
        Return ctrl
    End Function

End Class
End Namespace
