Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
	Inherits Global.Web.GameHosting.GameDetails

	'''<summary>
	'''TRServiceCustomPort14 control.
	'''</summary>
	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControlTRServiceCustomPort14() As Global.System.Web.UI.HtmlControls.HtmlTableRow
		Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
		ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
		Me.TRServiceCustomPort14 = ctrl
		ctrl.ID = "TRServiceCustomPort14"
		ctrl.Visible = false
		
		Me.__BuildControl__control209(ctrl.Cells)
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 33539, 981, false})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Sub __BuildControl__control209(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
		Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlTableCell
		__ctrl1 = Me.__BuildControl__control210
		__ctrl.Add(__ctrl1)
		__ctrl1 = Me.__BuildControl__control213
		__ctrl.Add(__ctrl1)
	End Sub

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control218() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34520, 26, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control221() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34660, 34, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControlLabelServiceCustomPort15() As Global.SolneZa.SDK.Web.UI.Label
		Dim ctrl As Global.SolneZa.SDK.Web.UI.Label
		ctrl = New Global.SolneZa.SDK.Web.UI.Label
		Me.LabelServiceCustomPort15 = ctrl
		ctrl.SkinID = "Label"
		ctrl.ApplyStyleSheetSkin(Me.Page)
		ctrl.ID = "LabelServiceCustomPort15"
		ctrl.EnableViewState = false
		
		ctrl.Text = "Custom Port 15:"
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34694, 144, false})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control222() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34838, 30, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control220() As Global.System.Web.UI.HtmlControls.HtmlTableCell
		Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
		ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
		
		CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
		
		Dim __parser As Global.System.Web.UI.IParserAccessor
		__parser = ctrl
		
		Dim __ctrl As Global.System.Web.UI.Control
		__ctrl = Me.__BuildControl__control221
		__parser.AddParsedSubObject(__ctrl)
		
		__ctrl = Me.__BuildControlLabelServiceCustomPort15
		__parser.AddParsedSubObject(__ctrl)
		
		__ctrl = Me.__BuildControl__control222
		__parser.AddParsedSubObject(__ctrl)
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34638, 235, false})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Sub __BuildControl__control219(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
		Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlTableCell
		__ctrl1 = Me.__BuildControl__control220
		__ctrl.Add(__ctrl1)
		__ctrl1 = Me.__BuildControl__control223
		__ctrl.Add(__ctrl1)
	End Sub

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control224() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34926, 34, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Sub __BuildControl__control225(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
		__ctrl.AllowRounding = true
	End Sub

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControlNumericTextBoxServiceCustomPort15() As Global.SolneZa.SDK.Web.UI.NumericTextBox
		Dim ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
		ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox
		Me.NumericTextBoxServiceCustomPort15 = ctrl
		ctrl.SkinID = "NumericTextBoxUInt"
		ctrl.ApplyStyleSheetSkin(Me.Page)
		ctrl.ID = "NumericTextBoxServiceCustomPort15"
		ctrl.EmptyMessage = "0"
		ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
		
		Me.__BuildControl__control225(ctrl.NumberFormat)
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34960, 335, false})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control226() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35295, 34, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControlLinkButtonCheckCustomPort15() As Global.SolneZa.SDK.Web.UI.LinkButton
		Dim ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
		ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton
		Me.LinkButtonCheckCustomPort15 = ctrl
		ctrl.SkinID = "LinkButton"
		ctrl.ApplyStyleSheetSkin(Me.Page)
		ctrl.ID = "LinkButtonCheckCustomPort15"
		ctrl.Text = "[ Check ]"
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35329, 132, false})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control227() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35461, 30, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control223() As Global.System.Web.UI.HtmlControls.HtmlTableCell
		Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
		ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
		
		CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
		
		Dim __parser As Global.System.Web.UI.IParserAccessor
		__parser = ctrl
		
		Dim __ctrl As Global.System.Web.UI.Control
		__ctrl = Me.__BuildControl__control224
		__parser.AddParsedSubObject(__ctrl)
		
		__ctrl = Me.__BuildControlNumericTextBoxServiceCustomPort15
		__parser.AddParsedSubObject(__ctrl)
		
		__ctrl = Me.__BuildControl__control226
		__parser.AddParsedSubObject(__ctrl)
		
		__ctrl = Me.__BuildControlLinkButtonCheckCustomPort15
		__parser.AddParsedSubObject(__ctrl)
		
		__ctrl = Me.__BuildControl__control227
		__parser.AddParsedSubObject(__ctrl)
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34903, 593, false})
		Return ctrl
	End Function

	'''<summary>
	'''TRServiceCustomPort15 control.
	'''</summary>
	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControlTRServiceCustomPort15() As Global.System.Web.UI.HtmlControls.HtmlTableRow
		Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
		ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
		Me.TRServiceCustomPort15 = ctrl
		ctrl.ID = "TRServiceCustomPort15"
		ctrl.Visible = false
		
		Me.__BuildControl__control219(ctrl.Cells)
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34546, 981, false})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control228() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35527, 26, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control231() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35667, 34, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControlLabelServiceCustomPort16() As Global.SolneZa.SDK.Web.UI.Label
		Dim ctrl As Global.SolneZa.SDK.Web.UI.Label
		ctrl = New Global.SolneZa.SDK.Web.UI.Label
		Me.LabelServiceCustomPort16 = ctrl
		ctrl.SkinID = "Label"
		ctrl.ApplyStyleSheetSkin(Me.Page)
		ctrl.ID = "LabelServiceCustomPort16"
		ctrl.EnableViewState = false
		
		ctrl.Text = "Custom Port 16:"
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35701, 144, false})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control232() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35845, 30, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control230() As Global.System.Web.UI.HtmlControls.HtmlTableCell
		Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
		ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
		
		CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
		
		Dim __parser As Global.System.Web.UI.IParserAccessor
		__parser = ctrl
		
		Dim __ctrl As Global.System.Web.UI.Control
		__ctrl = Me.__BuildControl__control231
		__parser.AddParsedSubObject(__ctrl)
		
		__ctrl = Me.__BuildControlLabelServiceCustomPort16
		__parser.AddParsedSubObject(__ctrl)
		
		__ctrl = Me.__BuildControl__control232
		__parser.AddParsedSubObject(__ctrl)
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35645, 235, false})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control234() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35933, 34, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Sub __BuildControl__control235(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
		__ctrl.AllowRounding = true
	End Sub

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControlNumericTextBoxServiceCustomPort16() As Global.SolneZa.SDK.Web.UI.NumericTextBox
		Dim ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
		ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox
		Me.NumericTextBoxServiceCustomPort16 = ctrl
		ctrl.SkinID = "NumericTextBoxUInt"
		ctrl.ApplyStyleSheetSkin(Me.Page)
		ctrl.ID = "NumericTextBoxServiceCustomPort16"
		ctrl.EmptyMessage = "0"
		ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
		
		Me.__BuildControl__control235(ctrl.NumberFormat)
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35967, 335, false})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control236() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36302, 34, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControlLinkButtonCheckCustomPort16() As Global.SolneZa.SDK.Web.UI.LinkButton
		Dim ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
		ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton
		Me.LinkButtonCheckCustomPort16 = ctrl
		ctrl.SkinID = "LinkButton"
		ctrl.ApplyStyleSheetSkin(Me.Page)
		ctrl.ID = "LinkButtonCheckCustomPort16"
		ctrl.Text = "[ Check ]"
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36336, 132, false})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control237() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36468, 30, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control233() As Global.System.Web.UI.HtmlControls.HtmlTableCell
		Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
		ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
		
		CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
		
		Dim __parser As Global.System.Web.UI.IParserAccessor
		__parser = ctrl
		
		Dim __ctrl As Global.System.Web.UI.Control
		__ctrl = Me.__BuildControl__control234
		__parser.AddParsedSubObject(__ctrl)
		
		__ctrl = Me.__BuildControlNumericTextBoxServiceCustomPort16
		__parser.AddParsedSubObject(__ctrl)
		
		__ctrl = Me.__BuildControl__control236
		__parser.AddParsedSubObject(__ctrl)
		
		__ctrl = Me.__BuildControlLinkButtonCheckCustomPort16
		__parser.AddParsedSubObject(__ctrl)
		
		__ctrl = Me.__BuildControl__control237
		__parser.AddParsedSubObject(__ctrl)
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35910, 593, false})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Sub __BuildControl__control229(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
		Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlTableCell
		__ctrl1 = Me.__BuildControl__control230
		__ctrl.Add(__ctrl1)
		__ctrl1 = Me.__BuildControl__control233
		__ctrl.Add(__ctrl1)
	End Sub

	'''<summary>
	'''TRServiceCustomPort16 control.
	'''</summary>
	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControlTRServiceCustomPort16() As Global.System.Web.UI.HtmlControls.HtmlTableRow
		Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
		ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
		Me.TRServiceCustomPort16 = ctrl
		ctrl.ID = "TRServiceCustomPort16"
		ctrl.Visible = false
		
		Me.__BuildControl__control229(ctrl.Cells)
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35553, 981, false})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control238() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36534, 26, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control241() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36674, 34, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControlLabelServiceCustomPort17() As Global.SolneZa.SDK.Web.UI.Label
		Dim ctrl As Global.SolneZa.SDK.Web.UI.Label
		ctrl = New Global.SolneZa.SDK.Web.UI.Label
		Me.LabelServiceCustomPort17 = ctrl
		ctrl.SkinID = "Label"
		ctrl.ApplyStyleSheetSkin(Me.Page)
		ctrl.ID = "LabelServiceCustomPort17"
		ctrl.EnableViewState = false
		
		ctrl.Text = "Custom Port 17:"
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36708, 144, false})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control242() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36852, 30, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control240() As Global.System.Web.UI.HtmlControls.HtmlTableCell
		Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
		ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
		
		CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
		
		Dim __parser As Global.System.Web.UI.IParserAccessor
		__parser = ctrl
		
		Dim __ctrl As Global.System.Web.UI.Control
		__ctrl = Me.__BuildControl__control241
		__parser.AddParsedSubObject(__ctrl)
		
		__ctrl = Me.__BuildControlLabelServiceCustomPort17
		__parser.AddParsedSubObject(__ctrl)
		
		__ctrl = Me.__BuildControl__control242
		__parser.AddParsedSubObject(__ctrl)
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36652, 235, false})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control244() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36940, 34, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Sub __BuildControl__control245(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
		__ctrl.AllowRounding = true
	End Sub

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControlNumericTextBoxServiceCustomPort17() As Global.SolneZa.SDK.Web.UI.NumericTextBox
		Dim ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
		ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox
		Me.NumericTextBoxServiceCustomPort17 = ctrl
		ctrl.SkinID = "NumericTextBoxUInt"
		ctrl.ApplyStyleSheetSkin(Me.Page)
		ctrl.ID = "NumericTextBoxServiceCustomPort17"
		ctrl.EmptyMessage = "0"
		ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
		
		Me.__BuildControl__control245(ctrl.NumberFormat)
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36974, 335, false})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control246() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 37309, 34, true})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControlLinkButtonCheckCustomPort17() As Global.SolneZa.SDK.Web.UI.LinkButton
		Dim ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
		ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton
		Me.LinkButtonCheckCustomPort17 = ctrl
		ctrl.SkinID = "LinkButton"
		ctrl.ApplyStyleSheetSkin(Me.Page)
		ctrl.ID = "LinkButtonCheckCustomPort17"
		ctrl.Text = "[ Check ]"
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 37343, 132, false})
		Return ctrl
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function __BuildControl__control247() As Global.System.Web.UI.LiteralControl
		Dim ctrl As Global.System.Web.UI.LiteralControl
		ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
		
		Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 37475, 30, true})
		Return ctrl
	End Function

End Class
End Namespace
