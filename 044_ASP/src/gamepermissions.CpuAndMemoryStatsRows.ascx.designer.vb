Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
    Inherits Global.Web.GameHosting.GamePermissions

    '''<summary>
    '''CheckBoxCPUStatsSubAdminAccess control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxCPUStatsSubAdminAccess As Global.SolneZa.SDK.Web.UI.CheckBox

    '''<summary>
    '''CheckBoxCPUStatsResellerAccess control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxCPUStatsResellerAccess As Global.SolneZa.SDK.Web.UI.CheckBox

    '''<summary>
    '''CheckBoxCPUStatsResellerOverride control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxCPUStatsResellerOverride As Global.SolneZa.SDK.Web.UI.CheckBox

    '''<summary>
    '''CheckBoxCPUStatsUserAccess control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxCPUStatsUserAccess As Global.SolneZa.SDK.Web.UI.CheckBox

    '''<summary>
    '''LabelMemoryStats control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelMemoryStats As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''CheckBoxMemoryStatsSubAdminAccess control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxMemoryStatsSubAdminAccess As Global.SolneZa.SDK.Web.UI.CheckBox

    '''<summary>
    '''CheckBoxMemoryStatsResellerAccess control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxMemoryStatsResellerAccess As Global.SolneZa.SDK.Web.UI.CheckBox

    '''<summary>
    '''CheckBoxMemoryStatsResellerOverride control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxMemoryStatsResellerOverride As Global.SolneZa.SDK.Web.UI.CheckBox

    '''<summary>
    '''CheckBoxMemoryStatsUserAccess control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxMemoryStatsUserAccess As Global.SolneZa.SDK.Web.UI.CheckBox

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control490() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 28998, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control488() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control489())
        parser.AddParsedSubObject(__BuildControlCheckBoxCPUStatsSubAdminAccess())
        parser.AddParsedSubObject(__BuildControl__control490())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 28827, 186, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control492() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29070, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCPUStatsResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim box As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxCPUStatsResellerAccess = box
        DirectCast(box, WebControl).SkinID = "CheckBox"
        DirectCast(box, Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(box, Control).ID = "CheckBoxCPUStatsResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {box, Nothing, 29084, 110, False})
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control493() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29194, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control491() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control492())
        parser.AddParsedSubObject(__BuildControlCheckBoxCPUStatsResellerAccess())
        parser.AddParsedSubObject(__BuildControl__control493())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 29023, 186, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control495() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29280, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCPUStatsResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim box As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxCPUStatsResellerOverride = box
        DirectCast(box, WebControl).SkinID = "CheckBox"
        DirectCast(box, Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(box, Control).ID = "CheckBoxCPUStatsResellerOverride"
        Me.__PageInspector_SetTraceData(New Object() {box, Nothing, 29294, 112, False})
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control496() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29406, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control494() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control495())
        parser.AddParsedSubObject(__BuildControlCheckBoxCPUStatsResellerOverride())
        parser.AddParsedSubObject(__BuildControl__control496())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 29219, 202, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control498() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29478, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCPUStatsUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim box As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxCPUStatsUserAccess = box
        DirectCast(box, WebControl).SkinID = "CheckBox"
        DirectCast(box, Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(box, Control).ID = "CheckBoxCPUStatsUserAccess"
        Me.__PageInspector_SetTraceData(New Object() {box, Nothing, 29492, 88, False})
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control499() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29580, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control497() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control498())
        parser.AddParsedSubObject(__BuildControlCheckBoxCPUStatsUserAccess())
        parser.AddParsedSubObject(__BuildControl__control499())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 29431, 164, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control484(ByVal __ctrl As HtmlTableCellCollection)
        __ctrl.Add(__BuildControl__control485())
        __ctrl.Add(__BuildControl__control488())
        __ctrl.Add(__BuildControl__control491())
        __ctrl.Add(__BuildControl__control494())
        __ctrl.Add(__BuildControl__control497())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control483() As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        DirectCast(row, IAttributeAccessor).SetAttribute("PermissionKey", "CpuStats")
        __BuildControl__control484(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 28641, 965, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control503() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29677, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control504() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl("Memory Stats")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29761, 12, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelMemoryStats() As Global.SolneZa.SDK.Web.UI.Label
        Dim labelControl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelMemoryStats = labelControl
        DirectCast(labelControl, WebControl).SkinID = "Label"
        DirectCast(labelControl, Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(labelControl, Control).ID = "LabelMemoryStats"
        Dim parser As IParserAccessor = labelControl
        parser.AddParsedSubObject(__BuildControl__control504())
        Me.__PageInspector_SetTraceData(New Object() {labelControl, Nothing, 29691, 101, False})
        Return labelControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control502() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control503())
        parser.AddParsedSubObject(__BuildControlLabelMemoryStats())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 29654, 143, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control506() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29854, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxMemoryStatsSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim box As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxMemoryStatsSubAdminAccess = box
        DirectCast(box, WebControl).SkinID = "CheckBox"
        DirectCast(box, Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(box, Control).ID = "CheckBoxMemoryStatsSubAdminAccess"
        Me.__PageInspector_SetTraceData(New Object() {box, Nothing, 29868, 113, False})
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control507() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29981, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control505() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control506())
        parser.AddParsedSubObject(__BuildControlCheckBoxMemoryStatsSubAdminAccess())
        parser.AddParsedSubObject(__BuildControl__control507())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 29807, 189, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control509() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 30053, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxMemoryStatsResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim box As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxMemoryStatsResellerAccess = box
        DirectCast(box, WebControl).SkinID = "CheckBox"
        DirectCast(box, Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(box, Control).ID = "CheckBoxMemoryStatsResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {box, Nothing, 30067, 113, False})
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control510() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 30180, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control508() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control509())
        parser.AddParsedSubObject(__BuildControlCheckBoxMemoryStatsResellerAccess())
        parser.AddParsedSubObject(__BuildControl__control510())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 30006, 189, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control512() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 30266, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxMemoryStatsResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim box As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxMemoryStatsResellerOverride = box
        DirectCast(box, WebControl).SkinID = "CheckBox"
        DirectCast(box, Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(box, Control).ID = "CheckBoxMemoryStatsResellerOverride"
        Me.__PageInspector_SetTraceData(New Object() {box, Nothing, 30280, 115, False})
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control513() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 30395, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control511() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control512())
        parser.AddParsedSubObject(__BuildControlCheckBoxMemoryStatsResellerOverride())
        parser.AddParsedSubObject(__BuildControl__control513())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 30205, 205, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control515() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 30467, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxMemoryStatsUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim box As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxMemoryStatsUserAccess = box
        DirectCast(box, WebControl).SkinID = "CheckBox"
        DirectCast(box, Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(box, Control).ID = "CheckBoxMemoryStatsUserAccess"
        Me.__PageInspector_SetTraceData(New Object() {box, Nothing, 30481, 91, False})
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control516() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 30572, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control514() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control515())
        parser.AddParsedSubObject(__BuildControlCheckBoxMemoryStatsUserAccess())
        parser.AddParsedSubObject(__BuildControl__control516())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 30420, 167, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control501(ByVal __ctrl As HtmlTableCellCollection)
        __ctrl.Add(__BuildControl__control502())
        __ctrl.Add(__BuildControl__control505())
        __ctrl.Add(__BuildControl__control508())
        __ctrl.Add(__BuildControl__control511())
        __ctrl.Add(__BuildControl__control514())
    End Sub
End Class
End Namespace
