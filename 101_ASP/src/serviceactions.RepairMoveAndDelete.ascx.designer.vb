Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_serviceactions_ascx
    Inherits Global.Web.GameHosting.ServiceActions

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxUpdateWindowsFirewall() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxUpdateWindowsFirewall = checkBox
        DirectCast(checkBox, Global.System.Web.UI.WebControls.WebControl).SkinID = "CheckBox"
        DirectCast(checkBox, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(checkBox, Global.System.Web.UI.Control).ID = "CheckBoxUpdateWindowsFirewall"
        DirectCast(checkBox, Global.System.Web.UI.WebControls.CheckBox).Text = "Update Windows Firewall rules"
        DirectCast(checkBox, Global.System.Web.UI.WebControls.WebControl).ToolTip = "Adds the game server's executable and ports to Windows Firewall exceptions."
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 19480, 214, False})
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control76() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 19694, 30, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control74() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control75()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = DirectCast(cell, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literalBefore)
        checkBox = Me.__BuildControlCheckBoxUpdateWindowsFirewall()
        parser.AddParsedSubObject(checkBox)
        literalAfter = Me.__BuildControl__control76()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 19423, 306, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control72(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control73()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control74()
        __ctrl.Add(valueCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRUpdateWindowsFirewall() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRUpdateWindowsFirewall = row
        row.ID = "TRUpdateWindowsFirewall"
        Me.__BuildControl__control72(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 19288, 472, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control77() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""Centered"" colspan=""2"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 19760, 300, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButtonRepair() As Global.SolneZa.SDK.Web.UI.Button
        Dim button As Global.SolneZa.SDK.Web.UI.Button = New Global.SolneZa.SDK.Web.UI.Button()
        Me.ButtonRepair = button
        DirectCast(button, Global.System.Web.UI.WebControls.WebControl).SkinID = "RefreshButton"
        DirectCast(button, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(button, Global.System.Web.UI.Control).ID = "ButtonRepair"
        DirectCast(button, Global.System.Web.UI.WebControls.Button).Text = "Repair"
        button.ConfirmMessage = "The service will be stopped. Are you sure you want to repair this service's file system permissions?"
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 20060, 210, False})
        Return button
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 20270, 114, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelRepairOptions() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel = New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelRepairOptions = panel
        DirectCast(panel, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(panel, Global.System.Web.UI.Control).ID = "PanelRepairOptions"
        DirectCast(panel, Global.System.Web.UI.Control).Visible = False
        Dim literalStart As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control65()
        Dim rowRunAs As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim literalAfterRunAs As Global.System.Web.UI.LiteralControl
        Dim rowFirewall As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim literalAfterFirewall As Global.System.Web.UI.LiteralControl
        Dim button As Global.SolneZa.SDK.Web.UI.Button
        Dim literalEnd As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = DirectCast(panel, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literalStart)
        rowRunAs = Me.__BuildControlTRUpdateRunAs()
        parser.AddParsedSubObject(rowRunAs)
        literalAfterRunAs = Me.__BuildControl__control71()
        parser.AddParsedSubObject(literalAfterRunAs)
        rowFirewall = Me.__BuildControlTRUpdateWindowsFirewall()
        parser.AddParsedSubObject(rowFirewall)
        literalAfterFirewall = Me.__BuildControl__control77()
        parser.AddParsedSubObject(literalAfterFirewall)
        button = Me.__BuildControlButtonRepair()
        parser.AddParsedSubObject(button)
        literalEnd = Me.__BuildControl__control78()
        parser.AddParsedSubObject(literalEnd)
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 18481, 1922, False})
        Return panel
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control79() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 20403, 149, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderRepairPermissions() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As Global.SolneZa.SDK.Web.UI.PlaceHolder = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderRepairPermissions = placeHolder
        DirectCast(placeHolder, Global.System.Web.UI.Control).ID = "PlaceHolderRepairPermissions"
        placeHolder.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,8})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,-1,0,32800})"
        Dim literalStart As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control63()
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim literalAfterLink As Global.System.Web.UI.LiteralControl
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel
        Dim literalEnd As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = DirectCast(placeHolder, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literalStart)
        linkButton = Me.__BuildControlLinkButtonRepairPermissions()
        parser.AddParsedSubObject(linkButton)
        literalAfterLink = Me.__BuildControl__control64()
        parser.AddParsedSubObject(literalAfterLink)
        label = Me.__BuildControlLabelRepairPermissionsHint()
        parser.AddParsedSubObject(label)
        panel = Me.__BuildControlPanelRepairOptions()
        parser.AddParsedSubObject(panel)
        literalEnd = Me.__BuildControl__control79()
        parser.AddParsedSubObject(literalEnd)
        Me.__PageInspector_SetTraceData(New Object() {placeHolder, Nothing, 17770, 2807, False})
        Return placeHolder
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control82() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 20848, 18, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkMove() As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim hyperLink As Global.SolneZa.SDK.Web.UI.HyperLink = New Global.SolneZa.SDK.Web.UI.HyperLink()
        Me.HyperLinkMove = hyperLink
        DirectCast(hyperLink, Global.System.Web.UI.WebControls.WebControl).SkinID = "HyperLinkCommand"
        DirectCast(hyperLink, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(hyperLink, Global.System.Web.UI.Control).ID = "HyperLinkMove"
        DirectCast(hyperLink, Global.System.Web.UI.WebControls.HyperLink).Text = "[ Move ]"
        DirectCast(hyperLink, Global.System.Web.UI.WebControls.HyperLink).NavigateUrl = "~/Interface/GameHosting/ServiceMove.aspx?serviceid={0}"
        DirectCast(hyperLink, Global.System.Web.UI.Control).EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {hyperLink, Nothing, 20866, 214, False})
        Return hyperLink
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control83() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 21080, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control81() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue Top")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control82()
        Dim hyperLink As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = DirectCast(cell, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literalBefore)
        hyperLink = Me.__BuildControlHyperLinkMove()
        parser.AddParsedSubObject(hyperLink)
        literalAfter = Me.__BuildControl__control83()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 20821, 278, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control85() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 21140, 18, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelMoveHint() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelMoveHint = label
        DirectCast(label, Global.System.Web.UI.WebControls.WebControl).SkinID = "Label"
        DirectCast(label, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(label, Global.System.Web.UI.Control).ID = "LabelMoveHint"
        DirectCast(label, Global.System.Web.UI.Control).EnableViewState = False
        label.Text = "Move this service to another server."
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 21158, 154, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control86() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 21312, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control84() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue Top")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control85()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = DirectCast(cell, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literalBefore)
        label = Me.__BuildControlLabelMoveHint()
        parser.AddParsedSubObject(label)
        literalAfter = Me.__BuildControl__control86()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 21113, 218, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control80(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim linkCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control81()
        __ctrl.Add(linkCell)
        Dim hintCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control84()
        __ctrl.Add(hintCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRMoveService() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRMoveService = row
        row.ID = "TRMoveService"
        Me.__BuildControl__control80(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 20769, 581, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control89() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 21464, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control88() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Dim literal As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control89()
        Dim parser As Global.System.Web.UI.IParserAccessor = DirectCast(cell, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 21417, 66, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control87(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim spacerCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control88()
        __ctrl.Add(spacerCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRBelowMoveService() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRBelowMoveService = row
        row.ID = "TRBelowMoveService"
        Me.__BuildControl__control87(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 21360, 138, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderMoveService() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As Global.SolneZa.SDK.Web.UI.PlaceHolder = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderMoveService = placeHolder
        DirectCast(placeHolder, Global.System.Web.UI.Control).ID = "PlaceHolderMoveService"
        placeHolder.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,8})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,8})"
        Dim rowMove As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRMoveService()
        Dim rowBelow As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim parser As Global.System.Web.UI.IParserAccessor = DirectCast(placeHolder, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(rowMove)
        rowBelow = Me.__BuildControlTRBelowMoveService()
        parser.AddParsedSubObject(rowBelow)
        Me.__PageInspector_SetTraceData(New Object() {placeHolder, Nothing, 20583, 946, False})
        Return placeHolder
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control90() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldValue Top"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 22075, 61, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonDeleteService() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonDeleteService = linkButton
        DirectCast(linkButton, Global.System.Web.UI.WebControls.WebControl).SkinID = "LinkButton"
        DirectCast(linkButton, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(linkButton, Global.System.Web.UI.Control).ID = "LinkButtonDeleteService"
        DirectCast(linkButton, Global.System.Web.UI.Control).EnableViewState = False
        DirectCast(linkButton, Global.System.Web.UI.WebControls.LinkButton).Text = "[ Delete ]"
        Me.__PageInspector_SetTraceData(New Object() {linkButton, Nothing, 22136, 153, False})
        Return linkButton
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control91() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue Top"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 22289, 66, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDeleteHint() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDeleteHint = label
        DirectCast(label, Global.System.Web.UI.WebControls.WebControl).SkinID = "Label"
        DirectCast(label, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(label, Global.System.Web.UI.Control).ID = "LabelDeleteHint"
        DirectCast(label, Global.System.Web.UI.Control).EnableViewState = False
        label.Text = "Delete this service and its files."
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 22355, 154, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control92() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                <table border=""0"" cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 22597, 329, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelScheduleDeletion() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelScheduleDeletion = label
        DirectCast(label, Global.System.Web.UI.WebControls.WebControl).SkinID = "Label"
        DirectCast(label, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(label, Global.System.Web.UI.Control).ID = "LabelScheduleDeletion"
        DirectCast(label, Global.System.Web.UI.Control).EnableViewState = False
        label.Text = "Delete:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 22926, 133, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control93() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 23059, 110, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonDeleteNow() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim radioButton As Global.SolneZa.SDK.Web.UI.RadioButton = New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonDeleteNow = radioButton
        DirectCast(radioButton, Global.System.Web.UI.WebControls.WebControl).SkinID = "RadioButton"
        DirectCast(radioButton, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(radioButton, Global.System.Web.UI.Control).ID = "RadioButtonDeleteNow"
        DirectCast(radioButton, Global.System.Web.UI.WebControls.CheckBox).Checked = True
        DirectCast(radioButton, Global.System.Web.UI.WebControls.RadioButton).GroupName = "CreateSchedule"
        DirectCast(radioButton, Global.System.Web.UI.WebControls.CheckBox).Text = "Now"
        DirectCast(radioButton, Global.System.Web.UI.WebControls.CheckBox).AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {radioButton, Nothing, 23169, 161, False})
        Return radioButton
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control94() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 23330, 30, True})
        Return literal
    End Function

End Class
End Namespace
