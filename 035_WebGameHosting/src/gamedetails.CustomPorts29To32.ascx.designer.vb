Option Strict On
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort29() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonAddAnotherPort29 = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Visible = False
        ctrl.ID = "LinkButtonAddAnotherPort29"
        ctrl.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 149354, 158, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control981() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 149512, 26, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control977() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control978()
        Dim portBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim spaceLiteral1 As Global.System.Web.UI.LiteralControl
        Dim commentsBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim spaceLiteral2 As Global.System.Web.UI.LiteralControl
        Dim addLink As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        portBox = Me.__BuildControlNumericTextBoxCustomPort29()
        parser.AddParsedSubObject(portBox)
        spaceLiteral1 = Me.__BuildControl__control979()
        parser.AddParsedSubObject(spaceLiteral1)
        commentsBox = Me.__BuildControlTextBoxCustomPort29Comments()
        parser.AddParsedSubObject(commentsBox)
        spaceLiteral2 = Me.__BuildControl__control980()
        parser.AddParsedSubObject(spaceLiteral2)
        addLink = Me.__BuildControlLinkButtonAddAnotherPort29()
        parser.AddParsedSubObject(addLink)
        trailingLiteral = Me.__BuildControl__control981()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 148870, 673, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control973(ByVal cells As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control974()
        cells.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control977()
        cells.Add(valueCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort29() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRCustomPort29 = ctrl
        ctrl.ID = "TRCustomPort29"
        ctrl.Visible = False
        Me.__BuildControl__control973(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 148543, 1027, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control982() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 149570, 22, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control985() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 149695, 30, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort30() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort30 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCustomPort30"
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 30:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 149725, 137, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control986() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 149862, 26, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control984() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control985()
        Dim portLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        portLabel = Me.__BuildControlLabelCustomPort30()
        parser.AddParsedSubObject(portLabel)
        trailingLiteral = Me.__BuildControl__control986()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 149673, 220, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control988() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 149942, 30, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort30() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxCustomPort30 = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxCustomPort30"
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 149972, 249, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control989() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 150221, 1, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort30Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomPort30Comments = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxCustomPort30Comments"
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 150222, 180, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control990() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 150402, 1, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort30() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonAddAnotherPort30 = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Visible = False
        ctrl.ID = "LinkButtonAddAnotherPort30"
        ctrl.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 150403, 158, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control991() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 150561, 26, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control987() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control988()
        Dim portBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim spaceLiteral1 As Global.System.Web.UI.LiteralControl
        Dim commentsBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim spaceLiteral2 As Global.System.Web.UI.LiteralControl
        Dim addLink As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        portBox = Me.__BuildControlNumericTextBoxCustomPort30()
        parser.AddParsedSubObject(portBox)
        spaceLiteral1 = Me.__BuildControl__control989()
        parser.AddParsedSubObject(spaceLiteral1)
        commentsBox = Me.__BuildControlTextBoxCustomPort30Comments()
        parser.AddParsedSubObject(commentsBox)
        spaceLiteral2 = Me.__BuildControl__control990()
        parser.AddParsedSubObject(spaceLiteral2)
        addLink = Me.__BuildControlLinkButtonAddAnotherPort30()
        parser.AddParsedSubObject(addLink)
        trailingLiteral = Me.__BuildControl__control991()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 149919, 673, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control983(ByVal cells As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control984()
        cells.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control987()
        cells.Add(valueCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort30() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRCustomPort30 = ctrl
        ctrl.ID = "TRCustomPort30"
        ctrl.Visible = False
        Me.__BuildControl__control983(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 149592, 1027, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control992() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 150619, 22, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control995() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 150744, 30, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort31() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort31 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCustomPort31"
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 31:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 150774, 137, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control996() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 150911, 26, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control994() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control995()
        Dim portLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        portLabel = Me.__BuildControlLabelCustomPort31()
        parser.AddParsedSubObject(portLabel)
        trailingLiteral = Me.__BuildControl__control996()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 150722, 220, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control998() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 150991, 30, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort31() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxCustomPort31 = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxCustomPort31"
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 151021, 249, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control999() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 151270, 1, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort31Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomPort31Comments = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxCustomPort31Comments"
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 151271, 180, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1000() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 151451, 1, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort31() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonAddAnotherPort31 = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Visible = False
        ctrl.ID = "LinkButtonAddAnotherPort31"
        ctrl.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 151452, 158, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1001() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 151610, 26, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control997() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control998()
        Dim portBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim spaceLiteral1 As Global.System.Web.UI.LiteralControl
        Dim commentsBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim spaceLiteral2 As Global.System.Web.UI.LiteralControl
        Dim addLink As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingLiteral)
        portBox = Me.__BuildControlNumericTextBoxCustomPort31()
        parser.AddParsedSubObject(portBox)
        spaceLiteral1 = Me.__BuildControl__control999()
        parser.AddParsedSubObject(spaceLiteral1)
        commentsBox = Me.__BuildControlTextBoxCustomPort31Comments()
        parser.AddParsedSubObject(commentsBox)
        spaceLiteral2 = Me.__BuildControl__control1000()
        parser.AddParsedSubObject(spaceLiteral2)
        addLink = Me.__BuildControlLinkButtonAddAnotherPort31()
        parser.AddParsedSubObject(addLink)
        trailingLiteral = Me.__BuildControl__control1001()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 150968, 673, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control993(ByVal cells As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control994()
        cells.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control997()
        cells.Add(valueCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort31() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRCustomPort31 = ctrl
        ctrl.ID = "TRCustomPort31"
        ctrl.Visible = False
        Me.__BuildControl__control993(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 150641, 1027, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1002() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 151668, 22, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1005() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 151793, 30, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort32() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort32 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCustomPort32"
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 32:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 151823, 137, False})
        Return ctrl
    End Function

End Class
End Namespace
