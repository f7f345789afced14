Option Strict On
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort27() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomPort27 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCustomPort27"
        label.EnableViewState = False
        label.Text = "Custom Port 27:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 146578, 137, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control956() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 146715, 26, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control954() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal1 As Global.System.Web.UI.LiteralControl = __BuildControl__control955()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal1)
        label = __BuildControlLabelCustomPort27()
        parser.AddParsedSubObject(label)
        literal2 = __BuildControl__control956()
        parser.AddParsedSubObject(literal2)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 146526, 220, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control958() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 146795, 30, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort27() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxCustomPort27 = textBox
        textBox.SkinID = "NumericTextBoxUInt"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "NumericTextBoxCustomPort27"
        textBox.EmptyMessage = "0"
        textBox.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 146825, 249, False})
        Return textBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control959() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 147074, 1, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort27Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomPort27Comments = textBox
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxCustomPort27Comments"
        DirectCast(textBox, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        textBox.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 147075, 180, False})
        Return textBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control960() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 147255, 1, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort27() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonAddAnotherPort27 = linkButton
        linkButton.SkinID = "LinkButton"
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.Visible = False
        linkButton.ID = "LinkButtonAddAnotherPort27"
        linkButton.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {linkButton, Nothing, 147256, 158, False})
        Return linkButton
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control961() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 147414, 26, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control957() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal1 As Global.System.Web.UI.LiteralControl = __BuildControl__control958()
        Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim commentsTextBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literal3 As Global.System.Web.UI.LiteralControl
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim literal4 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal1)
        numericTextBox = __BuildControlNumericTextBoxCustomPort27()
        parser.AddParsedSubObject(numericTextBox)
        literal2 = __BuildControl__control959()
        parser.AddParsedSubObject(literal2)
        commentsTextBox = __BuildControlTextBoxCustomPort27Comments()
        parser.AddParsedSubObject(commentsTextBox)
        literal3 = __BuildControl__control960()
        parser.AddParsedSubObject(literal3)
        linkButton = __BuildControlLinkButtonAddAnotherPort27()
        parser.AddParsedSubObject(linkButton)
        literal4 = __BuildControl__control961()
        parser.AddParsedSubObject(literal4)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 146772, 673, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control953(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control954()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control957()
        __ctrl.Add(valueCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort27() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        TRCustomPort27 = row
        row.ID = "TRCustomPort27"
        row.Visible = False
        __BuildControl__control953(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 146445, 1027, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control962() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 147472, 22, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control965() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 147597, 30, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort28() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomPort28 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCustomPort28"
        label.EnableViewState = False
        label.Text = "Custom Port 28:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 147627, 137, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control966() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 147764, 26, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control964() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal1 As Global.System.Web.UI.LiteralControl = __BuildControl__control965()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal1)
        label = __BuildControlLabelCustomPort28()
        parser.AddParsedSubObject(label)
        literal2 = __BuildControl__control966()
        parser.AddParsedSubObject(literal2)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 147575, 220, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control968() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 147844, 30, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort28() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxCustomPort28 = textBox
        textBox.SkinID = "NumericTextBoxUInt"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "NumericTextBoxCustomPort28"
        textBox.EmptyMessage = "0"
        textBox.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 147874, 249, False})
        Return textBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control969() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 148123, 1, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort28Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomPort28Comments = textBox
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxCustomPort28Comments"
        DirectCast(textBox, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        textBox.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 148124, 180, False})
        Return textBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control970() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 148304, 1, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort28() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonAddAnotherPort28 = linkButton
        linkButton.SkinID = "LinkButton"
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.Visible = False
        linkButton.ID = "LinkButtonAddAnotherPort28"
        linkButton.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {linkButton, Nothing, 148305, 158, False})
        Return linkButton
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control971() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 148463, 26, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control967() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal1 As Global.System.Web.UI.LiteralControl = __BuildControl__control968()
        Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim commentsTextBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literal3 As Global.System.Web.UI.LiteralControl
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim literal4 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal1)
        numericTextBox = __BuildControlNumericTextBoxCustomPort28()
        parser.AddParsedSubObject(numericTextBox)
        literal2 = __BuildControl__control969()
        parser.AddParsedSubObject(literal2)
        commentsTextBox = __BuildControlTextBoxCustomPort28Comments()
        parser.AddParsedSubObject(commentsTextBox)
        literal3 = __BuildControl__control970()
        parser.AddParsedSubObject(literal3)
        linkButton = __BuildControlLinkButtonAddAnotherPort28()
        parser.AddParsedSubObject(linkButton)
        literal4 = __BuildControl__control971()
        parser.AddParsedSubObject(literal4)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 147821, 673, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control963(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control964()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control967()
        __ctrl.Add(valueCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort28() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        TRCustomPort28 = row
        row.ID = "TRCustomPort28"
        row.Visible = False
        __BuildControl__control963(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 147494, 1027, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control972() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 148521, 22, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control975() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 148646, 30, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort29() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomPort29 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCustomPort29"
        label.EnableViewState = False
        label.Text = "Custom Port 29:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 148676, 137, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control976() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 148813, 26, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control974() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal1 As Global.System.Web.UI.LiteralControl = __BuildControl__control975()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literal1)
        label = __BuildControlLabelCustomPort29()
        parser.AddParsedSubObject(label)
        literal2 = __BuildControl__control976()
        parser.AddParsedSubObject(literal2)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 148624, 220, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control978() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 148893, 30, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort29() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxCustomPort29 = textBox
        textBox.SkinID = "NumericTextBoxUInt"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "NumericTextBoxCustomPort29"
        textBox.EmptyMessage = "0"
        textBox.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 148923, 249, False})
        Return textBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control979() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 149172, 1, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort29Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomPort29Comments = textBox
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxCustomPort29Comments"
        DirectCast(textBox, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        textBox.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 149173, 180, False})
        Return textBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control980() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 149353, 1, True})
        Return literal
    End Function

End Class
End Namespace
