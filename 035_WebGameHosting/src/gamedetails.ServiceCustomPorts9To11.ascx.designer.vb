Option Strict On
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceCustomPort9() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelServiceCustomPort9 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelServiceCustomPort9"
        label.EnableViewState = False
        label.Text = "Custom Port 9:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 28656, 142, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control162() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 28798, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control160() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control161()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelServiceCustomPort9()
        parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control162()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 28600, 233, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control164() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 28886, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control165(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxServiceCustomPort9() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxServiceCustomPort9 = textBox
        textBox.SkinID = "NumericTextBoxUInt"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "NumericTextBoxServiceCustomPort9"
        textBox.EmptyMessage = "0"
        textBox.ToolTip = "Use the custom ports for any additional ports you might need."
        __BuildControl__control165(textBox.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 28920, 334, False})
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control166() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29254, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonCheckCustomPort9() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonCheckCustomPort9 = linkButton
        linkButton.SkinID = "LinkButton"
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.ID = "LinkButtonCheckCustomPort9"
        linkButton.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {linkButton, Nothing, 29288, 131, False})
        Return linkButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control167() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29419, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control163() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control164()
        Dim textBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim middleLiteral As Global.System.Web.UI.LiteralControl
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        textBox = __BuildControlNumericTextBoxServiceCustomPort9()
        parser.AddParsedSubObject(textBox)
        middleLiteral = __BuildControl__control166()
        parser.AddParsedSubObject(middleLiteral)
        linkButton = __BuildControlLinkButtonCheckCustomPort9()
        parser.AddParsedSubObject(linkButton)
        trailingLiteral = __BuildControl__control167()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 28863, 591, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control159(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control160()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control163()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceCustomPort9() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        TRServiceCustomPort9 = row
        row.ID = "TRServiceCustomPort9"
        row.Visible = False
        __BuildControl__control159(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 28509, 976, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control168() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29485, 26, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control171() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29625, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceCustomPort10() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelServiceCustomPort10 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelServiceCustomPort10"
        label.EnableViewState = False
        label.Text = "Custom Port 10:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 29659, 144, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control172() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29803, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control170() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control171()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelServiceCustomPort10()
        parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control172()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 29603, 235, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control174() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 29891, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control175(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxServiceCustomPort10() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxServiceCustomPort10 = textBox
        textBox.SkinID = "NumericTextBoxUInt"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "NumericTextBoxServiceCustomPort10"
        textBox.EmptyMessage = "0"
        textBox.ToolTip = "Use the custom ports for any additional ports you might need."
        __BuildControl__control175(textBox.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 29925, 335, False})
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control176() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 30260, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonCheckCustomPort10() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonCheckCustomPort10 = linkButton
        linkButton.SkinID = "LinkButton"
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.ID = "LinkButtonCheckCustomPort10"
        linkButton.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {linkButton, Nothing, 30294, 132, False})
        Return linkButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control177() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 30426, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control173() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control174()
        Dim textBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim middleLiteral As Global.System.Web.UI.LiteralControl
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        textBox = __BuildControlNumericTextBoxServiceCustomPort10()
        parser.AddParsedSubObject(textBox)
        middleLiteral = __BuildControl__control176()
        parser.AddParsedSubObject(middleLiteral)
        linkButton = __BuildControlLinkButtonCheckCustomPort10()
        parser.AddParsedSubObject(linkButton)
        trailingLiteral = __BuildControl__control177()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 29868, 593, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control169(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control170()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control173()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceCustomPort10() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        TRServiceCustomPort10 = row
        row.ID = "TRServiceCustomPort10"
        row.Visible = False
        __BuildControl__control169(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 29511, 981, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control178() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 30492, 26, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control181() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 30632, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceCustomPort11() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelServiceCustomPort11 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelServiceCustomPort11"
        label.EnableViewState = False
        label.Text = "Custom Port 11:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 30666, 144, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control182() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 30810, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control180() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control181()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelServiceCustomPort11()
        parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control182()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 30610, 235, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control184() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 30898, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control185(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxServiceCustomPort11() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxServiceCustomPort11 = textBox
        textBox.SkinID = "NumericTextBoxUInt"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "NumericTextBoxServiceCustomPort11"
        textBox.EmptyMessage = "0"
        textBox.ToolTip = "Use the custom ports for any additional ports you might need."
        __BuildControl__control185(textBox.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 30932, 335, False})
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control186() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 31267, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonCheckCustomPort11() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonCheckCustomPort11 = linkButton
        linkButton.SkinID = "LinkButton"
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.ID = "LinkButtonCheckCustomPort11"
        linkButton.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {linkButton, Nothing, 31301, 132, False})
        Return linkButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control187() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 31433, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control183() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control184()
        Dim textBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim middleLiteral As Global.System.Web.UI.LiteralControl
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        textBox = __BuildControlNumericTextBoxServiceCustomPort11()
        parser.AddParsedSubObject(textBox)
        middleLiteral = __BuildControl__control186()
        parser.AddParsedSubObject(middleLiteral)
        linkButton = __BuildControlLinkButtonCheckCustomPort11()
        parser.AddParsedSubObject(linkButton)
        trailingLiteral = __BuildControl__control187()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 30875, 593, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control179(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control180()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control183()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceCustomPort11() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        TRServiceCustomPort11 = row
        row.ID = "TRServiceCustomPort11"
        row.Visible = False
        __BuildControl__control179(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 30518, 981, False})
        Return row
    End Function
End Class
End Namespace
