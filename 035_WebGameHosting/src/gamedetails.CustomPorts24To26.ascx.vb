' Builds three hidden table rows for custom ports 24, 25 and 26 of the game details user control,
' one control at a time. Each row has a name cell holding a caption label and a value cell holding
' a numeric port box, a comments text box and an "[ Add Another Port ]" link. Control flows top
' down: a row builder creates the HtmlTableRow, stores it in its field and hides it, then calls a
' cell-collection builder, which adds the name cell before the value cell. Each cell builder then
' appends its children in render order through IParserAccessor. Every named control is stored in
' its class field as soon as it exists, so the rest of the class can reach it, and each built
' control goes through __PageInspector_SetTraceData before it is returned.
Imports Web.GameHosting
Imports System
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Objects


Namespace Global.ASP
Partial Class interface_gamehosting_usercontrols_gamedetails_ascx

	Inherits Web.GameHosting.GameDetails

	''' <summary>
	''' Returns the single space between the port 24 comments box and its add link; that space is
	''' the only thing separating the two inline elements in the HTML.
	''' </summary>
	<DebuggerNonUserCode()>
	Private Function __BuildControl__control930() As LiteralControl
		Dim literal As New LiteralControl(" ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 144108, 1, True})
		Return literal
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControlLinkButtonAddAnotherPort24() As SolneZa.SDK.Web.UI.LinkButton
		Dim button As New SolneZa.SDK.Web.UI.LinkButton()
		' The field is assigned before any property is set, so the class holds the same instance
		' that ends up in the cell.
		LinkButtonAddAnotherPort24 = button
		button.SkinID = "LinkButton"
		' Applies the theme skin chosen by SkinID "LinkButton". Visible, ID and Text are set after
		' this call, so they override anything the skin sets for them.
		button.ApplyStyleSheetSkin(Me.Page)
		button.Visible = False
		button.ID = "LinkButtonAddAnotherPort24"
		button.Text = "[ Add Another Port ]"
		Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 144109, 158, False})
		Return button
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control931() As LiteralControl
		' Line break and indentation after the add link, matching the markup's layout before the
		' cell closes.
		Dim literal As New LiteralControl(vbCrLf & "                        ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 144267, 26, True})
		Return literal
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control927() As HtmlTableCell
		Dim cell As New HtmlTableCell("td")
		' HtmlTableCell has no CssClass property, so the class is written as a raw attribute
		' through IAttributeAccessor and rendered as class="FieldValue".
		CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
		Dim leadingLiteral As LiteralControl = __BuildControl__control928()
		Dim portBox As SolneZa.SDK.Web.UI.NumericTextBox
		Dim spaceLiteral1 As LiteralControl
		Dim commentsBox As SolneZa.SDK.Web.UI.TextBox
		Dim spaceLiteral2 As LiteralControl
		Dim addButton As SolneZa.SDK.Web.UI.LinkButton
		Dim trailingLiteral As LiteralControl
		' On an HTML container control, AddParsedSubObject appends to its Controls collection, so
		' each call below places its child after the previous one.
		Dim parser As IParserAccessor = cell
		parser.AddParsedSubObject(leadingLiteral)
		portBox = __BuildControlNumericTextBoxCustomPort24()
		parser.AddParsedSubObject(portBox)
		spaceLiteral1 = __BuildControl__control929()
		parser.AddParsedSubObject(spaceLiteral1)
		commentsBox = __BuildControlTextBoxCustomPort24Comments()
		parser.AddParsedSubObject(commentsBox)
		spaceLiteral2 = __BuildControl__control930()
		parser.AddParsedSubObject(spaceLiteral2)
		addButton = __BuildControlLinkButtonAddAnotherPort24()
		parser.AddParsedSubObject(addButton)
		trailingLiteral = __BuildControl__control931()
		parser.AddParsedSubObject(trailingLiteral)
		' Trace data is recorded for the finished cell before it is handed to the cell-collection
		' builder.
		Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 143625, 673, False})
		Return cell
	End Function

	<DebuggerNonUserCode()>
	Private Sub __BuildControl__control923(ByVal __ctrl As HtmlTableCellCollection)
		Dim nameCell As HtmlTableCell = __BuildControl__control924()
		__ctrl.Add(nameCell)
		Dim valueCell As HtmlTableCell = __BuildControl__control927()
		__ctrl.Add(valueCell)
	End Sub

	<DebuggerNonUserCode()>
	Private Function __BuildControlTRCustomPort24() As HtmlTableRow
		Dim row As New HtmlTableRow()
		TRCustomPort24 = row
		row.ID = "TRCustomPort24"
		' The row starts hidden, which keeps the whole row out of the HTML even though its child
		' controls are still built and stored in their fields.
		row.Visible = False
		__BuildControl__control923(row.Cells)
		Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 143298, 1027, False})
		Return row
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control932() As LiteralControl
		' Line break and indentation that follow a row in the table markup.
		Dim literal As New LiteralControl(vbCrLf & "                    ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 144325, 22, True})
		Return literal
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control935() As LiteralControl
		Dim literal As New LiteralControl(vbCrLf & "                            ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 144450, 30, True})
		Return literal
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControlLabelCustomPort25() As SolneZa.SDK.Web.UI.Label
		Dim label As New SolneZa.SDK.Web.UI.Label()
		LabelCustomPort25 = label
		label.SkinID = "Label"
		' SkinID has to be set before this call for the "Label" skin to be selected; ID, view
		' state and Text set afterwards take precedence over the skin.
		label.ApplyStyleSheetSkin(Me.Page)
		label.ID = "LabelCustomPort25"
		label.EnableViewState = False
		label.Text = "Custom Port 25:"
		Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 144480, 137, False})
		Return label
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control936() As LiteralControl
		Dim literal As New LiteralControl(vbCrLf & "                        ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 144617, 26, True})
		Return literal
	End Function

	''' <summary>
	''' Builds the port 25 name cell: whitespace, caption label, whitespace, with the FieldName
	''' class written as a raw attribute.
	''' </summary>
	<DebuggerNonUserCode()>
	Private Function __BuildControl__control934() As HtmlTableCell
		Dim cell As New HtmlTableCell("td")
		CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
		Dim leadingLiteral As LiteralControl = __BuildControl__control935()
		Dim label As SolneZa.SDK.Web.UI.Label
		Dim trailingLiteral As LiteralControl
		Dim parser As IParserAccessor = cell
		parser.AddParsedSubObject(leadingLiteral)
		label = __BuildControlLabelCustomPort25()
		parser.AddParsedSubObject(label)
		trailingLiteral = __BuildControl__control936()
		parser.AddParsedSubObject(trailingLiteral)
		Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 144428, 220, False})
		Return cell
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control938() As LiteralControl
		Dim literal As New LiteralControl(vbCrLf & "                            ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 144697, 30, True})
		Return literal
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControlNumericTextBoxCustomPort25() As SolneZa.SDK.Web.UI.NumericTextBox
		' Number box for port 25. The "NumericTextBoxUInt" skin is applied before the ID, empty
		' message and tooltip are set, so those three override the skin's values.
		Dim portBox As New SolneZa.SDK.Web.UI.NumericTextBox()
		NumericTextBoxCustomPort25 = portBox
		portBox.SkinID = "NumericTextBoxUInt"
		portBox.ApplyStyleSheetSkin(Me.Page)
		portBox.ID = "NumericTextBoxCustomPort25"
		portBox.EmptyMessage = "0"
		portBox.ToolTip = "Use the custom ports for any additional ports you might need."
		Me.__PageInspector_SetTraceData(New Object() {portBox, Nothing, 144727, 249, False})
		Return portBox
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control939() As LiteralControl
		' Single space between the port 25 number box and its comments box.
		Dim literal As New LiteralControl(" ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 144976, 1, True})
		Return literal
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControlTextBoxCustomPort25Comments() As SolneZa.SDK.Web.UI.TextBox
		Dim commentsBox As New SolneZa.SDK.Web.UI.TextBox()
		TextBoxCustomPort25Comments = commentsBox
		commentsBox.ApplyStyleSheetSkin(Me.Page)
		commentsBox.ID = "TextBoxCustomPort25Comments"
		' The placeholder is written as a plain HTML attribute, so the browser shows "Comments" in
		' the empty box; it is not the box's value and is not posted back.
		CType(commentsBox, IAttributeAccessor).SetAttribute("placeholder", "Comments")
		' The wrapper carries the RadInput class names used by the Telerik input styles, plus
		' MarginRight30.
		commentsBox.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
		Me.__PageInspector_SetTraceData(New Object() {commentsBox, Nothing, 144977, 180, False})
		Return commentsBox
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control940() As LiteralControl
		Dim literal As New LiteralControl(" ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 145157, 1, True})
		Return literal
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControlLinkButtonAddAnotherPort25() As SolneZa.SDK.Web.UI.LinkButton
		Dim button As New SolneZa.SDK.Web.UI.LinkButton()
		LinkButtonAddAnotherPort25 = button
		button.SkinID = "LinkButton"
		button.ApplyStyleSheetSkin(Me.Page)
		button.Visible = False
		button.ID = "LinkButtonAddAnotherPort25"
		button.Text = "[ Add Another Port ]"
		Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 145158, 158, False})
		Return button
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control941() As LiteralControl
		Dim literal As New LiteralControl(vbCrLf & "                        ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 145316, 26, True})
		Return literal
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control937() As HtmlTableCell
		Dim cell As New HtmlTableCell("td")
		CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
		Dim leadingLiteral As LiteralControl = __BuildControl__control938()
		Dim portBox As SolneZa.SDK.Web.UI.NumericTextBox
		Dim spaceLiteral1 As LiteralControl
		Dim commentsBox As SolneZa.SDK.Web.UI.TextBox
		Dim spaceLiteral2 As LiteralControl
		Dim addButton As SolneZa.SDK.Web.UI.LinkButton
		Dim trailingLiteral As LiteralControl
		Dim parser As IParserAccessor = cell
		parser.AddParsedSubObject(leadingLiteral)
		portBox = __BuildControlNumericTextBoxCustomPort25()
		parser.AddParsedSubObject(portBox)
		spaceLiteral1 = __BuildControl__control939()
		parser.AddParsedSubObject(spaceLiteral1)
		commentsBox = __BuildControlTextBoxCustomPort25Comments()
		parser.AddParsedSubObject(commentsBox)
		spaceLiteral2 = __BuildControl__control940()
		parser.AddParsedSubObject(spaceLiteral2)
		addButton = __BuildControlLinkButtonAddAnotherPort25()
		parser.AddParsedSubObject(addButton)
		trailingLiteral = __BuildControl__control941()
		parser.AddParsedSubObject(trailingLiteral)
		Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 144674, 673, False})
		Return cell
	End Function

	<DebuggerNonUserCode()>
	Private Sub __BuildControl__control933(ByVal __ctrl As HtmlTableCellCollection)
		Dim nameCell As HtmlTableCell = __BuildControl__control934()
		__ctrl.Add(nameCell)
		Dim valueCell As HtmlTableCell = __BuildControl__control937()
		__ctrl.Add(valueCell)
	End Sub

	<DebuggerNonUserCode()>
	Private Function __BuildControlTRCustomPort25() As HtmlTableRow
		Dim row As New HtmlTableRow()
		TRCustomPort25 = row
		row.ID = "TRCustomPort25"
		' The row is hidden before its cells are built, so the whole port 25 block starts out
		' absent from the page.
		row.Visible = False
		__BuildControl__control933(row.Cells)
		Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 144347, 1027, False})
		Return row
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control942() As LiteralControl
		Dim literal As New LiteralControl(vbCrLf & "                    ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 145374, 22, True})
		Return literal
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control945() As LiteralControl
		Dim literal As New LiteralControl(vbCrLf & "                            ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 145499, 30, True})
		Return literal
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControlLabelCustomPort26() As SolneZa.SDK.Web.UI.Label
		Dim label As New SolneZa.SDK.Web.UI.Label()
		LabelCustomPort26 = label
		label.SkinID = "Label"
		label.ApplyStyleSheetSkin(Me.Page)
		label.ID = "LabelCustomPort26"
		label.EnableViewState = False
		label.Text = "Custom Port 26:"
		Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 145529, 137, False})
		Return label
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control946() As LiteralControl
		Dim literal As New LiteralControl(vbCrLf & "                        ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 145666, 26, True})
		Return literal
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control944() As HtmlTableCell
		Dim cell As New HtmlTableCell("td")
		CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
		Dim leadingLiteral As LiteralControl = __BuildControl__control945()
		Dim label As SolneZa.SDK.Web.UI.Label
		Dim trailingLiteral As LiteralControl
		Dim parser As IParserAccessor = cell
		parser.AddParsedSubObject(leadingLiteral)
		label = __BuildControlLabelCustomPort26()
		parser.AddParsedSubObject(label)
		trailingLiteral = __BuildControl__control946()
		parser.AddParsedSubObject(trailingLiteral)
		Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 145477, 220, False})
		Return cell
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control948() As LiteralControl
		Dim literal As New LiteralControl(vbCrLf & "                            ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 145746, 30, True})
		Return literal
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControlNumericTextBoxCustomPort26() As SolneZa.SDK.Web.UI.NumericTextBox
		Dim portBox As New SolneZa.SDK.Web.UI.NumericTextBox()
		NumericTextBoxCustomPort26 = portBox
		portBox.SkinID = "NumericTextBoxUInt"
		portBox.ApplyStyleSheetSkin(Me.Page)
		portBox.ID = "NumericTextBoxCustomPort26"
		portBox.EmptyMessage = "0"
		portBox.ToolTip = "Use the custom ports for any additional ports you might need."
		Me.__PageInspector_SetTraceData(New Object() {portBox, Nothing, 145776, 249, False})
		Return portBox
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control949() As LiteralControl
		Dim literal As New LiteralControl(" ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 146025, 1, True})
		Return literal
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControlTextBoxCustomPort26Comments() As SolneZa.SDK.Web.UI.TextBox
		Dim commentsBox As New SolneZa.SDK.Web.UI.TextBox()
		TextBoxCustomPort26Comments = commentsBox
		commentsBox.ApplyStyleSheetSkin(Me.Page)
		commentsBox.ID = "TextBoxCustomPort26Comments"
		CType(commentsBox, IAttributeAccessor).SetAttribute("placeholder", "Comments")
		commentsBox.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
		Me.__PageInspector_SetTraceData(New Object() {commentsBox, Nothing, 146026, 180, False})
		Return commentsBox
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control950() As LiteralControl
		Dim literal As New LiteralControl(" ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 146206, 1, True})
		Return literal
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControlLinkButtonAddAnotherPort26() As SolneZa.SDK.Web.UI.LinkButton
		Dim button As New SolneZa.SDK.Web.UI.LinkButton()
		LinkButtonAddAnotherPort26 = button
		button.SkinID = "LinkButton"
		button.ApplyStyleSheetSkin(Me.Page)
		button.Visible = False
		button.ID = "LinkButtonAddAnotherPort26"
		button.Text = "[ Add Another Port ]"
		Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 146207, 158, False})
		Return button
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control951() As LiteralControl
		Dim literal As New LiteralControl(vbCrLf & "                        ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 146365, 26, True})
		Return literal
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control947() As HtmlTableCell
		Dim cell As New HtmlTableCell("td")
		CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
		Dim leadingLiteral As LiteralControl = __BuildControl__control948()
		Dim portBox As SolneZa.SDK.Web.UI.NumericTextBox
		Dim spaceLiteral1 As LiteralControl
		Dim commentsBox As SolneZa.SDK.Web.UI.TextBox
		Dim spaceLiteral2 As LiteralControl
		Dim addButton As SolneZa.SDK.Web.UI.LinkButton
		Dim trailingLiteral As LiteralControl
		Dim parser As IParserAccessor = cell
		parser.AddParsedSubObject(leadingLiteral)
		portBox = __BuildControlNumericTextBoxCustomPort26()
		parser.AddParsedSubObject(portBox)
		spaceLiteral1 = __BuildControl__control949()
		parser.AddParsedSubObject(spaceLiteral1)
		commentsBox = __BuildControlTextBoxCustomPort26Comments()
		parser.AddParsedSubObject(commentsBox)
		spaceLiteral2 = __BuildControl__control950()
		parser.AddParsedSubObject(spaceLiteral2)
		addButton = __BuildControlLinkButtonAddAnotherPort26()
		parser.AddParsedSubObject(addButton)
		trailingLiteral = __BuildControl__control951()
		parser.AddParsedSubObject(trailingLiteral)
		Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 145723, 673, False})
		Return cell
	End Function

	<DebuggerNonUserCode()>
	Private Sub __BuildControl__control943(ByVal __ctrl As HtmlTableCellCollection)
		Dim nameCell As HtmlTableCell = __BuildControl__control944()
		__ctrl.Add(nameCell)
		Dim valueCell As HtmlTableCell = __BuildControl__control947()
		__ctrl.Add(valueCell)
	End Sub

	<DebuggerNonUserCode()>
	Private Function __BuildControlTRCustomPort26() As HtmlTableRow
		Dim row As New HtmlTableRow()
		TRCustomPort26 = row
		row.ID = "TRCustomPort26"
		' As with the other port rows, the row starts hidden and none of its cells render until
		' Visible is set to True.
		row.Visible = False
		__BuildControl__control943(row.Cells)
		Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 145396, 1027, False})
		Return row
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control952() As LiteralControl
		Dim literal As New LiteralControl(vbCrLf & "                    ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 146423, 22, True})
		Return literal
	End Function

	<DebuggerNonUserCode()>
	Private Function __BuildControl__control955() As LiteralControl
		Dim literal As New LiteralControl(vbCrLf & "                            ")
		Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 146548, 30, True})
		Return literal
	End Function

End Class
End Namespace
