Option Strict On
Option Explicit On

Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1177() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = __BuildControl__control1178()
        Dim portTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim afterPortLiteral As LiteralControl
        Dim commentsTextBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim afterCommentsLiteral As LiteralControl
        Dim addPortButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        portTextBox = __BuildControlNumericTextBoxCustomPort49()
        parser.AddParsedSubObject(portTextBox)
        afterPortLiteral = __BuildControl__control1179()
        parser.AddParsedSubObject(afterPortLiteral)
        commentsTextBox = __BuildControlTextBoxCustomPort49Comments()
        parser.AddParsedSubObject(commentsTextBox)
        afterCommentsLiteral = __BuildControl__control1180()
        parser.AddParsedSubObject(afterCommentsLiteral)
        addPortButton = __BuildControlLinkButtonAddAnotherPort49()
        parser.AddParsedSubObject(addPortButton)
        trailingLiteral = __BuildControl__control1181()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 169850, 673, False})
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control1173(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control1174()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control1177()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort49() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRCustomPort49 = row
        row.ID = "TRCustomPort49"
        row.Visible = False
        __BuildControl__control1173(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 169523, 1027, False})
        result = row
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1182() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 170550, 22, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1185() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 170675, 30, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort50() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomPort50 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCustomPort50"
        label.EnableViewState = False
        label.Text = "Custom Port 50:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 170705, 137, False})
        result = label
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1186() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 170842, 26, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1184() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = __BuildControl__control1185()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelCustomPort50()
        parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control1186()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 170653, 220, False})
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1188() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 170922, 30, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort50() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim result As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxCustomPort50 = textBox
        textBox.SkinID = "NumericTextBoxUInt"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "NumericTextBoxCustomPort50"
        textBox.EmptyMessage = "0"
        textBox.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 170952, 249, False})
        result = textBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1189() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 171201, 1, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort50Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomPort50Comments = textBox
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxCustomPort50Comments"
        CType(textBox, IAttributeAccessor).SetAttribute("placeholder", "Comments")
        textBox.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 171202, 180, False})
        result = textBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1190() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 171382, 1, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort50() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim result As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim button As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonAddAnotherPort50 = button
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.Visible = False
        button.ID = "LinkButtonAddAnotherPort50"
        button.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 171383, 158, False})
        result = button
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1191() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 171541, 26, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1187() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = __BuildControl__control1188()
        Dim portTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim afterPortLiteral As LiteralControl
        Dim commentsTextBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim afterCommentsLiteral As LiteralControl
        Dim addPortButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        portTextBox = __BuildControlNumericTextBoxCustomPort50()
        parser.AddParsedSubObject(portTextBox)
        afterPortLiteral = __BuildControl__control1189()
        parser.AddParsedSubObject(afterPortLiteral)
        commentsTextBox = __BuildControlTextBoxCustomPort50Comments()
        parser.AddParsedSubObject(commentsTextBox)
        afterCommentsLiteral = __BuildControl__control1190()
        parser.AddParsedSubObject(afterCommentsLiteral)
        addPortButton = __BuildControlLinkButtonAddAnotherPort50()
        parser.AddParsedSubObject(addPortButton)
        trailingLiteral = __BuildControl__control1191()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 170899, 673, False})
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control1183(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control1184()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control1187()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort50() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRCustomPort50 = row
        row.ID = "TRCustomPort50"
        row.Visible = False
        __BuildControl__control1183(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 170572, 1027, False})
        result = row
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1192() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 171599, 104, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelPortIncrement() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelPortIncrement = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelPortIncrement"
        label.EnableViewState = False
        label.Text = "Port Increment:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 171703, 138, False})
        result = label
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1193() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 171841, 110, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxGamePortIncrement() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim result As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxGamePortIncrement = textBox
        textBox.SkinID = "NumericTextBoxUInt"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "NumericTextBoxGamePortIncrement"
        textBox.EmptyMessage = "1"
        textBox.ToolTip = "The value added to the default ports if they are not available."
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 171951, 256, False})
        result = textBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1194() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 172207, 162, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelPortExpressionVariables() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelPortExpressionVariables = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelPortExpressionVariables"
        label.EnableViewState = False
        label.Text = "Variables:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 172369, 143, False})
        result = label
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1195() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 172512, 110, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPortExpressionVariables() As interface_gamehosting_usercontrols_objectselection_variables_ascx
        Dim result As interface_gamehosting_usercontrols_objectselection_variables_ascx
        Dim variables As New interface_gamehosting_usercontrols_objectselection_variables_ascx()
        PortExpressionVariables = variables
        variables.InitializeAsUserControl(Me.Page)
        variables.ID = "PortExpressionVariables"
        variables.ToolTip = "Variables that can be used to create the port expressions. Choose a variable and click on Insert. The variable will be inserted into the selected field."
        Me.__PageInspector_SetTraceData(New Object() {variables, Nothing, 172622, 224, False})
        result = variables
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1196() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl("[ Insert ]")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 172978, 10, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkInsertPortExpressions() As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim result As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim link As New Global.SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkInsertPortExpressions = link
        link.SkinID = "HyperLinkCommand"
        link.ApplyStyleSheetSkin(Me.Page)
        link.ID = "HyperLinkInsertPortExpressions"
        Dim insertLiteral As LiteralControl = __BuildControl__control1196()
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(insertLiteral)
        Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 172846, 165, False})
        result = link
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1197() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 173011, 162, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelQueryPortExpression() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelQueryPortExpression = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelQueryPortExpression"
        label.EnableViewState = False
        label.Text = "Query Port Expression:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 173173, 151, False})
        result = label
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1198() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 173324, 110, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxQueryPortExpression() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxQueryPortExpression = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxQueryPortExpression"
        textBox.MaxLength = 255
        CType(textBox, IAttributeAccessor).SetAttribute("onfocus", "window.SelectedExpressionField=this.id")
        textBox.ToolTip = "An expression used to generate the query port. For example $[Service.GamePort] + 10."
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 173434, 265, False})
        result = textBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1199() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 173699, 162, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelRConPortExpression() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelRConPortExpression = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelRConPortExpression"
        label.EnableViewState = False
        label.Text = "RCon Port Expression:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 173861, 149, False})
        result = label
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1200() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 174010, 110, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxRConPortExpression() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxRConPortExpression = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxRConPortExpression"
        textBox.MaxLength = 255
        CType(textBox, IAttributeAccessor).SetAttribute("onfocus", "window.SelectedExpressionField=this.id")
        textBox.ToolTip = "An expression used to generate the rcon port. For example $[Service.GamePort] + 10."
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 174120, 263, False})
        result = textBox
        Return result
    End Function

End Class
End Namespace
