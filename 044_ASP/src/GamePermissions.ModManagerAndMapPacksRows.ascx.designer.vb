Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
    Inherits Global.Web.GameHosting.GamePermissions

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control261() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 15622, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control259() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leadingLiteral As LiteralControl = __BuildControl__control260()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = __BuildControlCheckBoxUpdatesUserAccess()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = __BuildControl__control261()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 15474, 163, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control246(ByVal __ctrl As HtmlTableCellCollection)
        Dim cell1 As HtmlTableCell = __BuildControl__control247()
        __ctrl.Add(cell1)
        Dim cell2 As HtmlTableCell = __BuildControl__control250()
        __ctrl.Add(cell2)
        Dim cell3 As HtmlTableCell = __BuildControl__control253()
        __ctrl.Add(cell3)
        Dim cell4 As HtmlTableCell = __BuildControl__control256()
        __ctrl.Add(cell4)
        Dim cell5 As HtmlTableCell = __BuildControl__control259()
        __ctrl.Add(cell5)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control245() As HtmlTableRow
        Dim row As New HtmlTableRow()
        CType(row, IAttributeAccessor).SetAttribute("PermissionKey", "Updates")
        __BuildControl__control246(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 14727, 921, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control265() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 15718, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control266() As LiteralControl
        Dim literal As New LiteralControl("Mod Manager")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 15801, 11, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelModManager() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelModManager = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelModManager"
        Dim literal As LiteralControl = __BuildControl__control266()
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 15732, 99, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control264() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = __BuildControl__control265()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelModManager()
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 15695, 141, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control268() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 15893, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxModManagerSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxModManagerSubAdminAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxModManagerSubAdminAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 15907, 94, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control269() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16001, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control267() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leadingLiteral As LiteralControl = __BuildControl__control268()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = __BuildControlCheckBoxModManagerSubAdminAccess()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = __BuildControl__control269()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 15846, 170, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control271() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16073, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxModManagerResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxModManagerResellerAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxModManagerResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 16087, 94, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control272() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16181, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control270() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leadingLiteral As LiteralControl = __BuildControl__control271()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = __BuildControlCheckBoxModManagerResellerAccess()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = __BuildControl__control272()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 16026, 170, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control274() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16267, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxModManagerResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxModManagerResellerOverride = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxModManagerResellerOverride"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 16281, 114, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control275() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16395, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control273() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim leadingLiteral As LiteralControl = __BuildControl__control274()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = __BuildControlCheckBoxModManagerResellerOverride()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = __BuildControl__control275()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 16206, 204, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control277() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16467, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxModManagerUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxModManagerUserAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxModManagerUserAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 16481, 90, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control278() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16571, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control276() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leadingLiteral As LiteralControl = __BuildControl__control277()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = __BuildControlCheckBoxModManagerUserAccess()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = __BuildControl__control278()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 16420, 166, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control263(ByVal __ctrl As HtmlTableCellCollection)
        Dim cell1 As HtmlTableCell = __BuildControl__control264()
        __ctrl.Add(cell1)
        Dim cell2 As HtmlTableCell = __BuildControl__control267()
        __ctrl.Add(cell2)
        Dim cell3 As HtmlTableCell = __BuildControl__control270()
        __ctrl.Add(cell3)
        Dim cell4 As HtmlTableCell = __BuildControl__control273()
        __ctrl.Add(cell4)
        Dim cell5 As HtmlTableCell = __BuildControl__control276()
        __ctrl.Add(cell5)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control262() As HtmlTableRow
        Dim row As New HtmlTableRow()
        CType(row, IAttributeAccessor).SetAttribute("PermissionKey", "ModManager")
        __BuildControl__control263(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 15654, 943, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control282() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16665, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control283() As LiteralControl
        Dim literal As New LiteralControl("Map Pack Installer")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16746, 18, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelMapPacks() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelMapPacks = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelMapPacks"
        Dim literal As LiteralControl = __BuildControl__control283()
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 16679, 104, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control281() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = __BuildControl__control282()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelMapPacks()
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 16642, 146, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control285() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16845, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxMapPacksSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxMapPacksSubAdminAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxMapPacksSubAdminAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 16859, 92, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control286() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16951, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control284() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leadingLiteral As LiteralControl = __BuildControl__control285()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = __BuildControlCheckBoxMapPacksSubAdminAccess()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = __BuildControl__control286()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 16798, 168, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control288() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 17023, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxMapPacksResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxMapPacksResellerAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxMapPacksResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 17037, 92, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control289() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 17129, 10, True})
        Return literal
    End Function
End Class
End Namespace
