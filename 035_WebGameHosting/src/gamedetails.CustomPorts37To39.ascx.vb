' Builds the table rows of the game details form for custom ports 37 to 39 as part of a partial
' page class that extends GameDetails. A row builder creates the row, stores it in a class field,
' hides it, and passes its cell collection to a helper that adds a FieldName cell and then a
' FieldValue cell. Each cell builder calls smaller builders for a label, a numeric port box, a
' comments box, a hidden link button and whitespace literals, and appends them in render order.
' Each builder of a named control also stores it in a matching class field, so other members reach
' these controls through those fields.
Imports Web.GameHosting
Imports SolneZa.SDK.Web.UI

Namespace Global.ASP
Partial Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Web.GameHosting.GameDetails

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger treat this builder, and each one after it, as
    ''' non-user code, so stepping skips over it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1054() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        ' The class attribute goes straight onto the td through the generic attribute interface,
        ' and the name cells for ports 38 and 39 carry the same FieldName value.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl1 As System.Web.UI.LiteralControl = __BuildControl__control1055
        ' AddParsedSubObject, reached through IParserAccessor, appends each child to the cell's
        ' Controls collection, so reordering these calls reorders the HTML inside the cell.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.Label = __BuildControlLabelCustomPort37
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl = __BuildControl__control1056
        __parser.AddParsedSubObject(__ctrl3)
        ' The cell is handed to __PageInspector_SetTraceData only after all its children are
        ' attached. In this file the last array element is True for literal builders and False for
        ' the others.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 157016, 220, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1058() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Carriage return, line feed and 28 spaces keep the markup's indentation in the output.
        ' The leading empty string adds nothing, and changing this text changes only whitespace in
        ' the HTML.
        __ctrl = New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 157285, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 37 number entry. The port 38 and 39 builders repeat every setting, and only
    ''' the ID and the field assigned differ.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort37() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox

        __ctrl = New SolneZa.SDK.Web.UI.NumericTextBox
        ' The field gets the same object that is configured below, so values set here are what
        ' other members read through NumericTextBoxCustomPort37.
        Me.NumericTextBoxCustomPort37 = __ctrl
        ' SkinID has to be set before ApplyStyleSheetSkin so that the named skin, not the default
        ' one, is applied. ID, EmptyMessage and ToolTip are set afterwards, so they take
        ' precedence over anything the skin sets for those properties.
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "NumericTextBoxCustomPort37"
        __ctrl.EmptyMessage = "0"
        ' The same tooltip text is set on all three port boxes in this file.
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 157315, 249, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1059() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' A single space keeps the port box and the comments box from running together when the
        ' inline controls render side by side.
        __ctrl = New System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 157564, 1, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the free-text comments box that sits beside the port 37 number. It sets no SkinID, so
    ''' ApplyStyleSheetSkin applies only the default skin for its type.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort37Comments() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox

        __ctrl = New SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomPort37Comments = __ctrl
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "TextBoxCustomPort37Comments"
        ' The placeholder is set through the generic attribute interface rather than a typed
        ' property, so its value is written as given.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        ' Set after the skin is applied, this class list wins over any wrapper class that the skin
        ' supplies.
        __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 157565, 180, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1060() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Same single-space separator, this time between the comments box and the link button.
        __ctrl = New System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 157745, 1, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 37 "Add Another Port" link. Because Visible is False it renders nothing, and
    ''' so cannot be clicked, until some member sets LinkButtonAddAnotherPort37.Visible to True.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort37() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton

        __ctrl = New SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonAddAnotherPort37 = __ctrl
        ' The "LinkButton" skin is chosen before ApplyStyleSheetSkin runs. Visible, ID and Text
        ' set afterwards override whatever the skin sets for them.
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.Visible = False
        __ctrl.ID = "LinkButtonAddAnotherPort37"
        __ctrl.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 157746, 158, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1061() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Line break plus 24 spaces closes the content of the value cell and restores the outer
        ' indentation.
        __ctrl = New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 157904, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the value-column cell for port 37. It appends, in order, a literal, the numeric port
    ''' box, a space, the comments box, a space, the hidden link button and a closing literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1057() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        ' FieldValue is the class for the input column, paired with FieldName on the neighbouring
        ' cell.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As System.Web.UI.LiteralControl = __BuildControl__control1058
        ' One parser accessor serves all seven appends, and each new child lands after the
        ' previous one.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.NumericTextBox = __BuildControlNumericTextBoxCustomPort37
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl = __BuildControl__control1059
        __parser.AddParsedSubObject(__ctrl3)
        Dim __ctrl4 As SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxCustomPort37Comments
        __parser.AddParsedSubObject(__ctrl4)
        Dim __ctrl5 As System.Web.UI.LiteralControl = __BuildControl__control1060
        __parser.AddParsedSubObject(__ctrl5)
        ' The link button is appended even while it is hidden, so showing it later needs no change
        ' to the tree, only to Visible.
        Dim __ctrl6 As SolneZa.SDK.Web.UI.LinkButton = __BuildControlLinkButtonAddAnotherPort37
        __parser.AddParsedSubObject(__ctrl6)
        Dim __ctrl7 As System.Web.UI.LiteralControl = __BuildControl__control1061
        __parser.AddParsedSubObject(__ctrl7)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 157262, 673, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the port 37 row's cell collection: the name cell is added first and the value cell
    ''' second, which fixes the left-to-right column order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control1053(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        ' A single variable is reused for both cells, because each one is added to the collection
        ' before it is overwritten.
        Dim __ctrono As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrono = Me.__BuildControl__control1054

        __ctrl.Add(__ctrono)

        __ctrono = Me.__BuildControl__control1057

        __ctrl.Add(__ctrono)
    End Sub

    ''' <summary>
    ''' Builds the port 37 row. The row starts hidden, and because children of an invisible control
    ''' do not render, nothing in this row reaches the HTML until TRCustomPort37.Visible is set to
    ''' True.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort37() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
        ' Storing the row in TRCustomPort37 is what lets other members toggle the whole row in one
        ' step.
        Me.TRCustomPort37 = __ctrl
        __ctrl.ID = "TRCustomPort37"
        __ctrl.Visible = False

        ' The cells are built into the row's own Cells collection, so they exist and are hidden
        ' along with the row as soon as it returns.
        Me.__BuildControl__control1053(__ctrl.Cells)

        ' The finished row goes to the trace call only after its two cells are attached.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 156935, 1027, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1062() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Line break plus 20 spaces, the indentation used between table rows.
        __ctrl = New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 157962, 22, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1065() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Opening whitespace of the port 38 name cell, with the same 28-space indent as for port
        ' 37.
        __ctrl = New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 158087, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 38 label with the "Label" skin applied first, then its ID and text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort38() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label

        __ctrl = New SolneZa.SDK.Web.UI.Label
        Me.LabelCustomPort38 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "LabelCustomPort38"
        ' With view state off, the text is not carried across postbacks. It is reset to "Custom
        ' Port 38:" on each build, so a change made to it in code lasts only for the current
        ' request.
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 38:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 158117, 137, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1066() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Closing whitespace of the port 38 name cell.
        __ctrl = New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 158254, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 38 name cell with the same three-child layout and FieldName class as port
    ''' 37.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1064() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl1 As System.Web.UI.LiteralControl = __BuildControl__control1065
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.Label = __BuildControlLabelCustomPort38
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl = __BuildControl__control1066
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 158065, 220, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1068() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Opening whitespace of the port 38 value cell.
        __ctrl = New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 158334, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 38 number entry. The skin is selected and applied before the explicit
    ''' settings, as for port 37.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort38() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox

        __ctrl = New SolneZa.SDK.Web.UI.NumericTextBox
        ' NumericTextBoxCustomPort38 and the returned control are the same object.
        Me.NumericTextBoxCustomPort38 = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "NumericTextBoxCustomPort38"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 158364, 249, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1069() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Separator between the port 38 number and comments boxes.
        __ctrl = New System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 158613, 1, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 38 comments box, with the default skin only, the Comments placeholder and
    ''' the same wrapper classes as port 37.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort38Comments() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox

        __ctrl = New SolneZa.SDK.Web.UI.TextBox
        ' The field is assigned before configuration, so it always refers to the fully configured
        ' box once the method returns.
        Me.TextBoxCustomPort38Comments = __ctrl
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "TextBoxCustomPort38Comments"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 158614, 180, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1070() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Separator between the port 38 comments box and its link button.
        __ctrl = New System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 158794, 1, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the hidden port 38 "Add Another Port" link, which renders only after
    ''' LinkButtonAddAnotherPort38.Visible becomes True.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort38() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton

        __ctrl = New SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonAddAnotherPort38 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.Visible = False
        __ctrl.ID = "LinkButtonAddAnotherPort38"
        __ctrl.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 158795, 158, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1071() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Closes the content of the port 38 value cell.
        __ctrl = New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 158953, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 38 value cell with the same seven children in the same order as the port 37
    ''' value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1067() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        ' Same FieldValue class as the other value cells, so all rows share one column style.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As System.Web.UI.LiteralControl = __BuildControl__control1068
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.NumericTextBox = __BuildControlNumericTextBoxCustomPort38
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl = __BuildControl__control1069
        __parser.AddParsedSubObject(__ctrl3)
        Dim __ctrl4 As SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxCustomPort38Comments
        __parser.AddParsedSubObject(__ctrl4)
        Dim __ctrl5 As System.Web.UI.LiteralControl = __BuildControl__control1070
        __parser.AddParsedSubObject(__ctrl5)
        Dim __ctrl6 As SolneZa.SDK.Web.UI.LinkButton = __BuildControlLinkButtonAddAnotherPort38
        __parser.AddParsedSubObject(__ctrl6)
        Dim __ctrl7 As System.Web.UI.LiteralControl = __BuildControl__control1071
        __parser.AddParsedSubObject(__ctrl7)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 158311, 673, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the port 38 name cell, then its value cell, to the row's cell collection. Swapping the
    ''' two calls would swap the columns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control1063(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrono As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrono = Me.__BuildControl__control1064

        __ctrl.Add(__ctrono)

        __ctrono = Me.__BuildControl__control1067

        __ctrl.Add(__ctrono)
    End Sub

    ''' <summary>
    ''' Builds the port 38 row, hidden at first and stored in TRCustomPort38 so other members can
    ''' reveal it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomPort38() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
        Me.TRCustomPort38 = __ctrl
        __ctrl.ID = "TRCustomPort38"
        ' Hiding the row also hides every cell and control built into it below.
        __ctrl.Visible = False

        ' The cells are added directly to this row's Cells collection.
        Me.__BuildControl__control1063(__ctrl.Cells)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 157984, 1027, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1072() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Line break plus 20 spaces between table rows.
        __ctrl = New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 159011, 22, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1075() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Opening whitespace of the port 39 name cell.
        __ctrl = New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 159136, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 39 label, following the same sequence as the labels for ports 37 and 38.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort39() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label

        __ctrl = New SolneZa.SDK.Web.UI.Label
        Me.LabelCustomPort39 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "LabelCustomPort39"
        ' View state is off here too, so the label text comes from this builder on every request.
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 39:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 159166, 137, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1076() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Closing whitespace of the port 39 name cell.
        __ctrl = New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 159303, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 39 name cell: literal, label, literal, with the FieldName class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1074() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl1 As System.Web.UI.LiteralControl = __BuildControl__control1075
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.Label = __BuildControlLabelCustomPort39
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl = __BuildControl__control1076
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 159114, 220, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1078() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Opening whitespace for the port 39 value content.
        __ctrl = New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 159383, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 39 number entry with the same "NumericTextBoxUInt" skin, empty message and
    ''' tooltip as ports 37 and 38.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort39() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox

        __ctrl = New SolneZa.SDK.Web.UI.NumericTextBox
        ' Other members reach this box through NumericTextBoxCustomPort39.
        Me.NumericTextBoxCustomPort39 = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "NumericTextBoxCustomPort39"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 159413, 249, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1079() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Separator between the port 39 number and comments boxes.
        __ctrl = New System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 159662, 1, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 39 comments box, configured identically to the other two apart from its ID
    ''' and field.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort39Comments() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox

        __ctrl = New SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomPort39Comments = __ctrl
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "TextBoxCustomPort39Comments"
        ' As in the other comments boxes, the placeholder goes through the attribute interface.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 159663, 180, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1080() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Separator between the port 39 comments box and its link button.
        __ctrl = New System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 159843, 1, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the hidden port 39 "Add Another Port" link. It renders only once
    ''' LinkButtonAddAnotherPort39.Visible is set to True.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonAddAnotherPort39() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton

        __ctrl = New SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonAddAnotherPort39 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Page)
        ' Visible is set after the skin is applied, so the skin cannot make this link visible.
        __ctrl.Visible = False
        __ctrl.ID = "LinkButtonAddAnotherPort39"
        __ctrl.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 159844, 158, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1081() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Line break plus 24 spaces, the whitespace used to close a value cell's content.
        __ctrl = New System.Web.UI.LiteralControl(""&Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 160002, 26, True})
        Return __ctrl
    End Function

End Class
End Namespace
