Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control852() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 135933, 22, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control855() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 136058, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort17() As Global.SolneZa.SDK.Web.UI.Label
        Dim portLabel As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomPort17 = portLabel
        portLabel.SkinID = "Label"
        portLabel.ApplyStyleSheetSkin(Me.Page)
        portLabel.ID = "LabelCustomPort17"
        portLabel.EnableViewState = False
        portLabel.Text = "Custom Port 17:"
        Me.__PageInspector_SetTraceData(New Object() {portLabel, Nothing, 136088, 137, False})
        Return portLabel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control856() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 136225, 26, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control854() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leading As LiteralControl = __BuildControl__control855()
        Dim portLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        portLabel = __BuildControlLabelCustomPort17()
        parser.AddParsedSubObject(portLabel)
        trailing = __BuildControl__control856()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 136036, 220, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control858() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 136305, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort17() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim portTextBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxCustomPort17 = portTextBox
        portTextBox.SkinID = "NumericTextBoxUInt"
        portTextBox.ApplyStyleSheetSkin(Me.Page)
        portTextBox.ID = "NumericTextBoxCustomPort17"
        portTextBox.EmptyMessage = "0"
        portTextBox.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {portTextBox, Nothing, 136335, 249, False})
        Return portTextBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control859() As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 136584, 1, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort17Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim commentsTextBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomPort17Comments = commentsTextBox
        commentsTextBox.ApplyStyleSheetSkin(Me.Page)
        commentsTextBox.ID = "TextBoxCustomPort17Comments"
        DirectCast(commentsTextBox, IAttributeAccessor).SetAttribute("placeholder", "Comments")
        commentsTextBox.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {commentsTextBox, Nothing, 136585, 180, False})
        Return commentsTextBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control860() As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 136765, 1, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort17() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim addPortButton As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonAddAnotherPort17 = addPortButton
        addPortButton.SkinID = "LinkButton"
        addPortButton.ApplyStyleSheetSkin(Me.Page)
        addPortButton.Visible = False
        addPortButton.ID = "LinkButtonAddAnotherPort17"
        addPortButton.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {addPortButton, Nothing, 136766, 158, False})
        Return addPortButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control861() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 136924, 26, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control857() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leading As LiteralControl = __BuildControl__control858()
        Dim portTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim firstSpace As LiteralControl
        Dim commentsTextBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim secondSpace As LiteralControl
        Dim addPortButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        portTextBox = __BuildControlNumericTextBoxCustomPort17()
        parser.AddParsedSubObject(portTextBox)
        firstSpace = __BuildControl__control859()
        parser.AddParsedSubObject(firstSpace)
        commentsTextBox = __BuildControlTextBoxCustomPort17Comments()
        parser.AddParsedSubObject(commentsTextBox)
        secondSpace = __BuildControl__control860()
        parser.AddParsedSubObject(secondSpace)
        addPortButton = __BuildControlLinkButtonAddAnotherPort17()
        parser.AddParsedSubObject(addPortButton)
        trailing = __BuildControl__control861()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 136282, 673, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control853(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control854()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control857()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort17() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRCustomPort17 = row
        row.ID = "TRCustomPort17"
        row.Visible = False
        __BuildControl__control853(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 135955, 1027, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control862() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 136982, 22, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control865() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 137107, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort18() As Global.SolneZa.SDK.Web.UI.Label
        Dim portLabel As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomPort18 = portLabel
        portLabel.SkinID = "Label"
        portLabel.ApplyStyleSheetSkin(Me.Page)
        portLabel.ID = "LabelCustomPort18"
        portLabel.EnableViewState = False
        portLabel.Text = "Custom Port 18:"
        Me.__PageInspector_SetTraceData(New Object() {portLabel, Nothing, 137137, 137, False})
        Return portLabel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control866() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 137274, 26, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control864() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leading As LiteralControl = __BuildControl__control865()
        Dim portLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        portLabel = __BuildControlLabelCustomPort18()
        parser.AddParsedSubObject(portLabel)
        trailing = __BuildControl__control866()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 137085, 220, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control868() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 137354, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort18() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim portTextBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxCustomPort18 = portTextBox
        portTextBox.SkinID = "NumericTextBoxUInt"
        portTextBox.ApplyStyleSheetSkin(Me.Page)
        portTextBox.ID = "NumericTextBoxCustomPort18"
        portTextBox.EmptyMessage = "0"
        portTextBox.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {portTextBox, Nothing, 137384, 249, False})
        Return portTextBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control869() As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 137633, 1, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort18Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim commentsTextBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomPort18Comments = commentsTextBox
        commentsTextBox.ApplyStyleSheetSkin(Me.Page)
        commentsTextBox.ID = "TextBoxCustomPort18Comments"
        DirectCast(commentsTextBox, IAttributeAccessor).SetAttribute("placeholder", "Comments")
        commentsTextBox.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {commentsTextBox, Nothing, 137634, 180, False})
        Return commentsTextBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control870() As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 137814, 1, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort18() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim addPortButton As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonAddAnotherPort18 = addPortButton
        addPortButton.SkinID = "LinkButton"
        addPortButton.ApplyStyleSheetSkin(Me.Page)
        addPortButton.Visible = False
        addPortButton.ID = "LinkButtonAddAnotherPort18"
        addPortButton.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {addPortButton, Nothing, 137815, 158, False})
        Return addPortButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control871() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 137973, 26, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control867() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leading As LiteralControl = __BuildControl__control868()
        Dim portTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim firstSpace As LiteralControl
        Dim commentsTextBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim secondSpace As LiteralControl
        Dim addPortButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        portTextBox = __BuildControlNumericTextBoxCustomPort18()
        parser.AddParsedSubObject(portTextBox)
        firstSpace = __BuildControl__control869()
        parser.AddParsedSubObject(firstSpace)
        commentsTextBox = __BuildControlTextBoxCustomPort18Comments()
        parser.AddParsedSubObject(commentsTextBox)
        secondSpace = __BuildControl__control870()
        parser.AddParsedSubObject(secondSpace)
        addPortButton = __BuildControlLinkButtonAddAnotherPort18()
        parser.AddParsedSubObject(addPortButton)
        trailing = __BuildControl__control871()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 137331, 673, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control863(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control864()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control867()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort18() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRCustomPort18 = row
        row.ID = "TRCustomPort18"
        row.Visible = False
        __BuildControl__control863(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 137004, 1027, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control872() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 138031, 22, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control875() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 138156, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort19() As Global.SolneZa.SDK.Web.UI.Label
        Dim portLabel As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomPort19 = portLabel
        portLabel.SkinID = "Label"
        portLabel.ApplyStyleSheetSkin(Me.Page)
        portLabel.ID = "LabelCustomPort19"
        portLabel.EnableViewState = False
        portLabel.Text = "Custom Port 19:"
        Me.__PageInspector_SetTraceData(New Object() {portLabel, Nothing, 138186, 137, False})
        Return portLabel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control876() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 138323, 26, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control874() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leading As LiteralControl = __BuildControl__control875()
        Dim portLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        portLabel = __BuildControlLabelCustomPort19()
        parser.AddParsedSubObject(portLabel)
        trailing = __BuildControl__control876()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 138134, 220, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control878() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 138403, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort19() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim portTextBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxCustomPort19 = portTextBox
        portTextBox.SkinID = "NumericTextBoxUInt"
        portTextBox.ApplyStyleSheetSkin(Me.Page)
        portTextBox.ID = "NumericTextBoxCustomPort19"
        portTextBox.EmptyMessage = "0"
        portTextBox.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {portTextBox, Nothing, 138433, 249, False})
        Return portTextBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control879() As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 138682, 1, True})
        Return literal
    End Function
End Class
End Namespace
