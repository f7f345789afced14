Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
    Inherits Global.Web.GameHosting.GamePermissions

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control61() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4148, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control62() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl("Configuration Files")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4250, 19, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelConfigFiles() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelConfigFiles = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelConfigFiles"
        Dim literal As LiteralControl = __BuildControl__control62()
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 4162, 126, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal As LiteralControl = __BuildControl__control61()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        label = __BuildControlLabelConfigFiles()
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 4125, 168, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control64() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4350, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxConfigFilesSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxConfigFilesSubAdminAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxConfigFilesSubAdminAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 4364, 95, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4459, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control63() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As LiteralControl = __BuildControl__control64()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxConfigFilesSubAdminAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control65()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 4303, 171, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control67() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4531, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxConfigFilesResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxConfigFilesResellerAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxConfigFilesResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 4545, 95, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4640, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control66() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As LiteralControl = __BuildControl__control67()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxConfigFilesResellerAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control68()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 4484, 171, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control70() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4726, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxConfigFilesResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxConfigFilesResellerOverride = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxConfigFilesResellerOverride"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 4740, 97, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control71() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4837, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim leading As LiteralControl = __BuildControl__control70()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxConfigFilesResellerOverride()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control71()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 4665, 187, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control73() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4909, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxConfigFilesUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxConfigFilesUserAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxConfigFilesUserAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 4923, 91, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control74() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5014, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control72() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As LiteralControl = __BuildControl__control73()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxConfigFilesUserAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control74()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 4862, 167, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control59(ByVal cells As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control60()
        cells.Add(labelCell)
        Dim subAdminCell As HtmlTableCell = __BuildControl__control63()
        cells.Add(subAdminCell)
        Dim resellerCell As HtmlTableCell = __BuildControl__control66()
        cells.Add(resellerCell)
        Dim resellerOverrideCell As HtmlTableCell = __BuildControl__control69()
        cells.Add(resellerOverrideCell)
        Dim userCell As HtmlTableCell = __BuildControl__control72()
        cells.Add(userCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        CType(row, IAttributeAccessor).SetAttribute("PermissionKey", "ConfigFiles")
        __BuildControl__control59(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 4083, 957, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5110, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control79() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl("RCon Client")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5211, 11, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelRConClient() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelRConClient = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelRConClient"
        Dim literal As LiteralControl = __BuildControl__control79()
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 5124, 117, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control77() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal As LiteralControl = __BuildControl__control78()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        label = __BuildControlLabelRConClient()
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 5087, 159, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control81() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5303, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxRConClientSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxRConClientSubAdminAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxRConClientSubAdminAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 5317, 94, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control82() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5411, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control80() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As LiteralControl = __BuildControl__control81()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxRConClientSubAdminAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control82()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 5256, 170, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control84() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5483, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxRConClientResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxRConClientResellerAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxRConClientResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 5497, 94, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control85() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5591, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control83() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As LiteralControl = __BuildControl__control84()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxRConClientResellerAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control85()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 5436, 170, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control87() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5677, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxRConClientResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxRConClientResellerOverride = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxRConClientResellerOverride"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 5691, 96, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control88() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5787, 10, True})
        Return literal
    End Function
End Class
End Namespace
