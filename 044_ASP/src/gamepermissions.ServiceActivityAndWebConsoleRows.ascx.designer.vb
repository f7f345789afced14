Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
    Inherits Web.GameHosting.GamePermissions

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxLogViewerTextConsoleUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxLogViewerTextConsoleUserAccess = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxLogViewerTextConsoleUserAccess"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10646, 100, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control176() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10746, 10, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control174() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As LiteralControl = __BuildControl__control175()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxLogViewerTextConsoleUserAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control176()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10585, 176, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control161(ByVal __ctrl As HtmlTableCellCollection)
        Dim cell1 As HtmlTableCell = __BuildControl__control162()
        __ctrl.Add(cell1)
        Dim cell2 As HtmlTableCell = __BuildControl__control165()
        __ctrl.Add(cell2)
        Dim cell3 As HtmlTableCell = __BuildControl__control168()
        __ctrl.Add(cell3)
        Dim cell4 As HtmlTableCell = __BuildControl__control171()
        __ctrl.Add(cell4)
        Dim cell5 As HtmlTableCell = __BuildControl__control174()
        __ctrl.Add(cell5)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control160() As HtmlTableRow
        Dim ctrl As New HtmlTableRow()
        CType(ctrl, IAttributeAccessor).SetAttribute("PermissionKey", "LogViewerTextConsole")
        __BuildControl__control161(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9752, 1020, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control180() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10856, 14, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control181() As LiteralControl
        Dim ctrl As New LiteralControl("Log " & vbCrLf & "            Viewer (Service Activity Logs)")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10953, 48, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelLogViewerServiceActivity() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelLogViewerServiceActivity = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelLogViewerServiceActivity"
        Dim text As LiteralControl = __BuildControl__control181()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(text)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10870, 150, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control179() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leading As LiteralControl = __BuildControl__control180()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leading)
        label = __BuildControlLabelLogViewerServiceActivity()
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10833, 192, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control183() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11082, 14, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxLogViewerServiceActivitySubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxLogViewerServiceActivitySubAdminAccess = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxLogViewerServiceActivitySubAdminAccess"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11096, 108, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control184() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11204, 10, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control182() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As LiteralControl = __BuildControl__control183()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxLogViewerServiceActivitySubAdminAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control184()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11035, 184, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control186() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11276, 14, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxLogViewerServiceActivityResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxLogViewerServiceActivityResellerAccess = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxLogViewerServiceActivityResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11290, 108, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control187() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11398, 10, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control185() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As LiteralControl = __BuildControl__control186()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxLogViewerServiceActivityResellerAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control187()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11229, 184, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control189() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11484, 14, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxLogViewerServiceActivityResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxLogViewerServiceActivityResellerOverride = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxLogViewerServiceActivityResellerOverride"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11498, 110, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control190() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11608, 10, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control188() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim leading As LiteralControl = __BuildControl__control189()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxLogViewerServiceActivityResellerOverride()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control190()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11423, 200, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control192() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11680, 14, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxLogViewerServiceActivityUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxLogViewerServiceActivityUserAccess = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxLogViewerServiceActivityUserAccess"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11694, 104, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control193() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11798, 10, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control191() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As LiteralControl = __BuildControl__control192()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxLogViewerServiceActivityUserAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control193()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11633, 180, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control178(ByVal __ctrl As HtmlTableCellCollection)
        Dim cell1 As HtmlTableCell = __BuildControl__control179()
        __ctrl.Add(cell1)
        Dim cell2 As HtmlTableCell = __BuildControl__control182()
        __ctrl.Add(cell2)
        Dim cell3 As HtmlTableCell = __BuildControl__control185()
        __ctrl.Add(cell3)
        Dim cell4 As HtmlTableCell = __BuildControl__control188()
        __ctrl.Add(cell4)
        Dim cell5 As HtmlTableCell = __BuildControl__control191()
        __ctrl.Add(cell5)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control177() As HtmlTableRow
        Dim ctrl As New HtmlTableRow()
        CType(ctrl, IAttributeAccessor).SetAttribute("PermissionKey", "LogViewerServiceActivity")
        __BuildControl__control178(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10778, 1046, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control197() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11894, 14, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control198() As LiteralControl
        Dim ctrl As New LiteralControl("Web Console")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11977, 11, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelWebConsole() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelWebConsole = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelWebConsole"
        Dim text As LiteralControl = __BuildControl__control198()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(text)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11908, 99, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control196() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leading As LiteralControl = __BuildControl__control197()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leading)
        label = __BuildControlLabelWebConsole()
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11871, 141, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control200() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12069, 14, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxWebConsoleSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxWebConsoleSubAdminAccess = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxWebConsoleSubAdminAccess"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12083, 94, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control201() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12177, 10, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control199() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As LiteralControl = __BuildControl__control200()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxWebConsoleSubAdminAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control201()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12022, 170, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control203() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12249, 14, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxWebConsoleResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxWebConsoleResellerAccess = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxWebConsoleResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12263, 94, False})
        Return ctrl
    End Function
End Class
End Namespace
