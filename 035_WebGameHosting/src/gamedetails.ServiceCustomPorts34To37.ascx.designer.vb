Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    Private Sub __BuildControl__control409(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ctrl = Me.__BuildControl__control410()
        __ctrl.Add(ctrl)
        ctrl = Me.__BuildControl__control413()
        __ctrl.Add(ctrl)
    End Sub

    Private Function __BuildControlTRServiceCustomPort34() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRServiceCustomPort34 = __ctrl
        __ctrl.ID = "TRServiceCustomPort34"
        __ctrl.Visible = False
        Me.__BuildControl__control409(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 53679, 981, False})
        Return __ctrl
    End Function

    Private Function __BuildControl__control418() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 54660, 26, True})
        Return __ctrl
    End Function

    Private Function __BuildControl__control421() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 54800, 34, True})
        Return __ctrl
    End Function

    Private Function __BuildControlLabelServiceCustomPort35() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelServiceCustomPort35 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelServiceCustomPort35"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 35:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 54834, 144, False})
        Return __ctrl
    End Function

    Private Function __BuildControl__control422() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 54978, 30, True})
        Return __ctrl
    End Function

    Private Function __BuildControl__control420() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control421()
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlLabelServiceCustomPort35()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control422()
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 54778, 235, False})
        Return __ctrl
    End Function

    Private Function __BuildControl__control424() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 55066, 34, True})
        Return __ctrl
    End Function

    Private Sub __BuildControl__control425(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    Private Function __BuildControlNumericTextBoxServiceCustomPort35() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxServiceCustomPort35 = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxServiceCustomPort35"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__BuildControl__control425(__ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 55100, 335, False})
        Return __ctrl
    End Function

    Private Function __BuildControl__control426() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 55435, 34, True})
        Return __ctrl
    End Function

    Private Function __BuildControlLinkButtonCheckCustomPort35() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonCheckCustomPort35 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonCheckCustomPort35"
        __ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 55469, 132, False})
        Return __ctrl
    End Function

    Private Function __BuildControl__control427() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 55601, 30, True})
        Return __ctrl
    End Function

    Private Function __BuildControl__control423() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control424()
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl5 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlNumericTextBoxServiceCustomPort35()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control426()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlLinkButtonCheckCustomPort35()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControl__control427()
        __parser.AddParsedSubObject(__ctrl5)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 55043, 593, False})
        Return __ctrl
    End Function

    Private Sub __BuildControl__control419(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ctrl = Me.__BuildControl__control420()
        __ctrl.Add(ctrl)
        ctrl = Me.__BuildControl__control423()
        __ctrl.Add(ctrl)
    End Sub

    Private Function __BuildControlTRServiceCustomPort35() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRServiceCustomPort35 = __ctrl
        __ctrl.ID = "TRServiceCustomPort35"
        __ctrl.Visible = False
        Me.__BuildControl__control419(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 54686, 981, False})
        Return __ctrl
    End Function

    Private Function __BuildControl__control428() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 55667, 26, True})
        Return __ctrl
    End Function

    Private Function __BuildControl__control431() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 55807, 34, True})
        Return __ctrl
    End Function

    Private Function __BuildControlLabelServiceCustomPort36() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelServiceCustomPort36 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelServiceCustomPort36"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 36:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 55841, 144, False})
        Return __ctrl
    End Function

    Private Function __BuildControl__control432() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 55985, 30, True})
        Return __ctrl
    End Function

    Private Function __BuildControl__control430() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control431()
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlLabelServiceCustomPort36()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control432()
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 55785, 235, False})
        Return __ctrl
    End Function

    Private Function __BuildControl__control434() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 56073, 34, True})
        Return __ctrl
    End Function

    Private Sub __BuildControl__control435(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    Private Function __BuildControlNumericTextBoxServiceCustomPort36() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxServiceCustomPort36 = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxServiceCustomPort36"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__BuildControl__control435(__ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 56107, 335, False})
        Return __ctrl
    End Function

    Private Function __BuildControl__control436() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 56442, 34, True})
        Return __ctrl
    End Function

    Private Function __BuildControlLinkButtonCheckCustomPort36() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonCheckCustomPort36 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonCheckCustomPort36"
        __ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 56476, 132, False})
        Return __ctrl
    End Function

    Private Function __BuildControl__control437() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 56608, 30, True})
        Return __ctrl
    End Function

    Private Function __BuildControl__control433() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control434()
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl5 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlNumericTextBoxServiceCustomPort36()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control436()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlLinkButtonCheckCustomPort36()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControl__control437()
        __parser.AddParsedSubObject(__ctrl5)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 56050, 593, False})
        Return __ctrl
    End Function

    Private Sub __BuildControl__control429(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ctrl = Me.__BuildControl__control430()
        __ctrl.Add(ctrl)
        ctrl = Me.__BuildControl__control433()
        __ctrl.Add(ctrl)
    End Sub

    Private Function __BuildControlTRServiceCustomPort36() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRServiceCustomPort36 = __ctrl
        __ctrl.ID = "TRServiceCustomPort36"
        __ctrl.Visible = False
        Me.__BuildControl__control429(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 55693, 981, False})
        Return __ctrl
    End Function

    Private Function __BuildControl__control438() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 56674, 26, True})
        Return __ctrl
    End Function

    Private Function __BuildControl__control441() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 56814, 34, True})
        Return __ctrl
    End Function

    Private Function __BuildControlLabelServiceCustomPort37() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelServiceCustomPort37 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelServiceCustomPort37"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 37:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 56848, 144, False})
        Return __ctrl
    End Function

    Private Function __BuildControl__control442() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 56992, 30, True})
        Return __ctrl
    End Function

    Private Function __BuildControl__control440() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control441()
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlLabelServiceCustomPort37()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control442()
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 56792, 235, False})
        Return __ctrl
    End Function

    Private Function __BuildControl__control444() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 57080, 34, True})
        Return __ctrl
    End Function

    Private Sub __BuildControl__control445(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    Private Function __BuildControlNumericTextBoxServiceCustomPort37() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxServiceCustomPort37 = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxServiceCustomPort37"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__BuildControl__control445(__ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 57114, 335, False})
        Return __ctrl
    End Function

    Private Function __BuildControl__control446() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 57449, 34, True})
        Return __ctrl
    End Function

    Private Function __BuildControlLinkButtonCheckCustomPort37() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonCheckCustomPort37 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonCheckCustomPort37"
        __ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 57483, 132, False})
        Return __ctrl
    End Function

    Private Function __BuildControl__control447() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 57615, 30, True})
        Return __ctrl
    End Function

End Class
End Namespace
