Option Strict On
Option Explicit On

Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1077() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control1078()
        Dim portBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim spaceLiteral1 As LiteralControl
        Dim commentsBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim spaceLiteral2 As LiteralControl
        Dim addButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        portBox = Me.__BuildControlNumericTextBoxCustomPort39()
        parser.AddParsedSubObject(portBox)
        spaceLiteral1 = Me.__BuildControl__control1079()
        parser.AddParsedSubObject(spaceLiteral1)
        commentsBox = Me.__BuildControlTextBoxCustomPort39Comments()
        parser.AddParsedSubObject(commentsBox)
        spaceLiteral2 = Me.__BuildControl__control1080()
        parser.AddParsedSubObject(spaceLiteral2)
        addButton = Me.__BuildControlLinkButtonAddAnotherPort39()
        parser.AddParsedSubObject(addButton)
        trailingLiteral = Me.__BuildControl__control1081()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 159360, 673, False})
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control1073(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control1074()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control1077()
        __ctrl.Add(valueCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort39() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRCustomPort39 = row
        row.ID = "TRCustomPort39"
        row.Visible = False
        Me.__BuildControl__control1073(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 159033, 1027, False})
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1082() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 160060, 22, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1085() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 160185, 30, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort40() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort40 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCustomPort40"
        label.EnableViewState = False
        label.Text = "Custom Port 40:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 160215, 137, False})
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1086() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 160352, 26, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1084() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control1085()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = Me.__BuildControlLabelCustomPort40()
        parser.AddParsedSubObject(label)
        trailingLiteral = Me.__BuildControl__control1086()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 160163, 220, False})
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1088() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 160432, 30, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort40() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim box As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxCustomPort40 = box
        box.SkinID = "NumericTextBoxUInt"
        box.ApplyStyleSheetSkin(Me.Page)
        box.ID = "NumericTextBoxCustomPort40"
        box.EmptyMessage = "0"
        box.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {box, Nothing, 160462, 249, False})
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1089() As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 160711, 1, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort40Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim box As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomPort40Comments = box
        box.ApplyStyleSheetSkin(Me.Page)
        box.ID = "TextBoxCustomPort40Comments"
        CType(box, IAttributeAccessor).SetAttribute("placeholder", "Comments")
        box.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {box, Nothing, 160712, 180, False})
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1090() As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 160892, 1, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort40() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim button As New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonAddAnotherPort40 = button
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.Visible = False
        button.ID = "LinkButtonAddAnotherPort40"
        button.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 160893, 158, False})
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1091() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 161051, 26, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1087() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control1088()
        Dim portBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim spaceLiteral1 As LiteralControl
        Dim commentsBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim spaceLiteral2 As LiteralControl
        Dim addButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        portBox = Me.__BuildControlNumericTextBoxCustomPort40()
        parser.AddParsedSubObject(portBox)
        spaceLiteral1 = Me.__BuildControl__control1089()
        parser.AddParsedSubObject(spaceLiteral1)
        commentsBox = Me.__BuildControlTextBoxCustomPort40Comments()
        parser.AddParsedSubObject(commentsBox)
        spaceLiteral2 = Me.__BuildControl__control1090()
        parser.AddParsedSubObject(spaceLiteral2)
        addButton = Me.__BuildControlLinkButtonAddAnotherPort40()
        parser.AddParsedSubObject(addButton)
        trailingLiteral = Me.__BuildControl__control1091()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 160409, 673, False})
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control1083(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control1084()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control1087()
        __ctrl.Add(valueCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort40() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRCustomPort40 = row
        row.ID = "TRCustomPort40"
        row.Visible = False
        Me.__BuildControl__control1083(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 160082, 1027, False})
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1092() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 161109, 22, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1095() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 161234, 30, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort41() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort41 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCustomPort41"
        label.EnableViewState = False
        label.Text = "Custom Port 41:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 161264, 137, False})
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1096() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 161401, 26, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1094() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control1095()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = Me.__BuildControlLabelCustomPort41()
        parser.AddParsedSubObject(label)
        trailingLiteral = Me.__BuildControl__control1096()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 161212, 220, False})
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1098() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 161481, 30, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort41() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim box As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxCustomPort41 = box
        box.SkinID = "NumericTextBoxUInt"
        box.ApplyStyleSheetSkin(Me.Page)
        box.ID = "NumericTextBoxCustomPort41"
        box.EmptyMessage = "0"
        box.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {box, Nothing, 161511, 249, False})
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1099() As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 161760, 1, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort41Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim box As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomPort41Comments = box
        box.ApplyStyleSheetSkin(Me.Page)
        box.ID = "TextBoxCustomPort41Comments"
        CType(box, IAttributeAccessor).SetAttribute("placeholder", "Comments")
        box.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {box, Nothing, 161761, 180, False})
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1100() As LiteralControl
        Dim literal As New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 161941, 1, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort41() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim button As New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonAddAnotherPort41 = button
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.Visible = False
        button.ID = "LinkButtonAddAnotherPort41"
        button.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 161942, 158, False})
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1101() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 162100, 26, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1097() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control1098()
        Dim portBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim spaceLiteral1 As LiteralControl
        Dim commentsBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim spaceLiteral2 As LiteralControl
        Dim addButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        portBox = Me.__BuildControlNumericTextBoxCustomPort41()
        parser.AddParsedSubObject(portBox)
        spaceLiteral1 = Me.__BuildControl__control1099()
        parser.AddParsedSubObject(spaceLiteral1)
        commentsBox = Me.__BuildControlTextBoxCustomPort41Comments()
        parser.AddParsedSubObject(commentsBox)
        spaceLiteral2 = Me.__BuildControl__control1100()
        parser.AddParsedSubObject(spaceLiteral2)
        addButton = Me.__BuildControlLinkButtonAddAnotherPort41()
        parser.AddParsedSubObject(addButton)
        trailingLiteral = Me.__BuildControl__control1101()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 161458, 673, False})
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control1093(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control1094()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control1097()
        __ctrl.Add(valueCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort41() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRCustomPort41 = row
        row.ID = "TRCustomPort41"
        row.Visible = False
        Me.__BuildControl__control1093(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 161131, 1027, False})
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1102() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 162158, 22, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1105() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 162283, 30, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort42() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort42 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCustomPort42"
        label.EnableViewState = False
        label.Text = "Custom Port 42:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 162313, 137, False})
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1106() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 162450, 26, True})
        Return literal
    End Function

End Class
End Namespace
