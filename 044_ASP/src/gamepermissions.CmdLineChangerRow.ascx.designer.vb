Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
    Inherits Global.Web.GameHosting.GamePermissions

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control204() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 12357, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control202() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control203())
        parser.AddParsedSubObject(__BuildControlCheckBoxWebConsoleResellerAccess())
        parser.AddParsedSubObject(__BuildControl__control204())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 12202, 170, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control206() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 12443, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxWebConsoleResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxWebConsoleResellerOverride = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxWebConsoleResellerOverride"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 12457, 96, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control207() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 12553, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control205() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control206())
        parser.AddParsedSubObject(__BuildControlCheckBoxWebConsoleResellerOverride())
        parser.AddParsedSubObject(__BuildControl__control207())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 12382, 186, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control209() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 12625, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxWebConsoleUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxWebConsoleUserAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxWebConsoleUserAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 12639, 90, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control210() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 12729, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control208() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control209())
        parser.AddParsedSubObject(__BuildControlCheckBoxWebConsoleUserAccess())
        parser.AddParsedSubObject(__BuildControl__control210())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 12578, 166, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control195(ByVal __ctrl As HtmlTableCellCollection)
        __ctrl.Add(__BuildControl__control196())
        __ctrl.Add(__BuildControl__control199())
        __ctrl.Add(__BuildControl__control202())
        __ctrl.Add(__BuildControl__control205())
        __ctrl.Add(__BuildControl__control208())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control194() As HtmlTableRow
        Dim row As New HtmlTableRow()
        CType(row, IAttributeAccessor).SetAttribute("PermissionKey", "WebConsole")
        __BuildControl__control195(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 11830, 925, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control214() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 12829, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control215() As LiteralControl
        Dim literal As New LiteralControl("Predefined Commandlines")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 12916, 23, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCmdLineChanger() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCmdLineChanger = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCmdLineChanger"
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(__BuildControl__control215())
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 12843, 115, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control213() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control214())
        parser.AddParsedSubObject(__BuildControlLabelCmdLineChanger())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 12806, 157, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control217() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 13020, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCmdLineChangerSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxCmdLineChangerSubAdminAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxCmdLineChangerSubAdminAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 13034, 98, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control218() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 13132, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control216() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control217())
        parser.AddParsedSubObject(__BuildControlCheckBoxCmdLineChangerSubAdminAccess())
        parser.AddParsedSubObject(__BuildControl__control218())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 12973, 174, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control220() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 13204, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCmdLineChangerResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxCmdLineChangerResellerAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxCmdLineChangerResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 13218, 98, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control221() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 13316, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control219() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control220())
        parser.AddParsedSubObject(__BuildControlCheckBoxCmdLineChangerResellerAccess())
        parser.AddParsedSubObject(__BuildControl__control221())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 13157, 174, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control223() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 13402, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCmdLineChangerResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxCmdLineChangerResellerOverride = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxCmdLineChangerResellerOverride"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 13416, 118, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control224() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 13534, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control222() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control223())
        parser.AddParsedSubObject(__BuildControlCheckBoxCmdLineChangerResellerOverride())
        parser.AddParsedSubObject(__BuildControl__control224())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 13341, 208, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control226() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 13606, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCmdLineChangerUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxCmdLineChangerUserAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxCmdLineChangerUserAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 13620, 94, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control227() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 13714, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control225() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control226())
        parser.AddParsedSubObject(__BuildControlCheckBoxCmdLineChangerUserAccess())
        parser.AddParsedSubObject(__BuildControl__control227())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 13559, 170, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control212(ByVal __ctrl As HtmlTableCellCollection)
        __ctrl.Add(__BuildControl__control213())
        __ctrl.Add(__BuildControl__control216())
        __ctrl.Add(__BuildControl__control219())
        __ctrl.Add(__BuildControl__control222())
        __ctrl.Add(__BuildControl__control225())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control211() As HtmlTableRow
        Dim row As New HtmlTableRow()
        CType(row, IAttributeAccessor).SetAttribute("PermissionKey", "CmdLineChanger")
        __BuildControl__control212(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 12761, 979, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control231() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 13814, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control232() As LiteralControl
        Dim literal As New LiteralControl("Custom Commandlines")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 13901, 19, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCmdLineBuilder() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCmdLineBuilder = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCmdLineBuilder"
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(__BuildControl__control232())
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 13828, 111, False})
        Return label
    End Function
End Class
End Namespace
