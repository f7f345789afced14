Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_teamspeakserviceactions_ascx
    Inherits Global.Web.GameHosting.TeamSpeakServiceActions

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim enableLink As Global.SolneZa.SDK.Web.UI.LinkButton = Me.__BuildControlLinkButtonEnableService()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(enableLink)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 6143, 246, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As LiteralControl
        Dim literal As New LiteralControl("Enable this Teamspeak service.")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6522, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelEnableDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim descriptionLabel As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelEnableDescription = descriptionLabel
        descriptionLabel.SkinID = "Label"
        descriptionLabel.ApplyStyleSheetSkin(Me.Page)
        descriptionLabel.ID = "LabelEnableDescription"
        descriptionLabel.EnableViewState = False
        Dim literal As LiteralControl = Me.__BuildControl__control46()
        Dim parser As IParserAccessor = descriptionLabel
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {descriptionLabel, Nothing, 6422, 149, False})
        Return descriptionLabel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim descriptionLabel As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelEnableDescription()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(descriptionLabel)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 6399, 177, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control42(ByVal __ctrl As HtmlTableCellCollection)
        Dim linkCell As HtmlTableCell = Me.__BuildControl__control43()
        __ctrl.Add(linkCell)
        Dim descriptionCell As HtmlTableCell = Me.__BuildControl__control45()
        __ctrl.Add(descriptionCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTREnableService() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TREnableService = row
        row.ID = "TREnableService"
        Me.__BuildControl__control42(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 6093, 494, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 6648, 52, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control47(ByVal __ctrl As HtmlTableCellCollection)
        Dim spacerCell As HtmlTableCell = Me.__BuildControl__control48()
        __ctrl.Add(spacerCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRBelowEnableService() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRBelowEnableService = row
        row.ID = "TRBelowEnableService"
        Me.__BuildControl__control47(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 6593, 118, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderSuspendEnable() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim holder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderSuspendEnable = holder
        holder.ID = "PlaceHolderSuspendEnable"
        holder.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,0})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,3,0,256})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,23,16,4})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,23,32,260})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,3,0,8196})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,23,32,16388})"
        Dim suspendRow As HtmlTableRow = Me.__BuildControlTRSuspendService()
        Dim belowSuspendRow As HtmlTableRow
        Dim enableRow As HtmlTableRow
        Dim belowEnableRow As HtmlTableRow
        Dim parser As IParserAccessor = holder
        parser.AddParsedSubObject(suspendRow)
        belowSuspendRow = Me.__BuildControlTRBelowSuspendService()
        parser.AddParsedSubObject(belowSuspendRow)
        enableRow = Me.__BuildControlTREnableService()
        parser.AddParsedSubObject(enableRow)
        belowEnableRow = Me.__BuildControlTRBelowEnableService()
        parser.AddParsedSubObject(belowEnableRow)
        Me.__PageInspector_SetTraceData(New Object() {holder, Nothing, 5073, 1669, False})
        Return holder
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7179, 73, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As LiteralControl
        Dim literal As New LiteralControl("[ Change Slots ]")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7361, 16, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonChangeSlots() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim changeSlotsLink As New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonChangeSlots = changeSlotsLink
        changeSlotsLink.SkinID = "LinkButton"
        changeSlotsLink.ApplyStyleSheetSkin(Me.Page)
        changeSlotsLink.ID = "LinkButtonChangeSlots"
        changeSlotsLink.EnableViewState = False
        Dim literal As LiteralControl = Me.__BuildControl__control50()
        Dim parser As IParserAccessor = changeSlotsLink
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {changeSlotsLink, Nothing, 7252, 149, False})
        Return changeSlotsLink
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7401, 78, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control52() As LiteralControl
        Dim literal As New LiteralControl("Change the slots assigned to this Teamspeak service.")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7577, 52, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelChangeSlotsHint() As Global.SolneZa.SDK.Web.UI.Label
        Dim hintLabel As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelChangeSlotsHint = hintLabel
        hintLabel.SkinID = "Label"
        hintLabel.ApplyStyleSheetSkin(Me.Page)
        hintLabel.ID = "LabelChangeSlotsHint"
        hintLabel.EnableViewState = False
        Dim literal As LiteralControl = Me.__BuildControl__control52()
        Dim parser As IParserAccessor = hintLabel
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {hintLabel, Nothing, 7479, 169, False})
        Return hintLabel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7737, 375, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSlots() As Global.SolneZa.SDK.Web.UI.Label
        Dim slotsLabel As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelSlots = slotsLabel
        slotsLabel.SkinID = "Label"
        slotsLabel.ApplyStyleSheetSkin(Me.Page)
        slotsLabel.ID = "LabelSlots"
        slotsLabel.EnableViewState = False
        slotsLabel.Text = "Slots:"
        Me.__PageInspector_SetTraceData(New Object() {slotsLabel, Nothing, 8112, 121, False})
        Return slotsLabel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue NoWrap"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8233, 129, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxSlots() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim slotsBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxSlots = slotsBox
        slotsBox.SkinID = "NumericTextBoxUInt"
        slotsBox.ApplyStyleSheetSkin(Me.Page)
        slotsBox.ID = "NumericTextBoxSlots"
        slotsBox.ToolTip = "The number of slots allowed for this Teamspeak service."
        Me.__PageInspector_SetTraceData(New Object() {slotsBox, Nothing, 8362, 223, False})
        Return slotsBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8585, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelPackageSlots() As Global.SolneZa.SDK.Web.UI.Label
        Dim packageSlotsLabel As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelPackageSlots = packageSlotsLabel
        packageSlotsLabel.SkinID = "Label"
        packageSlotsLabel.ApplyStyleSheetSkin(Me.Page)
        packageSlotsLabel.ID = "LabelPackageSlots"
        Me.__PageInspector_SetTraceData(New Object() {packageSlotsLabel, Nothing, 8619, 90, False})
        Return packageSlotsLabel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""Centered"" colspan=""2"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8709, 366, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButtonChangeSlots() As Global.SolneZa.SDK.Web.UI.Button
        Dim changeButton As New Global.SolneZa.SDK.Web.UI.Button()
        Me.ButtonChangeSlots = changeButton
        changeButton.SkinID = "OKButton"
        changeButton.ApplyStyleSheetSkin(Me.Page)
        changeButton.ID = "ButtonChangeSlots"
        changeButton.Text = "Change"
        changeButton.ConfirmMessage = "Are you sure you want to change the slots assigned to this Teamspeak service?"
        Me.__PageInspector_SetTraceData(New Object() {changeButton, Nothing, 9075, 187, False})
        Return changeButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9262, 114, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelChangeSlots() As Global.SolneZa.SDK.Web.UI.Panel
        Dim slotsPanel As New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelChangeSlots = slotsPanel
        slotsPanel.ApplyStyleSheetSkin(Me.Page)
        slotsPanel.ID = "PanelChangeSlots"
        slotsPanel.Visible = False
        Dim tableStart As LiteralControl = Me.__BuildControl__control53()
        Dim slotsLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim valueCellStart As LiteralControl
        Dim slotsBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim spacing As LiteralControl
        Dim packageSlotsLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim buttonRowStart As LiteralControl
        Dim changeButton As Global.SolneZa.SDK.Web.UI.Button
        Dim tableEnd As LiteralControl
        Dim parser As IParserAccessor = slotsPanel
        parser.AddParsedSubObject(tableStart)
        slotsLabel = Me.__BuildControlLabelSlots()
        parser.AddParsedSubObject(slotsLabel)
        valueCellStart = Me.__BuildControl__control54()
        parser.AddParsedSubObject(valueCellStart)
        slotsBox = Me.__BuildControlNumericTextBoxSlots()
        parser.AddParsedSubObject(slotsBox)
        spacing = Me.__BuildControl__control55()
        parser.AddParsedSubObject(spacing)
        packageSlotsLabel = Me.__BuildControlLabelPackageSlots()
        parser.AddParsedSubObject(packageSlotsLabel)
        buttonRowStart = Me.__BuildControl__control56()
        parser.AddParsedSubObject(buttonRowStart)
        changeButton = Me.__BuildControlButtonChangeSlots()
        parser.AddParsedSubObject(changeButton)
        tableEnd = Me.__BuildControl__control57()
        parser.AddParsedSubObject(tableEnd)
        Me.__PageInspector_SetTraceData(New Object() {slotsPanel, Nothing, 7666, 1729, False})
        Return slotsPanel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            </td>    " & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9395, 153, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderChangeSlots() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim holder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderChangeSlots = holder
        holder.ID = "PlaceHolderChangeSlots"
        holder.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,0})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,3,0,256})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,21,16,4})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,21,32,260})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,3,0,8192})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,21,32,16384})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,-1,0,8192})"
        Dim rowStart As LiteralControl = Me.__BuildControl__control49()
        Dim changeSlotsLink As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim cellBreak As LiteralControl
        Dim hintLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim slotsPanel As Global.SolneZa.SDK.Web.UI.Panel
        Dim rowEnd As LiteralControl
        Dim parser As IParserAccessor = holder
        parser.AddParsedSubObject(rowStart)
        changeSlotsLink = Me.__BuildControlLinkButtonChangeSlots()
        parser.AddParsedSubObject(changeSlotsLink)
        cellBreak = Me.__BuildControl__control51()
        parser.AddParsedSubObject(cellBreak)
        hintLabel = Me.__BuildControlLabelChangeSlotsHint()
        parser.AddParsedSubObject(hintLabel)
        slotsPanel = Me.__BuildControlPanelChangeSlots()
        parser.AddParsedSubObject(slotsPanel)
        rowEnd = Me.__BuildControl__control58()
        parser.AddParsedSubObject(rowEnd)
        Me.__PageInspector_SetTraceData(New Object() {holder, Nothing, 6748, 2825, False})
        Return holder
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9970, 73, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As LiteralControl
        Dim literal As New LiteralControl("[ Change Owner ]")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 10152, 16, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonChangeOwner() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim changeOwnerLink As New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonChangeOwner = changeOwnerLink
        changeOwnerLink.SkinID = "LinkButton"
        changeOwnerLink.ApplyStyleSheetSkin(Me.Page)
        changeOwnerLink.ID = "LinkButtonChangeOwner"
        changeOwnerLink.EnableViewState = False
        Dim literal As LiteralControl = Me.__BuildControl__control60()
        Dim parser As IParserAccessor = changeOwnerLink
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {changeOwnerLink, Nothing, 10043, 149, False})
        Return changeOwnerLink
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control61() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 10192, 78, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control62() As LiteralControl
        Dim literal As New LiteralControl("Change the owner of this Teamspeak service.")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 10368, 43, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelChangeOwnerHint() As Global.SolneZa.SDK.Web.UI.Label
        Dim hintLabel As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelChangeOwnerHint = hintLabel
        hintLabel.SkinID = "Label"
        hintLabel.ApplyStyleSheetSkin(Me.Page)
        hintLabel.ID = "LabelChangeOwnerHint"
        hintLabel.EnableViewState = False
        Dim literal As LiteralControl = Me.__BuildControl__control62()
        Dim parser As IParserAccessor = hintLabel
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {hintLabel, Nothing, 10270, 160, False})
        Return hintLabel
    End Function
End Class
End Namespace
