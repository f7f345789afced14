Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1104() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalStart As LiteralControl = __BuildControl__control1105()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim literalEnd As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalStart)
        label = __BuildControlLabelCustomPort42()
        parser.AddParsedSubObject(label)
        literalEnd = __BuildControl__control1106()
        parser.AddParsedSubObject(literalEnd)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 162261, 220, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1108() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 162530, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort42() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim textBox As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxCustomPort42 = textBox
        textBox.SkinID = "NumericTextBoxUInt"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "NumericTextBoxCustomPort42"
        textBox.EmptyMessage = "0"
        textBox.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 162560, 249, False})
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1109() As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 162809, 1, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort42Comments() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomPort42Comments = textBox
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxCustomPort42Comments"
        CType(textBox, IAttributeAccessor).SetAttribute("placeholder", "Comments")
        textBox.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 162810, 180, False})
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1110() As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 162990, 1, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort42() As SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As New SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonAddAnotherPort42 = linkButton
        linkButton.SkinID = "LinkButton"
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.Visible = False
        linkButton.ID = "LinkButtonAddAnotherPort42"
        linkButton.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {linkButton, Nothing, 162991, 158, False})
        Return linkButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1111() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 163149, 26, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1107() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalStart As LiteralControl = __BuildControl__control1108()
        Dim numericTextBox As SolneZa.SDK.Web.UI.NumericTextBox
        Dim literalAfterPort As LiteralControl
        Dim commentsTextBox As SolneZa.SDK.Web.UI.TextBox
        Dim literalAfterComments As LiteralControl
        Dim linkButton As SolneZa.SDK.Web.UI.LinkButton
        Dim literalEnd As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalStart)
        numericTextBox = __BuildControlNumericTextBoxCustomPort42()
        parser.AddParsedSubObject(numericTextBox)
        literalAfterPort = __BuildControl__control1109()
        parser.AddParsedSubObject(literalAfterPort)
        commentsTextBox = __BuildControlTextBoxCustomPort42Comments()
        parser.AddParsedSubObject(commentsTextBox)
        literalAfterComments = __BuildControl__control1110()
        parser.AddParsedSubObject(literalAfterComments)
        linkButton = __BuildControlLinkButtonAddAnotherPort42()
        parser.AddParsedSubObject(linkButton)
        literalEnd = __BuildControl__control1111()
        parser.AddParsedSubObject(literalEnd)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 162507, 673, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control1103(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control1104()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control1107()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort42() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRCustomPort42 = row
        row.ID = "TRCustomPort42"
        row.Visible = False
        __BuildControl__control1103(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 162180, 1027, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1112() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 163207, 22, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1115() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 163332, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort43() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelCustomPort43 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCustomPort43"
        label.EnableViewState = False
        label.Text = "Custom Port 43:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 163362, 137, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1116() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 163499, 26, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1114() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalStart As LiteralControl = __BuildControl__control1115()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim literalEnd As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalStart)
        label = __BuildControlLabelCustomPort43()
        parser.AddParsedSubObject(label)
        literalEnd = __BuildControl__control1116()
        parser.AddParsedSubObject(literalEnd)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 163310, 220, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1118() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 163579, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort43() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim textBox As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxCustomPort43 = textBox
        textBox.SkinID = "NumericTextBoxUInt"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "NumericTextBoxCustomPort43"
        textBox.EmptyMessage = "0"
        textBox.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 163609, 249, False})
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1119() As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 163858, 1, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort43Comments() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomPort43Comments = textBox
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxCustomPort43Comments"
        CType(textBox, IAttributeAccessor).SetAttribute("placeholder", "Comments")
        textBox.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 163859, 180, False})
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1120() As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 164039, 1, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort43() As SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As New SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonAddAnotherPort43 = linkButton
        linkButton.SkinID = "LinkButton"
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.Visible = False
        linkButton.ID = "LinkButtonAddAnotherPort43"
        linkButton.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {linkButton, Nothing, 164040, 158, False})
        Return linkButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1121() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 164198, 26, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1117() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalStart As LiteralControl = __BuildControl__control1118()
        Dim numericTextBox As SolneZa.SDK.Web.UI.NumericTextBox
        Dim literalAfterPort As LiteralControl
        Dim commentsTextBox As SolneZa.SDK.Web.UI.TextBox
        Dim literalAfterComments As LiteralControl
        Dim linkButton As SolneZa.SDK.Web.UI.LinkButton
        Dim literalEnd As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalStart)
        numericTextBox = __BuildControlNumericTextBoxCustomPort43()
        parser.AddParsedSubObject(numericTextBox)
        literalAfterPort = __BuildControl__control1119()
        parser.AddParsedSubObject(literalAfterPort)
        commentsTextBox = __BuildControlTextBoxCustomPort43Comments()
        parser.AddParsedSubObject(commentsTextBox)
        literalAfterComments = __BuildControl__control1120()
        parser.AddParsedSubObject(literalAfterComments)
        linkButton = __BuildControlLinkButtonAddAnotherPort43()
        parser.AddParsedSubObject(linkButton)
        literalEnd = __BuildControl__control1121()
        parser.AddParsedSubObject(literalEnd)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 163556, 673, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control1113(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control1114()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control1117()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort43() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRCustomPort43 = row
        row.ID = "TRCustomPort43"
        row.Visible = False
        __BuildControl__control1113(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 163229, 1027, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1122() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 164256, 22, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1125() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 164381, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort44() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelCustomPort44 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCustomPort44"
        label.EnableViewState = False
        label.Text = "Custom Port 44:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 164411, 137, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1126() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 164548, 26, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1124() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalStart As LiteralControl = __BuildControl__control1125()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim literalEnd As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalStart)
        label = __BuildControlLabelCustomPort44()
        parser.AddParsedSubObject(label)
        literalEnd = __BuildControl__control1126()
        parser.AddParsedSubObject(literalEnd)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 164359, 220, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1128() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 164628, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort44() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim textBox As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxCustomPort44 = textBox
        textBox.SkinID = "NumericTextBoxUInt"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "NumericTextBoxCustomPort44"
        textBox.EmptyMessage = "0"
        textBox.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 164658, 249, False})
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1129() As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 164907, 1, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort44Comments() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomPort44Comments = textBox
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxCustomPort44Comments"
        CType(textBox, IAttributeAccessor).SetAttribute("placeholder", "Comments")
        textBox.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 164908, 180, False})
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1130() As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 165088, 1, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort44() As SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As New SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonAddAnotherPort44 = linkButton
        linkButton.SkinID = "LinkButton"
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.Visible = False
        linkButton.ID = "LinkButtonAddAnotherPort44"
        linkButton.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {linkButton, Nothing, 165089, 158, False})
        Return linkButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1131() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 165247, 26, True})
        Return literal
    End Function
End Class
End Namespace
