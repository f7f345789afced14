' Builds, as a tree of ASP.NET server controls, the table markup for two permission rows of the
' game-permissions user control: a complete "ScheduledGameSwitcher" row and the first parts of a
' "Scheduled Restart" row. Each row is assembled bottom-up: small builders create whitespace
' literals, skinned checkboxes and a label; cell builders wrap these in centered td cells; a row
' builder adds the cells in column order and tags the tr with a PermissionKey attribute. Each
' checkbox and label builder also stores its control in an instance field, which is how the
' inherited GamePermissions code reaches these controls. Every builder passes its new control to
' __PageInspector_SetTraceData before returning it.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports Web
Imports Web.GameHosting

Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
    Inherits Web.GameHosting.GamePermissions

    ''' <summary>
    ''' Creates the sub-admin access checkbox for the scheduled game switcher row. Callers must use
    ''' the returned instance, because it is the same object now held in the field.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxScheduledGameSwitcherSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        ' The field is assigned before any other setup, so the class always refers to the exact
        ' control that goes into the tree and whose checked state is read back on postback.
        Me.CheckBoxScheduledGameSwitcherSubAdminAccess = checkBox
        checkBox.SkinID = "CheckBox"
        ' ApplyStyleSheetSkin looks up the page theme's stylesheet skin by SkinID, so SkinID has
        ' to be set first. Otherwise the "CheckBox" skin would not be applied.
        checkBox.ApplyStyleSheetSkin(Me.Page)
        ' The ID matches the field name. It must be unique within the user control because posted
        ' checkbox values are matched back to controls by their unique ID.
        checkBox.ID = "CheckBoxScheduledGameSwitcherSubAdminAccess"
        ' Registers the control with the trace hook. The last argument is False here, but True for
        ' the plain whitespace literals.
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 23799, 123, False})
        Return checkBox
    End Function

    ''' <summary>
    ''' Whitespace literal (a newline plus eight spaces) that closes the sub-admin cell after its
    ''' checkbox. It only affects the layout of the rendered HTML.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control405() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 23922, 10, True})
        Return literal
    End Function

    ''' <summary>
    ''' Builds the centered td that holds the switcher row's sub-admin checkbox between a leading
    ''' and a trailing whitespace literal.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control403() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        ' Sets the attribute through IAttributeAccessor, which writes it out verbatim as an HTML
        ' attribute of the td rather than as a typed property.
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control404()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        ' Children are added through IParserAccessor in the order they should render: leading
        ' literal, checkbox, trailing literal. Reordering these calls reorders the output markup.
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = Me.__BuildControlCheckBoxScheduledGameSwitcherSubAdminAccess()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = Me.__BuildControl__control405()
        parser.AddParsedSubObject(trailingLiteral)
        ' The cell is traced only after all its children are attached, so the traced object is the
        ' finished cell.
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 23738, 199, False})
        Return cell
    End Function

    ''' <summary>
    ''' Leading whitespace literal (a newline plus twelve spaces) for the reseller access cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control407() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 23994, 14, True})
        Return literal
    End Function

    ''' <summary>
    ''' Creates the reseller access checkbox, stores it in
    ''' CheckBoxScheduledGameSwitcherResellerAccess and skins it the same way as the other
    ''' checkboxes. Its ID must stay equal to the field name.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxScheduledGameSwitcherResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxScheduledGameSwitcherResellerAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxScheduledGameSwitcherResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 24008, 123, False})
        Return checkBox
    End Function

    ''' <summary>
    ''' Trailing whitespace literal for the reseller access cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control408() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 24131, 10, True})
        Return literal
    End Function

    ''' <summary>
    ''' Builds the visible, centered reseller access cell: leading literal, reseller checkbox,
    ''' trailing literal, in that order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control406() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control407()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = Me.__BuildControlCheckBoxScheduledGameSwitcherResellerAccess()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = Me.__BuildControl__control408()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 23947, 199, False})
        Return cell
    End Function

    ''' <summary>
    ''' Leading whitespace literal for the hidden reseller-overrides cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control410() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 24217, 14, True})
        Return literal
    End Function

    ''' <summary>
    ''' Creates the reseller-overrides checkbox and stores it in
    ''' CheckBoxScheduledGameSwitcherResellerOverrides. The checkbox is built and skinned like the
    ''' others even though its cell is hidden.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxScheduledGameSwitcherResellerOverrides() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxScheduledGameSwitcherResellerOverrides = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxScheduledGameSwitcherResellerOverrides"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 24231, 126, False})
        Return checkBox
    End Function

    ''' <summary>
    ''' Trailing whitespace literal for the reseller-overrides cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control411() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 24357, 10, True})
        Return literal
    End Function

    ''' <summary>
    ''' Builds the reseller-overrides cell. It differs from the other checkbox cells only in its
    ''' inline style.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control409() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        ' display:none hides the column in the browser only. The td and its checkbox are still
        ' rendered and still belong to the form, so a checked box is still posted back.
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control410()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = Me.__BuildControlCheckBoxScheduledGameSwitcherResellerOverrides()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = Me.__BuildControl__control411()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 24156, 216, False})
        Return cell
    End Function

    ''' <summary>
    ''' Leading whitespace literal for the user access cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control413() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 24429, 14, True})
        Return literal
    End Function

    ''' <summary>
    ''' Creates the user access checkbox for the switcher row and stores it in
    ''' CheckBoxScheduledGameSwitcherUserAccess before skinning it and giving it its ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxScheduledGameSwitcherUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxScheduledGameSwitcherUserAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxScheduledGameSwitcherUserAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 24443, 101, False})
        Return checkBox
    End Function

    ''' <summary>
    ''' Trailing whitespace literal that ends the last cell of the switcher row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control414() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 24544, 10, True})
        Return literal
    End Function

    ''' <summary>
    ''' Builds the centered user access cell, which is the fifth and last column of the switcher
    ''' row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control412() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control413()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = Me.__BuildControlCheckBoxScheduledGameSwitcherUserAccess()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = Me.__BuildControl__control414()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 24382, 177, False})
        Return cell
    End Function

    ''' <summary>
    ''' Fills the given cell collection of the switcher row. Each cell is built and added
    ''' immediately, so the sequence of Add calls fixes the column order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control399(ByVal __ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = Me.__BuildControl__control400()
        ' The label cell goes first so the row's caption sits in the leftmost column.
        __ctrl.Add(labelCell)
        Dim subAdminCell As HtmlTableCell = Me.__BuildControl__control403()
        __ctrl.Add(subAdminCell)
        Dim resellerCell As HtmlTableCell = Me.__BuildControl__control406()
        __ctrl.Add(resellerCell)
        ' The hidden reseller-overrides column sits between reseller and user access. Removing or
        ' moving it would shift every later column relative to the other rows.
        Dim resellerOverridesCell As HtmlTableCell = Me.__BuildControl__control409()
        __ctrl.Add(resellerOverridesCell)
        Dim userCell As HtmlTableCell = Me.__BuildControl__control412()
        __ctrl.Add(userCell)
    End Sub

    ''' <summary>
    ''' Builds the complete tr for the scheduled game switcher permission: a custom attribute first,
    ''' then all five cells.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control398() As HtmlTableRow
        Dim row As New HtmlTableRow()
        ' PermissionKey is a non-standard attribute, rendered as-is on the tr. Its value
        ' "ScheduledGameSwitcher" labels the row in the HTML output.
        CType(row, IAttributeAccessor).SetAttribute("PermissionKey", "ScheduledGameSwitcher")
        ' Passes row.Cells directly, so the cells are added straight into the row rather than
        ' being collected separately and copied over.
        Me.__BuildControl__control399(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 23517, 1053, False})
        Return row
    End Function

    ''' <summary>
    ''' Leading whitespace literal inside the label cell of the Scheduled Restart row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control418() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 24646, 14, True})
        Return literal
    End Function

    ''' <summary>
    ''' Literal holding the caption text "Scheduled Restart", which becomes the child content of
    ''' LabelScheduledRestart.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control419() As LiteralControl
        Dim literal As New LiteralControl("Scheduled Restart")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 24735, 17, True})
        Return literal
    End Function

    ''' <summary>
    ''' Creates the skinned label for the restart row and stores it in LabelScheduledRestart. The
    ''' caption comes from a parsed child literal, not from a direct property assignment.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelScheduledRestart() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelScheduledRestart = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelScheduledRestart"
        Dim text As LiteralControl = Me.__BuildControl__control419()
        Dim parser As IParserAccessor = label
        ' Adding the caption literal through IParserAccessor makes the label treat the text as
        ' markup content between its tags.
        parser.AddParsedSubObject(text)
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 24660, 111, False})
        Return label
    End Function

    ''' <summary>
    ''' Builds the restart row's caption cell with the FieldValue class. Unlike the checkbox cells,
    ''' it gets no centering style and no trailing literal; the label is its last child.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control417() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        ' Only the class attribute is set here. Any alignment for this cell comes from whatever
        ' styles the page applies to that class.
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control418()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = Me.__BuildControlLabelScheduledRestart()
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 24623, 153, False})
        Return cell
    End Function

    ''' <summary>
    ''' Leading whitespace literal for the restart row's sub-admin cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control421() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 24833, 14, True})
        Return literal
    End Function

    ''' <summary>
    ''' Creates CheckBoxScheduledRestartSubAdminAccess, following the same sequence as the switcher
    ''' checkboxes: field first, then skin ID, skin application and ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxScheduledRestartSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxScheduledRestartSubAdminAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxScheduledRestartSubAdminAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 24847, 118, False})
        Return checkBox
    End Function

    ''' <summary>
    ''' Trailing whitespace literal for the restart sub-admin cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control422() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 24965, 10, True})
        Return literal
    End Function

    ''' <summary>
    ''' Builds the centered sub-admin cell of the restart row. Its structure mirrors the switcher
    ''' row's sub-admin cell, so the two rows line up column for column.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control420() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control421()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = Me.__BuildControlCheckBoxScheduledRestartSubAdminAccess()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = Me.__BuildControl__control422()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 24786, 194, False})
        Return cell
    End Function

    ''' <summary>
    ''' Leading whitespace literal for the restart reseller access cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control424() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 25037, 14, True})
        Return literal
    End Function

    ''' <summary>
    ''' Creates CheckBoxScheduledRestartResellerAccess. Its ID is distinct from the switcher row's
    ''' reseller checkbox, which keeps the posted values of the two rows apart.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxScheduledRestartResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxScheduledRestartResellerAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxScheduledRestartResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 25051, 118, False})
        Return checkBox
    End Function

    ''' <summary>
    ''' Trailing whitespace literal for the restart reseller access cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control425() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 25169, 10, True})
        Return literal
    End Function

    ''' <summary>
    ''' Builds the visible, centered reseller access cell of the restart row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control423() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control424()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = Me.__BuildControlCheckBoxScheduledRestartResellerAccess()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = Me.__BuildControl__control425()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 24990, 194, False})
        Return cell
    End Function

    ''' <summary>
    ''' Leading whitespace literal for the restart row's hidden reseller-overrides cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control427() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 25255, 14, True})
        Return literal
    End Function

    ''' <summary>
    ''' Creates CheckBoxScheduledRestartResellerOverrides and stores it in its field before skinning
    ''' it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxScheduledRestartResellerOverrides() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxScheduledRestartResellerOverrides = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxScheduledRestartResellerOverrides"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 25269, 121, False})
        Return checkBox
    End Function

    ''' <summary>
    ''' Trailing whitespace literal for the restart reseller-overrides cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control428() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 25390, 10, True})
        Return literal
    End Function

    ''' <summary>
    ''' Builds the restart row's reseller-overrides cell in the same column position as the switcher
    ''' row's overrides cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control426() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        ' Hidden with display:none like the switcher row's overrides column, so both rows keep the
        ' same number of rendered tds.
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim leadingLiteral As LiteralControl = Me.__BuildControl__control427()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = Me.__BuildControlCheckBoxScheduledRestartResellerOverrides()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = Me.__BuildControl__control428()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 25194, 211, False})
        Return cell
    End Function

    ''' <summary>
    ''' Leading whitespace literal meant to come before the restart row's user access checkbox.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control430() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 25462, 14, True})
        Return literal
    End Function

    ''' <summary>
    ''' Creates CheckBoxScheduledRestartUserAccess and stores it in its field, giving it the shared
    ''' "CheckBox" skin and an ID equal to the field name.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxScheduledRestartUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxScheduledRestartUserAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxScheduledRestartUserAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 25476, 96, False})
        Return checkBox
    End Function

    ''' <summary>
    ''' Whitespace literal (a newline plus eight spaces) of the kind that follows a checkbox inside
    ''' its cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control431() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 25572, 10, True})
        Return literal
    End Function

End Class
End Namespace
