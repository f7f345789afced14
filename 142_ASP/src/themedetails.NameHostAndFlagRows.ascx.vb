' Builds the server-side control tree for a theme details form: labelled text boxes for name, page
' title, hostname and logout url, two required-field validators, and checkbox rows for the
' reseller default, enabled and default flags. Two kinds of builder work together here. Row
' builders create an HtmlTableRow and fill its Cells through a helper that adds a name cell and
' then a value cell. The other builders return single labels, text boxes, validators, or
' LiteralControl pieces of raw table markup. Those literal pieces only balance their tr, td and
' div tags if they are emitted in order with the builders between them, and every builder stores
' its control in a class member before returning it.
Namespace ASP
Partial Class interface_base_usercontrols_themedetails_ascx
    Inherits Global.Web.Base.ThemeDetails

    ''' <summary>
    ''' Builds the owner row: creates the row, stores it in TRThemeOwner, gives it an ID so it can
    ''' be looked up by that name, then fills its two cells. The control that
    ''' __BuildControlUsersOwner returns ends up inside the value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRThemeOwner() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow

        Me.TRThemeOwner = __ctrl

        __ctrl.ID = "TRThemeOwner"

        ' The cells are added before the row is returned and reported, so the caller always gets a
        ' row that already has its name and value cells.
        __BuildControl__control19(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3299, 368, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Adds the name cell and then the value cell to the row's cell collection. The add order is
    ''' the column order, so swapping the two calls would put the owner control in the left column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctl = __BuildControl__control20()

        __ctrl.Add(__ctl)

        __ctl = __BuildControl__control21()

        __ctrl.Add(__ctl)

    End Sub

    ''' <summary>
    ''' Value cell of the owner row: a td with class FieldValue that holds whatever
    ''' __BuildControlUsersOwner returns. The same pattern is used for the checkbox cells further
    ''' down.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.Attributes("class") = "FieldValue"
        Dim ctrl As Global.System.Web.UI.Control

        ctrl = Me.__BuildControlUsersOwner()

        ' The cell is used through IParserAccessor so the child is added the way parsed markup
        ' content would be, which makes it a child control of the td.
        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(ctrl)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3547, 93, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Opens the name row: a new tr and a FieldName td. In sequence, this piece, then LabelName,
    ''' then the literal that closes the name td and opens a FieldValue td, then TextBoxName, then
    ''' the Validator div opener, then the validator, then the literal closing div, td and tr, give
    ''' one complete, balanced row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl("" & ControlChars.NewLine & "                    <tr>" & ControlChars.NewLine & "                        <td class=""FieldName"">")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3667, 74, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption for the name field. It is stored in LabelName so other code of the class can reach
    ''' it, and it follows the same steps as the other labels below.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelName() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label

        __ctrl = New SolneZa.SDK.Web.UI.Label

        Me.LabelName = __ctrl

        ' SkinID must be set before ApplyStyleSheetSkin so the named "Label" skin is the one
        ' applied instead of the default skin.
        __ctrl.SkinID = "Label"

        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "LabelName"

        ' Text is assigned after the skin is applied, so this caption overrides any Text value the
        ' skin might carry.
        __ctrl.Text = "Name:"

        ' With view state off, any caption set at runtime is not carried across postbacks and has
        ' to be set again on each request.
        __ctrl.EnableViewState = False

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3741, 119, False})
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl("</td>" & ControlChars.NewLine & "                        <td class=""FieldValue"">" & ControlChars.NewLine & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3860, 84, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Input for the theme name. Its ID "TextBoxName" is what RequiredFieldValidatorName points at,
    ''' so renaming it means updating that validator too.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxName() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox

        __ctrl = New SolneZa.SDK.Web.UI.TextBox

        Me.TextBoxName = __ctrl

        __ctrl.SkinID = "TextBox"

        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "TextBoxName"

        __ctrl.ToolTip = "The name shown in the themes list."

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3944, 135, False})
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl("" & ControlChars.NewLine & "                            <div class=""Validator"">" & ControlChars.NewLine & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4079, 87, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Requires a non-empty theme name. It has no SkinID, so ApplyStyleSheetSkin applies the page
    ''' theme's default skin for this control type.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidatorName() As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim __ctrl As SolneZa.SDK.Web.UI.RequiredFieldValidator

        __ctrl = New SolneZa.SDK.Web.UI.RequiredFieldValidator

        Me.RequiredFieldValidatorName = __ctrl

        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "RequiredFieldValidatorName"

        ' Dynamic display reserves no space for the message until validation fails, which keeps
        ' the Validator div empty in the valid case.
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        ' Resolved by ID among the control's naming siblings, so it must equal the ID given in
        ' __BuildControlTextBoxName exactly.
        __ctrl.ControlToValidate = "TextBoxName"
        ' The check runs only when validation is triggered for the "Theme" group, which both
        ' validators here share. A postback from a control in another group skips it.
        __ctrl.ValidationGroup = "Theme"
        __ctrl.ErrorMessage = "The theme's name is required."
        ' On failure, focus is moved to the invalid text box.
        __ctrl.SetFocusOnError = True

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4166, 226, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Closes the Validator div, the value cell and the name row, then opens the page-title row and
    ''' its FieldName cell. It is the same shape as the literal after the page-title validator.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl("" & ControlChars.NewLine & "                            </div>" & ControlChars.NewLine & "                        </td>" & ControlChars.NewLine & "                    </tr>" & ControlChars.NewLine & "                    <tr>" & ControlChars.NewLine & "                        <td class=""FieldName"">")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4392, 168, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelPageTitle() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label

        __ctrl = New SolneZa.SDK.Web.UI.Label

        Me.LabelPageTitle = __ctrl

        __ctrl.SkinID = "Label"

        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "LabelPageTitle"

        __ctrl.Text = "Page Title:"

        __ctrl.EnableViewState = False

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4560, 130, False})
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl("</td>" & ControlChars.NewLine & "                        <td class=""FieldValue"">" & ControlChars.NewLine & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4690, 84, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Input for the page-title prefix. Unlike the name box, it starts with a non-empty default
    ''' Text, so a fresh form already has a value here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxPageTitle() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox

        __ctrl = New SolneZa.SDK.Web.UI.TextBox

        Me.TextBoxPageTitle = __ctrl

        __ctrl.SkinID = "TextBox"

        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "TextBoxPageTitle"

        ' Set after the skin is applied, so this default wins over any skin Text.
        __ctrl.Text = "SolneZa - "

        __ctrl.ToolTip = "The prefix added to the page titles."

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4774, 160, False})
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl("" & ControlChars.NewLine & "                            <div class=""Validator"">" & ControlChars.NewLine & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4934, 87, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Requires a non-empty page title. Because the box starts prefilled and the validator's
    ''' initial value is left at its default, the check passes until the user clears the box. For
    ''' example, the untouched default text is valid, and an empty box fails with this message.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidatorPageTitle() As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim __ctrl As SolneZa.SDK.Web.UI.RequiredFieldValidator

        __ctrl = New SolneZa.SDK.Web.UI.RequiredFieldValidator

        Me.RequiredFieldValidatorPageTitle = __ctrl

        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "RequiredFieldValidatorPageTitle"

        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        __ctrl.ControlToValidate = "TextBoxPageTitle"
        __ctrl.ValidationGroup = "Theme"
        __ctrl.ErrorMessage = "The page title is required."
        __ctrl.SetFocusOnError = True

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5021, 234, False})
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        ' Closes the page-title row and opens the hostname row. From here on, the rows have no
        ' Validator div, so the closing literals are shorter.
        __ctrl = New System.Web.UI.LiteralControl("" & ControlChars.NewLine & "                            </div>" & ControlChars.NewLine & "                        </td>" & ControlChars.NewLine & "                    </tr>" & ControlChars.NewLine & "                    <tr>" & ControlChars.NewLine & "                        <td class=""FieldName"">")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5255, 168, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelHostName() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label

        __ctrl = New SolneZa.SDK.Web.UI.Label

        Me.LabelHostName = __ctrl

        __ctrl.SkinID = "Label"

        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "LabelHostName"

        __ctrl.Text = "Hostname:"

        __ctrl.EnableViewState = False

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5423, 127, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Closes the hostname name cell and opens its value cell with no trailing whitespace. The next
    ''' literal closes the cell right after the text box, because no validator div comes between
    ''' them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl("</td>" & ControlChars.NewLine & "                        <td class=""FieldValue"">")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5550, 54, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Hostname input. No validator is built for it, so an empty hostname is not blocked by this
    ''' form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxHostName() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox

        __ctrl = New SolneZa.SDK.Web.UI.TextBox

        Me.TextBoxHostName = __ctrl

        __ctrl.SkinID = "TextBox"

        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "TextBoxHostName"

        ' The tooltip holds a literal {0} placeholder and an HTML b tag. Nothing in this method
        ' fills the placeholder, so the text is assigned exactly as written.
        __ctrl.ToolTip = "This theme is selected automatically when the control panel is accessed using this hostname. <b>The hostname should resolve to {0}</b>."

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5604, 240, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Closes the hostname value cell and row, then opens the logout url row and its FieldName
    ''' cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl("</td>" & ControlChars.NewLine & "                    </tr>" & ControlChars.NewLine & "                    <tr>" & ControlChars.NewLine & "                        <td class=""FieldName"">")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5844, 106, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelLogOutUrl() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label

        __ctrl = New SolneZa.SDK.Web.UI.Label

        Me.LabelLogOutUrl = __ctrl

        __ctrl.SkinID = "Label"

        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "LabelLogOutUrl"

        __ctrl.Text = "Logout Url:"

        __ctrl.EnableViewState = False

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5950, 130, False})
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl("</td>" & ControlChars.NewLine & "                        <td class=""FieldValue"">")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6080, 54, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Logout url input. No validator is built for it, so blank input passes, which the tooltip
    ''' presents as choosing the administrator's default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxLogOutUrl() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox

        __ctrl = New SolneZa.SDK.Web.UI.TextBox

        Me.TextBoxLogOutUrl = __ctrl

        __ctrl.SkinID = "TextBox"

        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "TextBoxLogOutUrl"

        __ctrl.ToolTip = "The url where the user is redirected after logging out. leave blank to use the default url configured by the administrator."

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6134, 229, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Closes the logout url row. The trailing whitespace leads into the server-side
    ''' TRDefaultResellerTheme row that follows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl("</td>" & ControlChars.NewLine & "                    </tr>" & ControlChars.NewLine & "                    ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6363, 54, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Empty FieldName cell for the reseller row, so the checkbox lines up under the value column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.Attributes("class") = "FieldName"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6490, 27, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Flag for a default reseller theme. It is unchecked unless Checked is set elsewhere, because
    ''' this builder never sets it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxDefaultResellerTheme() As SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxDefaultResellerTheme = __ctrl

        __ctrl.SkinID = "CheckBox"

        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "CheckBoxDefaultResellerTheme"

        ' The caption is the checkbox's own Text, which is why the name cell of this row stays
        ' empty.
        __ctrl.Text = "Default reseller theme"

        __ctrl.ToolTip = "If checked, a copy of this theme is assigned to the reseller when it is created. It can still be disabled if you don't want it to show up in the themes li" &
            "st."

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6566, 288, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Value cell of the reseller row, holding the checkbox. It is built the same way as the owner
    ''' value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.Attributes("class") = "FieldValue"
        Dim ctrl As Global.System.Web.UI.Control

        ctrl = Me.__BuildControlCheckBoxDefaultResellerTheme()

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(ctrl)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6543, 316, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the empty name cell and then the checkbox cell. The order again decides the column each
    ''' one lands in.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control33(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctl = __BuildControl__control34()

        __ctrl.Add(__ctl)

        __ctl = __BuildControl__control35()

        __ctrl.Add(__ctl)

    End Sub

    ''' <summary>
    ''' Server-side row for the reseller flag, stored in TRDefaultResellerTheme and given an ID.
    ''' Being a server control rather than literal markup lets code of the class reach the whole row
    ''' at once.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRDefaultResellerTheme() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow

        Me.TRDefaultResellerTheme = __ctrl

        __ctrl.ID = "TRDefaultResellerTheme"

        __BuildControl__control33(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6417, 469, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Whitespace only, placed between the reseller row and the enabled row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl("" & ControlChars.NewLine & "                    ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6886, 22, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Empty FieldName cell for the enabled row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.Attributes("class") = "FieldName"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6968, 27, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Enabled flag for the theme.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxEnabled() As SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxEnabled = __ctrl

        __ctrl.SkinID = "CheckBox"

        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "CheckBoxEnabled"

        __ctrl.Text = "Enabled"

        ' Starts checked, so a theme saved without touching this box is enabled. It is set after
        ' the skin is applied, so it overrides any skin value.
        __ctrl.Checked = True

        __ctrl.ToolTip = "Disable this theme if you don't want it to show up in the themes list."

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7044, 188, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Value cell holding the enabled checkbox.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.Attributes("class") = "FieldValue"
        Dim ctrl As Global.System.Web.UI.Control

        ctrl = Me.__BuildControlCheckBoxEnabled()

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(ctrl)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7021, 216, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the empty name cell and then the enabled checkbox cell, in that order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control37(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctl = __BuildControl__control38()

        __ctrl.Add(__ctl)

        __ctl = __BuildControl__control39()

        __ctrl.Add(__ctl)

    End Sub

    ''' <summary>
    ''' Server-side row for the enabled flag, stored in TREnabled. It follows the same steps as
    ''' TRDefaultResellerTheme.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTREnabled() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow

        Me.TREnabled = __ctrl

        __ctrl.ID = "TREnabled"

        __BuildControl__control37(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6908, 356, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Plain markup row for the default flag: an empty FieldName cell plus an open FieldValue cell.
    ''' Since this row is literal text and not a server control, it cannot be reached by ID the way
    ''' TREnabled can. Only the checkbox inside it can.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl("" & ControlChars.NewLine & "                    <tr>" & ControlChars.NewLine & "                        <td class=""FieldName""></td>" & ControlChars.NewLine & "                        <td class=""FieldValue"">")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7264, 128, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Default flag checkbox. It is unchecked unless set elsewhere. Its tooltip states the rule it
    ''' stands for: the default theme applies when a user has chosen none.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxDefault() As SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxDefault = __ctrl

        __ctrl.SkinID = "CheckBox"

        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "CheckBoxDefault"

        __ctrl.Text = "Default"

        __ctrl.ToolTip = "If the user has not selected a theme, the default theme is used."

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7392, 167, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes the default-flag value cell and row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl("</td>" & ControlChars.NewLine & "                    </tr>" & ControlChars.NewLine & "                    ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7559, 54, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption for the theme type. Unlike the other labels, view state is left at its default, so a
    ''' caption changed at runtime is carried across postbacks.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelThemeType() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label

        __ctrl = New SolneZa.SDK.Web.UI.Label

        Me.LabelThemeType = __ctrl

        __ctrl.SkinID = "Label"

        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "LabelThemeType"

        __ctrl.Text = "Theme Type:"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7696, 106, False})
        Return __ctrl

    End Function

End Class
End Namespace
