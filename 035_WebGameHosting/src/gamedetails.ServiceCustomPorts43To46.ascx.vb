' Builds part of a details form as a tree of server controls, one table row per custom port: a
' name cell holding a label and a value cell holding a numeric text box and a "[ Check ]" link
' button, with whitespace literals around them. The code builds the value cell for port 43, the
' full rows for ports 44 and 45, and the label for port 46. Each row builder creates the row,
' hides it, and hands its Cells collection to a helper that adds the two cells in order. Each cell
' builder calls one builder per child and appends the results through
' IParserAccessor.AddParsedSubObject, so call order is render order. Each named control is stored
' in the member of the same name before it is configured, and each Function builder ends by
' passing its control to __PageInspector_SetTraceData.
Imports Web.GameHosting
Namespace Global.ASP
    Partial Class interface_gamehosting_usercontrols_gamedetails_ascx
        Inherits Global.Web.GameHosting.GameDetails

        ''' <summary>
        ''' Builds port 43's numeric text box. SkinID must be set before ApplyStyleSheetSkin because
        ''' it selects which skin is applied. Properties set after that call override the skin's
        ''' values, so the EmptyMessage and ToolTip here win over anything the NumericTextBoxUInt
        ''' skin sets. DebuggerNonUserCode makes the debugger step over the method by default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlNumericTextBoxServiceCustomPort43() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim __ctrl As New SolneZa.SDK.Web.UI.NumericTextBox
            ' Storing the instance in the member first is what lets the rest of the class read the
            ' entered port and toggle this box; without it the member would not refer to the box
            ' that renders.
            Me.NumericTextBoxServiceCustomPort43 = __ctrl
            __ctrl.SkinID = "NumericTextBoxUInt"
            __ctrl.ApplyStyleSheetSkin(Page)
            ' Postback data is matched to a control by its unique ID, built from this ID inside
            ' the user control's naming container. The ID must stay unique there and identical
            ' across requests, or the entered value is not restored into the box after a postback.
            __ctrl.ID = "NumericTextBoxServiceCustomPort43"
            ' EmptyMessage is only text displayed while the box has no value. A blank box
            ' therefore shows 0 without holding 0, and code reading the port has to handle the
            ' empty case itself.
            __ctrl.EmptyMessage = "0"
            __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
            ' __BuildControl__control505 is given the box's own NumberFormat settings object, so
            ' any change it makes applies to this box alone.
            Me.__BuildControl__control505(__ctrl.NumberFormat)
            ' The trace array carries the control, Nothing, two fixed numbers and a flag. Named
            ' controls and cells pass False here, while the whitespace literals pass True.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 63156, 335, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Holds a line break plus indentation. A LiteralControl renders its text verbatim, so the
        ''' HTML between the text box and the link button keeps the markup's layout.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control506() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 63491, 34, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds port 43's check link button, skin first and then ID and text, so "[ Check ]"
        ''' replaces any text from the LinkButton skin. No Click handler or command is attached in
        ''' this method, so a click only has an effect through handlers wired outside it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLinkButtonCheckCustomPort43() As SolneZa.SDK.Web.UI.LinkButton
            Dim __ctrl As New SolneZa.SDK.Web.UI.LinkButton
            Me.LinkButtonCheckCustomPort43 = __ctrl
            __ctrl.SkinID = "LinkButton"
            __ctrl.ApplyStyleSheetSkin(Page)
            __ctrl.ID = "LinkButtonCheckCustomPort43"
            __ctrl.Text = "[ Check ]"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 63525, 132, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Closing whitespace of the value cell, indented one level less than the literals inside
        ''' it. It is appended last, so the cell's children follow the markup order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control507() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 63657, 30, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds port 43's value cell. Children are appended as whitespace, text box, whitespace,
        ''' link button, whitespace. Swapping two AddParsedSubObject calls would swap those controls
        ''' on the page.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control503() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            ' HtmlControl implements IAttributeAccessor explicitly, hence the cast. SetAttribute
            ' stores class="FieldValue" in the cell's Attributes so it renders on the td tag.
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            ' AddParsedSubObject is also an explicit interface member. For this container cell,
            ' each object it receives joins the Controls collection in arrival order.
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

            Dim p0 As Global.System.Web.UI.LiteralControl = __BuildControl__control504()
            __parser.AddParsedSubObject(p0)

            Dim p1 As SolneZa.SDK.Web.UI.NumericTextBox = __BuildControlNumericTextBoxServiceCustomPort43()
            __parser.AddParsedSubObject(p1)

            Dim p2 As Global.System.Web.UI.LiteralControl = __BuildControl__control506()
            __parser.AddParsedSubObject(p2)

            Dim p3 As SolneZa.SDK.Web.UI.LinkButton = __BuildControlLinkButtonCheckCustomPort43()
            __parser.AddParsedSubObject(p3)

            Dim p4 As Global.System.Web.UI.LiteralControl = __BuildControl__control507()
            __parser.AddParsedSubObject(p4)

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 63099, 593, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Fills the Cells collection passed in rather than returning cells, because the collection
        ''' belongs to the row. The cell from __BuildControl__control500 is added first and the
        ''' value cell second, giving two columns in that order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control499(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim p0 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control500()
            __ctrl.Add(p0)

            Dim p1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control503()
            __ctrl.Add(p1)

        End Sub

        ''' <summary>
        ''' Builds port 43's row. Visible is False, so neither the row nor its children render
        ''' unless other code sets Visible to True before rendering. All of its controls are still
        ''' created and stored in their members, so that code can reach them first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlTRServiceCustomPort43() As Global.System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableRow
            Me.TRServiceCustomPort43 = __ctrl
            __ctrl.ID = "TRServiceCustomPort43"
            __ctrl.Visible = False
            ' The cells go straight into the row's own Cells collection, which HtmlTableRow
            ' renders as its td children.
            Me.__BuildControl__control499(__ctrl.Cells)

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 62742, 981, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Line break and indentation at the depth between rows, traced with the True flag like the
        ''' other literals.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control508() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 63723, 26, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Opening whitespace of port 44's name cell, indented to the label's depth.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control511() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 63863, 34, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the "Custom Port 44:" label. EnableViewState is False, so its text is not saved
        ''' between requests. Each request gets this text from the builder again, and text set by
        ''' code on one request is lost on the next unless set again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLabelServiceCustomPort44() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As New SolneZa.SDK.Web.UI.Label
            Me.LabelServiceCustomPort44 = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Page)
            __ctrl.ID = "LabelServiceCustomPort44"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Custom Port 44:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 63897, 144, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control512() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 64041, 30, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control510() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            ' FieldName marks the label cell as the name column, while value cells use FieldValue.
            ' Styling for the two columns relies on these class names.
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

            Dim p0 As Global.System.Web.UI.LiteralControl = __BuildControl__control511()
            __parser.AddParsedSubObject(p0)

            Dim p1 As SolneZa.SDK.Web.UI.Label = __BuildControlLabelServiceCustomPort44()
            __parser.AddParsedSubObject(p1)

            Dim p2 As Global.System.Web.UI.LiteralControl = __BuildControl__control512()
            ' Trailing whitespace after the label, appended last to match the markup.
            __parser.AddParsedSubObject(p2)

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 63841, 235, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Opening whitespace of port 44's value cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control514() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 64129, 34, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Configures, in place, the NumberFormatSettings object of port 44's text box. With
        ''' AllowRounding on, a value with more fractional digits than the format allows is rounded
        ''' rather than truncated. For example, with zero decimal digits, 8080.6 becomes 8081
        ''' instead of 8080.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control515(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
            __ctrl.AllowRounding = True

        End Sub

        ''' <summary>
        ''' Builds port 44's text box the same way as port 43's. The NumberFormatSettings step goes
        ''' through __BuildControl__control515, whose only change is enabling rounding.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlNumericTextBoxServiceCustomPort44() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim __ctrl As New SolneZa.SDK.Web.UI.NumericTextBox
            Me.NumericTextBoxServiceCustomPort44 = __ctrl
            __ctrl.SkinID = "NumericTextBoxUInt"
            __ctrl.ApplyStyleSheetSkin(Page)
            __ctrl.ID = "NumericTextBoxServiceCustomPort44"
            __ctrl.EmptyMessage = "0"
            __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
            ' NumberFormat is read from this box, so the rounding setting applies only to port
            ' 44's box.
            Me.__BuildControl__control515(__ctrl.NumberFormat)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 64163, 335, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control516() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 64498, 34, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds port 44's check link button. It is stored in LinkButtonCheckCustomPort44 so code
        ''' handling clicks can tell it apart from the other ports' buttons.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLinkButtonCheckCustomPort44() As SolneZa.SDK.Web.UI.LinkButton
            Dim __ctrl As New SolneZa.SDK.Web.UI.LinkButton
            Me.LinkButtonCheckCustomPort44 = __ctrl
            __ctrl.SkinID = "LinkButton"
            __ctrl.ApplyStyleSheetSkin(Page)
            __ctrl.ID = "LinkButtonCheckCustomPort44"
            __ctrl.Text = "[ Check ]"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 64532, 132, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control517() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 64664, 30, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds port 44's value cell with the same child order as port 43's, so both ports render
        ''' text box then link button.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control513() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

            Dim p0 As Global.System.Web.UI.LiteralControl = __BuildControl__control514()
            __parser.AddParsedSubObject(p0)

            Dim p1 As SolneZa.SDK.Web.UI.NumericTextBox = __BuildControlNumericTextBoxServiceCustomPort44()
            __parser.AddParsedSubObject(p1)

            Dim p2 As Global.System.Web.UI.LiteralControl = __BuildControl__control516()
            __parser.AddParsedSubObject(p2)

            Dim p3 As SolneZa.SDK.Web.UI.LinkButton = __BuildControlLinkButtonCheckCustomPort44()
            __parser.AddParsedSubObject(p3)

            Dim p4 As Global.System.Web.UI.LiteralControl = __BuildControl__control517()
            __parser.AddParsedSubObject(p4)

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 64106, 593, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Collection.Add appends, so the name cell built first becomes the left column and the
        ''' value cell the right.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control509(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim p0 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control510()
            __ctrl.Add(p0)

            Dim p1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control513()
            __ctrl.Add(p1)

        End Sub

        ''' <summary>
        ''' Builds port 44's row, hidden like port 43's until other code sets Visible to True. The
        ''' row is stored in TRServiceCustomPort44 for that purpose.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlTRServiceCustomPort44() As Global.System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableRow
            Me.TRServiceCustomPort44 = __ctrl
            __ctrl.ID = "TRServiceCustomPort44"
            __ctrl.Visible = False
            Me.__BuildControl__control509(__ctrl.Cells)

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 63749, 981, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Whitespace at row depth between the rows for ports 44 and 45.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control518() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 64730, 26, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control521() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 64870, 34, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the "Custom Port 45:" label, also without view state, so its text is rebuilt on
        ''' every request.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLabelServiceCustomPort45() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As New SolneZa.SDK.Web.UI.Label
            Me.LabelServiceCustomPort45 = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Page)
            __ctrl.ID = "LabelServiceCustomPort45"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Custom Port 45:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 64904, 144, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control522() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 65048, 30, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds port 45's name cell: whitespace, label, whitespace, in that order inside a
        ''' FieldName td.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control520() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

            Dim p0 As Global.System.Web.UI.LiteralControl = __BuildControl__control521()
            __parser.AddParsedSubObject(p0)

            Dim p1 As SolneZa.SDK.Web.UI.Label = __BuildControlLabelServiceCustomPort45()
            __parser.AddParsedSubObject(p1)

            Dim p2 As Global.System.Web.UI.LiteralControl = __BuildControl__control522()
            __parser.AddParsedSubObject(p2)

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 64848, 235, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control524() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 65136, 34, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Enables rounding on port 45's number format. Fractional input is rounded to the allowed
        ''' digits rather than cut off, matching ports 43 and 44.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control525(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
            __ctrl.AllowRounding = True

        End Sub

        ''' <summary>
        ''' Builds port 45's numeric text box. Its ID must stay unique within the user control,
        ''' since a clash with another port's box would make posted values ambiguous.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlNumericTextBoxServiceCustomPort45() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim __ctrl As New SolneZa.SDK.Web.UI.NumericTextBox
            Me.NumericTextBoxServiceCustomPort45 = __ctrl
            __ctrl.SkinID = "NumericTextBoxUInt"
            __ctrl.ApplyStyleSheetSkin(Page)
            __ctrl.ID = "NumericTextBoxServiceCustomPort45"
            ' As with the other ports, an empty box only displays 0 and holds no value.
            __ctrl.EmptyMessage = "0"
            __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
            Me.__BuildControl__control525(__ctrl.NumberFormat)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 65170, 335, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control526() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 65505, 34, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds port 45's check link button. Its skin is applied before the text so the label
        ''' stays "[ Check ]".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLinkButtonCheckCustomPort45() As SolneZa.SDK.Web.UI.LinkButton
            Dim __ctrl As New SolneZa.SDK.Web.UI.LinkButton
            Me.LinkButtonCheckCustomPort45 = __ctrl
            __ctrl.SkinID = "LinkButton"
            __ctrl.ApplyStyleSheetSkin(Page)
            __ctrl.ID = "LinkButtonCheckCustomPort45"
            __ctrl.Text = "[ Check ]"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 65539, 132, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control527() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 65671, 30, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds port 45's value cell. The five children are appended in render order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control523() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

            Dim p0 As Global.System.Web.UI.LiteralControl = __BuildControl__control524()
            __parser.AddParsedSubObject(p0)

            Dim p1 As SolneZa.SDK.Web.UI.NumericTextBox = __BuildControlNumericTextBoxServiceCustomPort45()
            __parser.AddParsedSubObject(p1)

            Dim p2 As Global.System.Web.UI.LiteralControl = __BuildControl__control526()
            __parser.AddParsedSubObject(p2)

            Dim p3 As SolneZa.SDK.Web.UI.LinkButton = __BuildControlLinkButtonCheckCustomPort45()
            __parser.AddParsedSubObject(p3)

            Dim p4 As Global.System.Web.UI.LiteralControl = __BuildControl__control527()
            __parser.AddParsedSubObject(p4)

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 65113, 593, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Adds port 45's name cell, then its value cell, into the row's Cells collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control519(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim p0 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control520()
            __ctrl.Add(p0)

            Dim p1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control523()
            __ctrl.Add(p1)

        End Sub

        ''' <summary>
        ''' Builds port 45's row, created hidden. Controls in a hidden row still take part in
        ''' postback processing for their own state, but produce no HTML until shown.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlTRServiceCustomPort45() As Global.System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableRow
            Me.TRServiceCustomPort45 = __ctrl
            __ctrl.ID = "TRServiceCustomPort45"
            __ctrl.Visible = False
            Me.__BuildControl__control519(__ctrl.Cells)

            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 64756, 981, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Whitespace at row depth after port 45's row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control528() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 65737, 26, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Opening whitespace for port 46's name cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control531() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 65877, 34, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the "Custom Port 46:" label with the Label skin applied before ID and text, and
        ''' with view state off, like the labels for ports 44 and 45.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLabelServiceCustomPort46() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As New SolneZa.SDK.Web.UI.Label
            Me.LabelServiceCustomPort46 = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Page)
            __ctrl.ID = "LabelServiceCustomPort46"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Custom Port 46:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 65911, 144, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Whitespace following port 46's label. Like every literal here, it renders its line break
        ''' and indentation verbatim.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control532() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 66055, 30, True})
            Return __ctrl
        End Function

    End Class

End Namespace
