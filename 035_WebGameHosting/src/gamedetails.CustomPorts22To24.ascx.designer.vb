Option Strict On
Option Explicit On

Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control905() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 141303, 30, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort22() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort22 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomPort22"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 22:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 141333, 137, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control906() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 141470, 26, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control904() As HtmlTableCell
        Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control905()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(leadingLiteral)
        Dim label As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelCustomPort22()
        __parser.AddParsedSubObject(label)
        Dim trailingLiteral As LiteralControl = Me.__BuildControl__control906()
        __parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 141281, 220, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control908() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 141550, 30, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort22() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxCustomPort22 = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxCustomPort22"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 141580, 249, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control909() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 141829, 1, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort22Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomPort22Comments = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomPort22Comments"
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Comments")
        __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 141830, 180, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control910() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 142010, 1, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort22() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonAddAnotherPort22 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.Visible = False
        __ctrl.ID = "LinkButtonAddAnotherPort22"
        __ctrl.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 142011, 158, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control911() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 142169, 26, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control907() As HtmlTableCell
        Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control908()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(leadingLiteral)
        Dim portBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxCustomPort22()
        __parser.AddParsedSubObject(portBox)
        Dim firstSpace As LiteralControl = Me.__BuildControl__control909()
        __parser.AddParsedSubObject(firstSpace)
        Dim commentsBox As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxCustomPort22Comments()
        __parser.AddParsedSubObject(commentsBox)
        Dim secondSpace As LiteralControl = Me.__BuildControl__control910()
        __parser.AddParsedSubObject(secondSpace)
        Dim addPortButton As Global.SolneZa.SDK.Web.UI.LinkButton = Me.__BuildControlLinkButtonAddAnotherPort22()
        __parser.AddParsedSubObject(addPortButton)
        Dim trailingLiteral As LiteralControl = Me.__BuildControl__control911()
        __parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 141527, 673, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control903(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control904()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control907()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort22() As HtmlTableRow
        Dim __ctrl As HtmlTableRow = New HtmlTableRow()
        Me.TRCustomPort22 = __ctrl
        __ctrl.ID = "TRCustomPort22"
        __ctrl.Visible = False
        Me.__BuildControl__control903(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 141200, 1027, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control912() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 142227, 22, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control915() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 142352, 30, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort23() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort23 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomPort23"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 23:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 142382, 137, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control916() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 142519, 26, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control914() As HtmlTableCell
        Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control915()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(leadingLiteral)
        Dim label As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelCustomPort23()
        __parser.AddParsedSubObject(label)
        Dim trailingLiteral As LiteralControl = Me.__BuildControl__control916()
        __parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 142330, 220, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control918() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 142599, 30, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort23() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxCustomPort23 = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxCustomPort23"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 142629, 249, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control919() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 142878, 1, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort23Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomPort23Comments = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomPort23Comments"
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Comments")
        __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 142879, 180, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control920() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 143059, 1, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort23() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonAddAnotherPort23 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.Visible = False
        __ctrl.ID = "LinkButtonAddAnotherPort23"
        __ctrl.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 143060, 158, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control921() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 143218, 26, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control917() As HtmlTableCell
        Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control918()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(leadingLiteral)
        Dim portBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxCustomPort23()
        __parser.AddParsedSubObject(portBox)
        Dim firstSpace As LiteralControl = Me.__BuildControl__control919()
        __parser.AddParsedSubObject(firstSpace)
        Dim commentsBox As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxCustomPort23Comments()
        __parser.AddParsedSubObject(commentsBox)
        Dim secondSpace As LiteralControl = Me.__BuildControl__control920()
        __parser.AddParsedSubObject(secondSpace)
        Dim addPortButton As Global.SolneZa.SDK.Web.UI.LinkButton = Me.__BuildControlLinkButtonAddAnotherPort23()
        __parser.AddParsedSubObject(addPortButton)
        Dim trailingLiteral As LiteralControl = Me.__BuildControl__control921()
        __parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 142576, 673, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control913(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control914()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control917()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort23() As HtmlTableRow
        Dim __ctrl As HtmlTableRow = New HtmlTableRow()
        Me.TRCustomPort23 = __ctrl
        __ctrl.ID = "TRCustomPort23"
        __ctrl.Visible = False
        Me.__BuildControl__control913(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 142249, 1027, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control922() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 143276, 22, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control925() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 143401, 30, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort24() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort24 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomPort24"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 24:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 143431, 137, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control926() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 143568, 26, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control924() As HtmlTableCell
        Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control925()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(leadingLiteral)
        Dim label As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelCustomPort24()
        __parser.AddParsedSubObject(label)
        Dim trailingLiteral As LiteralControl = Me.__BuildControl__control926()
        __parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 143379, 220, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control928() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 143648, 30, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort24() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxCustomPort24 = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxCustomPort24"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 143678, 249, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control929() As LiteralControl
        Dim __ctrl As LiteralControl = New LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 143927, 1, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort24Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomPort24Comments = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomPort24Comments"
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Comments")
        __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 143928, 180, False})
        Return __ctrl
    End Function

End Class
End Namespace
