' Builds the server controls and the literal HTML for the custom-port rows of a game details form,
' ports 1 through 7, as part of a page class that extends Web.GameHosting.GameDetails. Each port
' row follows one pattern: a skinned label in a FieldName cell, then a literal that closes that
' cell and opens a FieldValue cell. Next come a numeric text box for the port, a one-space
' literal, a comments text box with a placeholder, and a literal that closes the row and opens the
' next row's name cell. Every builder creates its control, stores it in a member field so other
' code of the class can reach it, applies the stylesheet skin, sets properties, records trace data
' and returns the control. The literal fragments form a well-nested table only when the outputs
' are emitted in that per-port order.
Imports Web.GameHosting
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Scheduling
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Web
Imports System.Web.UI

Namespace Global.ASP
Partial Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Web.GameHosting.GameDetails

    ''' <summary>
    ''' Produces the markup that ends port 1's FieldName cell and opens its FieldValue cell, so
    ''' NumericTextBoxCustomPort1 renders in the value column. DebuggerNonUserCode makes the
    ''' debugger step over this builder.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control762() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' The text is fixed when the literal is constructed. The line breaks and indents only
        ' shape the emitted HTML source, since browsers collapse whitespace between table tags.
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        ' The array holds the new literal, Nothing, two fixed numbers and True. Every literal
        ' builder here passes True as the last element, while every skinned-control builder passes
        ' False.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 121381, 110, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Creates the port 1 number input. The same property assignments repeat for ports 2 to 7 with
    ''' only the field and ID changing, so an edit here has to be copied to each port to keep the
    ''' rows alike.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort1() As SolneZa.SDK.Web.UI.NumericTextBox

        Dim ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        ctrl = New SolneZa.SDK.Web.UI.NumericTextBox()
        ' The field is assigned before configuration, so the member and the returned control are
        ' the same object that other class code later reads for port 1.
        Me.NumericTextBoxCustomPort1 = ctrl

        ' SkinID has to be in place before ApplyStyleSheetSkin, because that call picks the named
        ' skin from the page's stylesheet theme. Set afterwards, the NumericTextBoxUInt skin would
        ' not be applied.
        ctrl.SkinID = "NumericTextBoxUInt"

        ' The stylesheet skin is applied first, so the ID, EmptyMessage and ToolTip assigned below
        ' override any matching values the skin carries.
        ctrl.ApplyStyleSheetSkin(Page)

        ' The ID feeds the control's naming-container ID and its posted form key. Changing it
        ' breaks any code or script that looks the box up by this name.
        ctrl.ID = "NumericTextBoxCustomPort1"

        ' EmptyMessage is given as text, "0". Because it is set after the skin, it replaces any
        ' empty message the NumericTextBoxUInt skin might define.
        ctrl.EmptyMessage = "0"

        ' Identical tooltip wording is set on every custom-port number box in this file.
        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 121491, 248, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' A single space keeps the port number box and its comments box from rendering flush against
    ''' each other inside the same FieldValue cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control763() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(" ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 121739, 1, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the free-text comments box that sits beside the port 1 number in the same value cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort1Comments() As SolneZa.SDK.Web.UI.TextBox

        Dim ctrl As SolneZa.SDK.Web.UI.TextBox
        ctrl = New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomPort1Comments = ctrl

        ' No SkinID is set, so ApplyStyleSheetSkin uses the theme's default skin for this TextBox
        ' type, if the theme defines one.
        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "TextBoxCustomPort1Comments"

        ' Placeholder has no typed property on the control, so it is added through
        ' IAttributeAccessor. The attribute is written to the rendered element as given, showing
        ' "Comments" while the box is empty.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")

        ' All seven comments boxes share this exact class list. A styling change therefore belongs
        ' either in every builder or in the CSS classes themselves.
        ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 121740, 179, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' Closes port 1's value cell and row, then opens the next row and its FieldName cell, which
    ''' LabelCustomPort2 fills. Dropping or reordering this literal would leave a cell or a row
    ''' unclosed.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control764() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 121919, 162, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the caption for port 2, the first label in this file. Port 1's caption cell was
    ''' opened before control762.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort2() As SolneZa.SDK.Web.UI.Label

        Dim ctrl As SolneZa.SDK.Web.UI.Label
        ctrl = New SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort2 = ctrl

        ' The Label skin is named before ApplyStyleSheetSkin, for the same reason as with the
        ' number boxes.
        ctrl.SkinID = "Label"

        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "LabelCustomPort2"

        ' View state is off because Text is assigned here every time the control tree is built, so
        ' nothing needs to round-trip. A Text changed at runtime would be lost on the next
        ' postback unless it is set again.
        ctrl.EnableViewState = False

        ' Assigned after the skin, so this caption wins over any text the Label skin supplies.
        ctrl.Text = "Custom Port 2:"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 122081, 135, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' Same markup as control762, moving from port 2's caption cell into its value cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control765() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 122216, 110, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Port 2 number input, configured exactly like port 1's apart from the field and ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort2() As SolneZa.SDK.Web.UI.NumericTextBox

        Dim ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        ctrl = New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxCustomPort2 = ctrl

        ' Skin name first, then ApplyStyleSheetSkin; swapping these two lines would silently drop
        ' the NumericTextBoxUInt skin.
        ctrl.SkinID = "NumericTextBoxUInt"

        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "NumericTextBoxCustomPort2"

        ctrl.EmptyMessage = "0"

        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 122326, 248, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' Separating space between port 2's number box and its comments box.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control766() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(" ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 122574, 1, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Comments box for port 2, styled and hinted the same way as port 1's.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort2Comments() As SolneZa.SDK.Web.UI.TextBox

        Dim ctrl As SolneZa.SDK.Web.UI.TextBox
        ctrl = New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomPort2Comments = ctrl

        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "TextBoxCustomPort2Comments"

        ' The placeholder goes in through the attribute accessor because it is rendered verbatim
        ' rather than mapped to a property.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")

        ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 122575, 179, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' Ends port 2's row and opens port 3's caption cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control767() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 122754, 162, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' For port 3 the rendered sequence is LabelCustomPort3, control768, NumericTextBoxCustomPort3,
    ''' control769, TextBoxCustomPort3Comments, then control770, which opens port 4's caption cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort3() As SolneZa.SDK.Web.UI.Label

        Dim ctrl As SolneZa.SDK.Web.UI.Label
        ctrl = New SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort3 = ctrl

        ctrl.SkinID = "Label"

        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "LabelCustomPort3"

        ' Off for the same reason as the other captions: the text is rebuilt from the assignment
        ' below on each request.
        ctrl.EnableViewState = False

        ctrl.Text = "Custom Port 3:"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 122916, 135, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' Moves from port 3's caption cell into its value cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control768() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 123051, 110, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Port 3 number input. Its field NumericTextBoxCustomPort3 is what other class code reads for
    ''' this port.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort3() As SolneZa.SDK.Web.UI.NumericTextBox

        Dim ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        ctrl = New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxCustomPort3 = ctrl

        ctrl.SkinID = "NumericTextBoxUInt"

        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "NumericTextBoxCustomPort3"

        ' Overrides any empty message coming from the skin applied just above.
        ctrl.EmptyMessage = "0"

        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 123161, 248, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' One-space gap inside port 3's value cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control769() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(" ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 123409, 1, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Comments box for port 3, defaulting to the theme's TextBox skin because no SkinID is given.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort3Comments() As SolneZa.SDK.Web.UI.TextBox

        Dim ctrl As SolneZa.SDK.Web.UI.TextBox
        ctrl = New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomPort3Comments = ctrl

        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "TextBoxCustomPort3Comments"

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")

        ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 123410, 179, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' Ends port 3's row and opens port 4's caption cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control770() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 123589, 162, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Caption for port 4, which differs from the other captions only in field, ID and text.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort4() As SolneZa.SDK.Web.UI.Label

        Dim ctrl As SolneZa.SDK.Web.UI.Label
        ctrl = New SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort4 = ctrl

        ctrl.SkinID = "Label"

        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "LabelCustomPort4"

        ctrl.EnableViewState = False

        ctrl.Text = "Custom Port 4:"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 123751, 135, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' Moves from port 4's caption cell into its value cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control771() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 123886, 110, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Port 4 number input, following the same field-first, skin-then-properties order as the other
    ''' ports.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort4() As SolneZa.SDK.Web.UI.NumericTextBox

        Dim ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        ctrl = New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxCustomPort4 = ctrl

        ctrl.SkinID = "NumericTextBoxUInt"

        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "NumericTextBoxCustomPort4"

        ctrl.EmptyMessage = "0"

        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 123996, 248, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' One-space gap inside port 4's value cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control772() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(" ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 124244, 1, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Comments box for port 4.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort4Comments() As SolneZa.SDK.Web.UI.TextBox

        Dim ctrl As SolneZa.SDK.Web.UI.TextBox
        ctrl = New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomPort4Comments = ctrl

        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "TextBoxCustomPort4Comments"

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")

        ' The class list matches the other comments boxes so that all port rows line up visually.
        ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 124245, 179, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' Ends port 4's row and opens port 5's caption cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control773() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 124424, 162, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Caption for port 5.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort5() As SolneZa.SDK.Web.UI.Label

        Dim ctrl As SolneZa.SDK.Web.UI.Label
        ctrl = New SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort5 = ctrl

        ctrl.SkinID = "Label"

        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "LabelCustomPort5"

        ctrl.EnableViewState = False

        ctrl.Text = "Custom Port 5:"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 124586, 135, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' Moves from port 5's caption cell into its value cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control774() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 124721, 110, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Port 5 number input. Its ID NumericTextBoxCustomPort5 must stay distinct from the other six
    ''' boxes in the same naming container.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort5() As SolneZa.SDK.Web.UI.NumericTextBox

        Dim ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        ctrl = New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxCustomPort5 = ctrl

        ctrl.SkinID = "NumericTextBoxUInt"

        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "NumericTextBoxCustomPort5"

        ctrl.EmptyMessage = "0"

        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 124831, 248, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' One-space gap inside port 5's value cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control775() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(" ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 125079, 1, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Comments box for port 5.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort5Comments() As SolneZa.SDK.Web.UI.TextBox

        Dim ctrl As SolneZa.SDK.Web.UI.TextBox
        ctrl = New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomPort5Comments = ctrl

        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "TextBoxCustomPort5Comments"

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")

        ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 125080, 179, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' Ends port 5's row and opens port 6's caption cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control776() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 125259, 162, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Caption for port 6.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort6() As SolneZa.SDK.Web.UI.Label

        Dim ctrl As SolneZa.SDK.Web.UI.Label
        ctrl = New SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort6 = ctrl

        ctrl.SkinID = "Label"

        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "LabelCustomPort6"

        ctrl.EnableViewState = False

        ctrl.Text = "Custom Port 6:"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 125421, 135, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' Moves from port 6's caption cell into its value cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control777() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 125556, 110, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Port 6 number input.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCustomPort6() As SolneZa.SDK.Web.UI.NumericTextBox

        Dim ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        ctrl = New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxCustomPort6 = ctrl

        ctrl.SkinID = "NumericTextBoxUInt"

        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "NumericTextBoxCustomPort6"

        ctrl.EmptyMessage = "0"

        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 125666, 248, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' One-space gap inside port 6's value cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control778() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(" ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 125914, 1, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Comments box for port 6.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort6Comments() As SolneZa.SDK.Web.UI.TextBox

        Dim ctrl As SolneZa.SDK.Web.UI.TextBox
        ctrl = New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCustomPort6Comments = ctrl

        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "TextBoxCustomPort6Comments"

        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")

        ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 125915, 179, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' Ends port 6's row and opens port 7's caption cell, which LabelCustomPort7 fills.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control779() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 126094, 162, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Caption for port 7, built the same way as the captions for ports 2 to 6.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort7() As SolneZa.SDK.Web.UI.Label

        Dim ctrl As SolneZa.SDK.Web.UI.Label
        ctrl = New SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomPort7 = ctrl

        ctrl.SkinID = "Label"

        ctrl.ApplyStyleSheetSkin(Page)

        ctrl.ID = "LabelCustomPort7"

        ctrl.EnableViewState = False

        ' Set after the skin and never kept in view state, so it is reapplied on every build.
        ctrl.Text = "Custom Port 7:"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 126256, 135, False})
        Return ctrl

    End Function

    ''' <summary>
    ''' Closes port 7's FieldName cell and opens its FieldValue cell. It is the same markup as
    ''' control762 and the other literals that come before a number box, and it is the last builder
    ''' in the file.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control780() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        ' As with every literal here, the last element is True.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 126391, 110, True})
        Return __ctrl

    End Function

End Class
End Namespace
