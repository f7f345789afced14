Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_teamspeakserviceactions_ascx
    Inherits Global.Web.GameHosting.TeamSpeakServiceActions

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""Centered"" colspan=""2"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3479, 330, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButtonRestoreSnapShot() As Global.SolneZa.SDK.Web.UI.Button
        Dim button As New Global.SolneZa.SDK.Web.UI.Button()
        ButtonRestoreSnapShot = button
        button.SkinID = "OKButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "ButtonRestoreSnapShot"
        button.Text = "Restore"
        button.ConfirmMessage = "Are you sure you want to restore the selected snapshot?"
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 3809, 170, False})
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3979, 98, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelRestoreSnapshot() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelRestoreSnapshot = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelRestoreSnapshot"
        panel.Visible = False
        Dim openingLiteral As LiteralControl = __BuildControl__control21()
        Dim labelSnapShotControl As Global.SolneZa.SDK.Web.UI.Label
        Dim labelLiteral As LiteralControl
        Dim dropDownSnapShots As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDownLiteral As LiteralControl
        Dim buttonRestore As Global.SolneZa.SDK.Web.UI.Button
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(openingLiteral)
        labelSnapShotControl = __BuildControlLabelSnapShot()
        parser.AddParsedSubObject(labelSnapShotControl)
        labelLiteral = __BuildControl__control22()
        parser.AddParsedSubObject(labelLiteral)
        dropDownSnapShots = __BuildControlDropDownListSnapShots()
        parser.AddParsedSubObject(dropDownSnapShots)
        dropDownLiteral = __BuildControl__control23()
        parser.AddParsedSubObject(dropDownLiteral)
        buttonRestore = __BuildControlButtonRestoreSnapShot()
        parser.AddParsedSubObject(buttonRestore)
        closingLiteral = __BuildControl__control24()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 2702, 1394, False})
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4096, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue Top")
        Dim openingLiteral As LiteralControl = __BuildControl__control18()
        Dim labelRestore As Global.SolneZa.SDK.Web.UI.Label
        Dim labelLiteral As LiteralControl
        Dim panelRestore As Global.SolneZa.SDK.Web.UI.Panel
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(openingLiteral)
        labelRestore = __BuildControlLabelRestoreSnapShot()
        parser.AddParsedSubObject(labelRestore)
        labelLiteral = __BuildControl__control20()
        parser.AddParsedSubObject(labelLiteral)
        panelRestore = __BuildControlPanelRestoreSnapshot()
        parser.AddParsedSubObject(panelRestore)
        closingLiteral = __BuildControl__control25()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 2465, 1646, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As HtmlTableCellCollection)
        Dim firstCell As HtmlTableCell = __BuildControl__control15()
        __ctrl.Add(firstCell)
        Dim secondCell As HtmlTableCell = __BuildControl__control17()
        __ctrl.Add(secondCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRRestoreSnapShot() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRRestoreSnapShot = row
        row.ID = "TRRestoreSnapShot"
        __BuildControl__control14(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 2214, 1908, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 4185, 52, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control26(ByVal __ctrl As HtmlTableCellCollection)
        Dim spacerCell As HtmlTableCell = __BuildControl__control27()
        __ctrl.Add(spacerCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRBelowRestoreSnapShot() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRBelowRestoreSnapShot = row
        row.ID = "TRBelowRestoreSnapShot"
        __BuildControl__control26(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 4128, 120, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderRestoreSnapShot() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderRestoreSnapShot = placeHolder
        placeHolder.ID = "PlaceHolderRestoreSnapShot"
        Dim restoreRow As HtmlTableRow = __BuildControlTRRestoreSnapShot()
        Dim belowRow As HtmlTableRow
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(restoreRow)
        belowRow = __BuildControlTRBelowRestoreSnapShot()
        parser.AddParsedSubObject(belowRow)
        Me.__PageInspector_SetTraceData(New Object() {placeHolder, Nothing, 2137, 2142, False})
        Return placeHolder
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As LiteralControl
        Dim literal As New LiteralControl("[ Reset Permissions ]")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4619, 21, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonPermReset() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonPermReset = linkButton
        linkButton.SkinID = "LinkButton"
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.EnableViewState = False
        linkButton.ID = "LinkButtonPermReset"
        linkButton.ConfirmMessage = "Are you sure you want to reset permissions on this Teamspeak service?"
        Dim literal As LiteralControl = __BuildControl__control30()
        Dim parser As IParserAccessor = linkButton
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {linkButton, Nothing, 4425, 239, False})
        Return linkButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton = __BuildControlLinkButtonPermReset()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(linkButton)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 4402, 267, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As LiteralControl
        Dim literal As New LiteralControl("Restores the default permission settings and creates a new initial administrator token.")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4794, 87, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelPermReset() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelPermReset = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelPermReset"
        label.EnableViewState = False
        Dim literal As LiteralControl = __BuildControl__control32()
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 4702, 198, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim label As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelPermReset()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 4679, 226, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As HtmlTableCellCollection)
        Dim firstCell As HtmlTableCell = __BuildControl__control29()
        __ctrl.Add(firstCell)
        Dim secondCell As HtmlTableCell = __BuildControl__control31()
        __ctrl.Add(secondCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRPermReset() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRPermReset = row
        row.ID = "TRPermReset"
        __BuildControl__control28(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 4356, 560, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 4973, 52, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control33(ByVal __ctrl As HtmlTableCellCollection)
        Dim spacerCell As HtmlTableCell = __BuildControl__control34()
        __ctrl.Add(spacerCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRBelowPermReset() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRBelowPermReset = row
        row.ID = "TRBelowPermReset"
        __BuildControl__control33(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 4922, 114, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderPermReset() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderPermReset = placeHolder
        placeHolder.ID = "PlaceHolderPermReset"
        Dim permResetRow As HtmlTableRow = __BuildControlTRPermReset()
        Dim belowRow As HtmlTableRow
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(permResetRow)
        belowRow = __BuildControlTRBelowPermReset()
        parser.AddParsedSubObject(belowRow)
        Me.__PageInspector_SetTraceData(New Object() {placeHolder, Nothing, 4285, 782, False})
        Return placeHolder
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As LiteralControl
        Dim literal As New LiteralControl("[ Suspend ]")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5722, 11, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonSuspendService() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonSuspendService = linkButton
        linkButton.SkinID = "LinkButton"
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.EnableViewState = False
        linkButton.ID = "LinkButtonSuspendService"
        linkButton.ConfirmMessage = "Are you sure you want to suspend this Teamspeak service?"
        Dim literal As LiteralControl = __BuildControl__control37()
        Dim parser As IParserAccessor = linkButton
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {linkButton, Nothing, 5536, 221, False})
        Return linkButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton = __BuildControlLinkButtonSuspendService()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(linkButton)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 5513, 249, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As LiteralControl
        Dim literal As New LiteralControl("Suspend this Teamspeak service.")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5896, 31, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSuspendDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelSuspendDescription = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelSuspendDescription"
        label.EnableViewState = False
        Dim literal As LiteralControl = __BuildControl__control39()
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 5795, 151, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim label As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelSuspendDescription()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 5772, 179, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control35(ByVal __ctrl As HtmlTableCellCollection)
        Dim firstCell As HtmlTableCell = __BuildControl__control36()
        __ctrl.Add(firstCell)
        Dim secondCell As HtmlTableCell = __BuildControl__control38()
        __ctrl.Add(secondCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRSuspendService() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRSuspendService = row
        row.ID = "TRSuspendService"
        __BuildControl__control35(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 5462, 500, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 6024, 52, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control40(ByVal __ctrl As HtmlTableCellCollection)
        Dim spacerCell As HtmlTableCell = __BuildControl__control41()
        __ctrl.Add(spacerCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRBelowSuspendService() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRBelowSuspendService = row
        row.ID = "TRBelowSuspendService"
        __BuildControl__control40(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 5968, 119, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As LiteralControl
        Dim literal As New LiteralControl("[ Enable ]")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6350, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonEnableService() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonEnableService = linkButton
        linkButton.SkinID = "LinkButton"
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.EnableViewState = False
        linkButton.ID = "LinkButtonEnableService"
        linkButton.ConfirmMessage = "Are you sure you want to enable this Teamspeak service?"
        Dim literal As LiteralControl = __BuildControl__control44()
        Dim parser As IParserAccessor = linkButton
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {linkButton, Nothing, 6166, 218, False})
        Return linkButton
    End Function
End Class
End Namespace
