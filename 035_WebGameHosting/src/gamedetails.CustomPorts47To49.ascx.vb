' Builds the server-side control tree for the custom-port rows of the game details control. Port
' 47 and port 48 each get a hidden table row with a "FieldName" cell holding a label and a
' "FieldValue" cell holding a numeric box, a comments box and a hidden "[ Add Another Port ]" link
' button. Port 49 gets the same label, inputs and button. Control flows top-down: a row builder
' passes its Cells collection to a Sub, that Sub adds the two cell builders' results, and each
' cell builder calls the leaf builders in render order. Every leaf and row builder stores its new
' control in a class field, so code in GameDetails can read the inputs and toggle visibility.
Imports Web.GameHosting
Namespace Global.ASP
Partial Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

#Region "Methods"

    ''' <summary>
    ''' Builds the label cell for port 47. It appends the result of __BuildControl__control1155,
    ''' then the port-47 label, then the result of __BuildControl__control1156, so the rendered
    ''' order inside the td is exactly that sequence.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1154() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        ' The "td" tag name is what makes the cell render as a data cell rather than a header
        ' cell.
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = __ctrl
        ' HtmlTableCell has no CssClass property, so the class goes in through IAttributeAccessor
        ' and is rendered verbatim as an HTML attribute.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        __parser.AddParsedSubObject(Me.__BuildControl__control1155())

        Dim __ctrl1 As SolneZa.SDK.Web.UI.Label
        ' __BuildControlLabelCustomPort47 is read like a property but is a parameterless function
        ' call, so each evaluation builds a new label and re-assigns the field.
        __ctrl1 = Me.__BuildControlLabelCustomPort47
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(Me.__BuildControl__control1156())
        ' Each builder hands its own finished control to __PageInspector_SetTraceData just before
        ' returning it, with constants that belong to that control alone. A copied builder
        ' therefore needs its own call, not a shared one.
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 167506, 220, False)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns a newline plus indentation as literal text. It only shapes the emitted HTML source
    ''' and has no effect on how the cell looks.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1158() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 167775, 30, True)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Creates the numeric entry box for custom port 47 and stores it in NumericTextBoxCustomPort47
    ''' before configuring it, so the field points to this instance for the rest of the page
    ''' lifecycle.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort47() As SolneZa.SDK.Web.UI.NumericTextBox

        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = New SolneZa.SDK.Web.UI.NumericTextBox
        Me.NumericTextBoxCustomPort47 = __ctrl
        ' SkinID must be set before ApplyStyleSheetSkin, or the style-sheet theme skin named
        ' "NumericTextBoxUInt" would not be found and only the default skin would apply.
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        ' ID, EmptyMessage and ToolTip are set after the skin is applied, so these explicit values
        ' override anything the skin sets for the same properties.
        __ctrl.ID = "NumericTextBoxCustomPort47"
        __ctrl.EmptyMessage = "0"
        ' ToolTip renders as the HTML title attribute, shown on hover.
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 167805, 249, False)
        Return __ctrl

    End Function

    ''' <summary>
    ''' A single space between two inline inputs. It keeps the numeric box and the comments box
    ''' visually apart; removing it makes them touch.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1159() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 168054, 1, True)
        Return __ctrl

    End Function

    ''' <summary>
    ''' No SkinID is set for the comments box, so ApplyStyleSheetSkin applies only the theme's
    ''' default TextBox skin, if one exists.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort47Comments() As SolneZa.SDK.Web.UI.TextBox

        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
        __ctrl = New SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomPort47Comments = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomPort47Comments"
        ' TextBox has no placeholder property, so the attribute is written raw and the browser
        ' shows "Comments" while the box is empty.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        ' Set after the skin call so this class list wins over any wrapper class the skin
        ' supplies.
        __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 168055, 180, False)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1160() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 168235, 1, True)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Creates the port-47 "[ Add Another Port ]" link button and keeps it in
    ''' LinkButtonAddAnotherPort47 so other code can reveal it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort47() As SolneZa.SDK.Web.UI.LinkButton

        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton
        __ctrl = New SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonAddAnotherPort47 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        ' An invisible control is not rendered at all, so the button cannot be clicked or raise a
        ' postback until something sets Visible to True.
        __ctrl.Visible = False
        __ctrl.ID = "LinkButtonAddAnotherPort47"
        __ctrl.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 168236, 158, False)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1161() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 168394, 26, True)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the value cell for port 47 with seven children in this order: leading whitespace,
    ''' numeric box, space, comments box, space, link button, trailing whitespace. Changing the
    ''' order of the AddParsedSubObject calls changes the on-screen order of the inputs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1157() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        ' The same "td" construction as the label cell; only the class attribute differs, which
        ' lets CSS style names and values separately.
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = __ctrl
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        __parser.AddParsedSubObject(Me.__BuildControl__control1158())

        Dim __ctrl1 As SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl1 = Me.__BuildControlNumericTextBoxCustomPort47
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(Me.__BuildControl__control1159())

        Dim __ctrl2 As SolneZa.SDK.Web.UI.TextBox
        __ctrl2 = Me.__BuildControlTextBoxCustomPort47Comments
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(Me.__BuildControl__control1160())

        Dim __ctrl3 As SolneZa.SDK.Web.UI.LinkButton
        __ctrl3 = Me.__BuildControlLinkButtonAddAnotherPort47
        __parser.AddParsedSubObject(__ctrl3)

        __parser.AddParsedSubObject(Me.__BuildControl__control1161())
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 167752, 673, False)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Fills the Cells collection handed in by the row builder. The name cell is added before the
    ''' value cell, so the label renders in the left column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control1153(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrlTyped As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrlTyped = Me.__BuildControl__control1154
        __ctrl.Add(__ctrlTyped)

        __ctrlTyped = Me.__BuildControl__control1157
        __ctrl.Add(__ctrlTyped)

    End Sub

    ''' <summary>
    ''' Creates the row for custom port 47 and stores it in TRCustomPort47, which is the single
    ''' switch for showing or hiding the whole port entry.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort47() As System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
        Me.TRCustomPort47 = __ctrl
        __ctrl.ID = "TRCustomPort47"
        ' Hiding the row hides every child with it. While it is hidden its inputs are not
        ' rendered, so nothing is posted back for them.
        __ctrl.Visible = False
        ' Cells is filled after Visible is set. The order does not matter for rendering, because
        ' visibility is checked only at render time.
        __BuildControl__control1153(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 167425, 1027, False)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Newline plus twenty spaces of indentation at the row level, one step shallower than the
    ''' literals inside the cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1162() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 168452, 22, True)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1165() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 168577, 30, True)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Creates the caption label for port 48 and stores it in LabelCustomPort48.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort48() As SolneZa.SDK.Web.UI.Label

        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        __ctrl = New SolneZa.SDK.Web.UI.Label
        Me.LabelCustomPort48 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomPort48"
        ' With view state disabled, any Text changed in code is not kept across postbacks; each
        ' request starts from "Custom Port 48:" as set here.
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 48:"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 168607, 137, False)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1166() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 168744, 26, True)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Port-48 counterpart of the port-47 label cell: __BuildControl__control1165, then the label,
    ''' then __BuildControl__control1166.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1164() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = __ctrl
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        __parser.AddParsedSubObject(Me.__BuildControl__control1165())

        Dim __ctrl1 As SolneZa.SDK.Web.UI.Label
        __ctrl1 = Me.__BuildControlLabelCustomPort48
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(Me.__BuildControl__control1166())
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 168555, 220, False)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1168() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 168824, 30, True)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Port-48 numeric box, built the same way as port 47's. Its ID must stay distinct from the
    ''' other ports' IDs so FindControl and posted-value lookup resolve to the right box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort48() As SolneZa.SDK.Web.UI.NumericTextBox

        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = New SolneZa.SDK.Web.UI.NumericTextBox
        Me.NumericTextBoxCustomPort48 = __ctrl
        ' The skin name is set before ApplyStyleSheetSkin for the same reason as for port 47.
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxCustomPort48"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 168854, 249, False)
        Return __ctrl

    End Function

    ''' <summary>
    ''' A single space separating the port-48 numeric box from its comments box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1169() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 169103, 1, True)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Port-48 comments box. Like the others, it gets only the default TextBox skin and a raw
    ''' placeholder attribute.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort48Comments() As SolneZa.SDK.Web.UI.TextBox

        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
        __ctrl = New SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomPort48Comments = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomPort48Comments"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 169104, 180, False)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1170() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 169284, 1, True)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Port-48 add-another button, hidden at creation; LinkButtonAddAnotherPort48 is the handle
    ''' used to reveal it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort48() As SolneZa.SDK.Web.UI.LinkButton

        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton
        __ctrl = New SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonAddAnotherPort48 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.Visible = False
        __ctrl.ID = "LinkButtonAddAnotherPort48"
        __ctrl.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 169285, 158, False)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1171() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 169443, 26, True)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the port-48 value cell with the same seven-child order as port 47, so the two rows
    ''' line up column for column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1167() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = __ctrl
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        __parser.AddParsedSubObject(Me.__BuildControl__control1168())

        Dim __ctrl1 As SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl1 = Me.__BuildControlNumericTextBoxCustomPort48
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(Me.__BuildControl__control1169())

        Dim __ctrl2 As SolneZa.SDK.Web.UI.TextBox
        __ctrl2 = Me.__BuildControlTextBoxCustomPort48Comments
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(Me.__BuildControl__control1170())

        Dim __ctrl3 As SolneZa.SDK.Web.UI.LinkButton
        __ctrl3 = Me.__BuildControlLinkButtonAddAnotherPort48
        __parser.AddParsedSubObject(__ctrl3)

        __parser.AddParsedSubObject(Me.__BuildControl__control1171())
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 168801, 673, False)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Adds the port-48 name cell and value cell to the row's Cells collection, label first.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control1163(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrlTyped As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrlTyped = Me.__BuildControl__control1164
        __ctrl.Add(__ctrlTyped)

        __ctrlTyped = Me.__BuildControl__control1167
        __ctrl.Add(__ctrlTyped)

    End Sub

    ''' <summary>
    ''' Creates the hidden row for port 48 and stores it in TRCustomPort48. Setting that field's
    ''' Visible to True is what reveals the row's label, inputs and button together.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort48() As System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
        Me.TRCustomPort48 = __ctrl
        __ctrl.ID = "TRCustomPort48"
        __ctrl.Visible = False
        __BuildControl__control1163(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 168474, 1027, False)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Newline plus twenty spaces of indentation at the row level, matching the literal returned by
    ''' __BuildControl__control1162.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1172() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 169501, 22, True)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1175() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 169626, 30, True)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Caption label for port 49, stored in LabelCustomPort49 and skinned with "Label" before its
    ''' own ID and Text are applied.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort49() As SolneZa.SDK.Web.UI.Label

        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        __ctrl = New SolneZa.SDK.Web.UI.Label
        Me.LabelCustomPort49 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomPort49"
        ' Text is re-set on every request and not kept in view state, as with the other port
        ' labels.
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 49:"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 169656, 137, False)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1176() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 169793, 26, True)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Port-49 label cell: __BuildControl__control1175, the label, then
    ''' __BuildControl__control1176, under the "FieldName" class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1174() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = __ctrl
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        __parser.AddParsedSubObject(Me.__BuildControl__control1175())

        Dim __ctrl1 As SolneZa.SDK.Web.UI.Label
        __ctrl1 = Me.__BuildControlLabelCustomPort49
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(Me.__BuildControl__control1176())
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 169604, 220, False)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1178() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 169873, 30, True)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Port-49 numeric box using the "NumericTextBoxUInt" skin, stored in
    ''' NumericTextBoxCustomPort49. Its explicit properties are set after the skin, so they take
    ''' precedence.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort49() As SolneZa.SDK.Web.UI.NumericTextBox

        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = New SolneZa.SDK.Web.UI.NumericTextBox
        Me.NumericTextBoxCustomPort49 = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxCustomPort49"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 169903, 249, False)
        Return __ctrl

    End Function

    ''' <summary>
    ''' A single space placed between the port-49 numeric box and comments box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1179() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 170152, 1, True)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Port-49 comments box with the default TextBox skin, a raw "Comments" placeholder attribute
    ''' and the wrapper classes applied last.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort49Comments() As SolneZa.SDK.Web.UI.TextBox

        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
        __ctrl = New SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomPort49Comments = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomPort49Comments"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 170153, 180, False)
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1180() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 170333, 1, True)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Port-49 add-another button, created hidden and stored in LinkButtonAddAnotherPort49.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort49() As SolneZa.SDK.Web.UI.LinkButton

        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton
        __ctrl = New SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonAddAnotherPort49 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        ' Not rendered until Visible is set to True, so it raises no postback before then.
        __ctrl.Visible = False
        __ctrl.ID = "LinkButtonAddAnotherPort49"
        __ctrl.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 170334, 158, False)
        Return __ctrl

    End Function

    ''' <summary>
    ''' Newline plus twenty-four spaces, the same indentation as the trailing literals of the
    ''' port-47 and port-48 value cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1181() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 170492, 26, True)
        Return __ctrl

    End Function

#End Region

End Class
End Namespace
