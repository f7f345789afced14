Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
    Inherits Global.Web.GameHosting.GamePermissions

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelRepairOptions() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelRepairOptions = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelRepairOptions"
        Dim literal As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control606()
        Dim parser As Global.System.Web.UI.IParserAccessor = label
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 35742, 105, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control604() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control605()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        label = Me.__BuildControlLabelRepairOptions()
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 35705, 147, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control608() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 35909, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxRepairOptionsSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxRepairOptionsSubAdminAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxRepairOptionsSubAdminAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 35923, 115, False})
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control609() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 36038, 10, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control607() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim openingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control608()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim closingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        checkBox = Me.__BuildControlCheckBoxRepairOptionsSubAdminAccess()
        parser.AddParsedSubObject(checkBox)
        closingLiteral = Me.__BuildControl__control609()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 35862, 191, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control611() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 36110, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxRepairOptionsResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxRepairOptionsResellerAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxRepairOptionsResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 36124, 115, False})
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control612() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 36239, 10, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control610() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim openingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control611()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim closingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        checkBox = Me.__BuildControlCheckBoxRepairOptionsResellerAccess()
        parser.AddParsedSubObject(checkBox)
        closingLiteral = Me.__BuildControl__control612()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 36063, 191, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control614() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 36325, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxRepairOptionsResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxRepairOptionsResellerOverride = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxRepairOptionsResellerOverride"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 36339, 117, False})
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control615() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 36456, 10, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control613() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim openingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control614()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim closingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        checkBox = Me.__BuildControlCheckBoxRepairOptionsResellerOverride()
        parser.AddParsedSubObject(checkBox)
        closingLiteral = Me.__BuildControl__control615()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 36264, 207, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control617() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 36528, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxRepairOptionsUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxRepairOptionsUserAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxRepairOptionsUserAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 36542, 93, False})
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control618() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 36635, 10, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control616() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim openingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control617()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim closingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        checkBox = Me.__BuildControlCheckBoxRepairOptionsUserAccess()
        parser.AddParsedSubObject(checkBox)
        closingLiteral = Me.__BuildControl__control618()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 36481, 169, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control603(ByVal cells As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control604()
        cells.Add(nameCell)
        Dim subAdminCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control607()
        cells.Add(subAdminCell)
        Dim resellerCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control610()
        cells.Add(resellerCell)
        Dim resellerOverrideCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control613()
        cells.Add(resellerOverrideCell)
        Dim userCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control616()
        cells.Add(userCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control602() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        CType(row, Global.System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "RepairOptions")
        Me.__BuildControl__control603(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 35661, 1000, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control622() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 36727, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control623() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("BukGet")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 36806, 6, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelBukGet() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelBukGet = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelBukGet"
        Dim literal As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control623()
        Dim parser As Global.System.Web.UI.IParserAccessor = label
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 36741, 90, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control621() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control622()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        label = Me.__BuildControlLabelBukGet()
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 36704, 132, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control625() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 36893, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxBukGetSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxBukGetSubAdminAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxBukGetSubAdminAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 36907, 108, False})
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control626() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 37015, 10, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control624() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim openingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control625()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim closingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        checkBox = Me.__BuildControlCheckBoxBukGetSubAdminAccess()
        parser.AddParsedSubObject(checkBox)
        closingLiteral = Me.__BuildControl__control626()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 36846, 184, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control628() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 37087, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxBukGetResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxBukGetResellerAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxBukGetResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 37101, 108, False})
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control629() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 37209, 10, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control627() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim openingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control628()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim closingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        checkBox = Me.__BuildControlCheckBoxBukGetResellerAccess()
        parser.AddParsedSubObject(checkBox)
        closingLiteral = Me.__BuildControl__control629()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 37040, 184, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control631() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 37295, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxBukGetResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxBukGetResellerOverride = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxBukGetResellerOverride"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 37309, 110, False})
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control632() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 37419, 10, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control630() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim openingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control631()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim closingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        checkBox = Me.__BuildControlCheckBoxBukGetResellerOverride()
        parser.AddParsedSubObject(checkBox)
        closingLiteral = Me.__BuildControl__control632()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 37234, 200, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control634() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 37491, 14, True})
        Return literal
    End Function

End Class
End Namespace
