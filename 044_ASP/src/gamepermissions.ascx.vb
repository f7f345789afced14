' Builds two rows of a permissions table. One row's rendered tr carries PermissionKey
' "GeneralAccess" and the other carries "StartStop". Each row gets five cells in a fixed order: a
' leading cell, then four centred cells that each wrap one skinned checkbox, for sub-admin access,
' reseller access, a hidden reseller override and user access. Control runs top-down: a row
' builder hands its Cells collection to a filling Sub, which calls each cell builder, and each
' cell builder calls the literal and checkbox builders and adds their results as parsed children.
' Each checkbox, and the Start/Stop label, is stored in a field of the class as it is created, so
' other members reach the same instances through those fields.
Imports SolneZa.SDK.Web.UI


Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
    Inherits Web.GameHosting.GamePermissions

    ''' <summary>
    ''' Builds the sub-admin access cell of the GeneralAccess row. The returned td holds three
    ''' children: an indentation literal, CheckBoxGeneralAccessSubAdminAccess and a closing
    ''' whitespace literal. The DebuggerNonUserCode attribute makes the debugger step over this
    ''' member under Just My Code, as it does for every builder here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control29() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        ' Attributes set through IAttributeAccessor render verbatim on the td. The inline
        ' text-align therefore centres the content whatever the Centered class defines.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control30()
        ' One IParserAccessor reference serves all three adds. AddParsedSubObject appends to the
        ' cell's children, so the call order below fixes the rendered order: whitespace, checkbox,
        ' whitespace.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox
        __ctrl2 = Me.__BuildControlCheckBoxGeneralAccessSubAdminAccess()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control31()
        __parser.AddParsedSubObject(__ctrl3)
        ' The cell is reported through __PageInspector_SetTraceData only after all its children
        ' are attached, so the object passed is the finished cell that is returned.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2346, 173, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns a new literal of a line break plus twelve spaces. It is placed before the reseller
    ''' access checkbox so the rendered HTML keeps the markup's indentation.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control33() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2576, 14, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Creates the reseller access checkbox of the GeneralAccess row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlCheckBoxGeneralAccessResellerAccess() As SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New SolneZa.SDK.Web.UI.CheckBox()
        ' The field is assigned before any configuration, so it points at the very instance that
        ' control32 adds to the cell. Settings applied later through either reference affect the
        ' same checkbox.
        Me.CheckBoxGeneralAccessResellerAccess = __ctrl
        ' SkinID has to be set before ApplyStyleSheetSkin, because that call looks up the skin by
        ' this ID in the page's stylesheet theme. Swapping the two lines would apply the unnamed
        ' default skin, or none at all.
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        ' The ID feeds the control's UniqueID and client ID, which postback data and client script
        ' use to find it. Renaming it would stop the posted checked state from matching this
        ' control.
        __ctrl.ID = "CheckBoxGeneralAccessResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2590, 97, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns a new literal of a line break and eight spaces. It closes the reseller access cell's
    ''' content at the outer indentation level.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control34() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2687, 10, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the reseller access cell (third column) of the GeneralAccess row. Its attributes and
    ''' child order match the sub-admin cell; only the checkbox differs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control32() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control33()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox
        __ctrl2 = Me.__BuildControlCheckBoxGeneralAccessResellerAccess()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control34()
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2529, 173, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns the twelve-space leading literal for the reseller override cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control36() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2773, 14, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Creates the reseller override checkbox of the GeneralAccess row. It uses the same
    ''' skin-then-ID order as the other checkboxes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlCheckBoxGeneralAccessResellerOverride() As SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxGeneralAccessResellerOverride = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxGeneralAccessResellerOverride"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2787, 99, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns the eight-space trailing literal for the reseller override cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control37() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2886, 10, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the reseller override cell, the fourth column of the GeneralAccess row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control35() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        ' display:none hides the whole cell in the browser, but the checkbox is still rendered
        ' into the form. Its field still exists on the server, and a checked box still posts its
        ' value. Removing display:none makes the column visible without any other change.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control36()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox
        __ctrl2 = Me.__BuildControlCheckBoxGeneralAccessResellerOverride()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control37()
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2712, 189, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns the twelve-space leading literal for the user access cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control39() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2958, 14, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Creates the user access checkbox of the GeneralAccess row. It is the only checkbox here
    ''' given a client-side click handler.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlCheckBoxGeneralAccessUserAccess() As SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxGeneralAccessUserAccess = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxGeneralAccessUserAccess"
        ' The rendered element receives an onclick that calls the client function EnableAccess,
        ' passing the element that carries the attribute. That function has to exist in the page's
        ' script, or each click raises a browser script error.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "EnableAccess(this)")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2972, 122, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns the eight-space trailing literal for the user access cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control40() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3094, 10, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the user access cell, the last column of the GeneralAccess row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control38() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control39()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox
        __ctrl2 = Me.__BuildControlCheckBoxGeneralAccessUserAccess()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control40()
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2911, 198, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Fills the GeneralAccess row's cell collection in place, which is why it is a Sub that takes
    ''' the collection rather than returning a value. The order of the Add calls is the column
    ''' order: the cell from control26, sub-admin, reseller access, hidden reseller override, user
    ''' access. control42 uses the same order, so both rows line up column by column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control25(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl1 = Me.__BuildControl__control26()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl2 = Me.__BuildControl__control29()
        __ctrl.Add(__ctrl2)
        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl3 = Me.__BuildControl__control32()
        __ctrl.Add(__ctrl3)
        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl4 = Me.__BuildControl__control35()
        __ctrl.Add(__ctrl4)
        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl5 = Me.__BuildControl__control38()
        __ctrl.Add(__ctrl5)

    End Sub

    ''' <summary>
    ''' Builds the GeneralAccess row. The row is complete, with its attribute and all five cells,
    ''' before it is returned.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control24() As System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow()
        ' PermissionKey is not a standard attribute, so the rendered tr carries it as written. Its
        ' value "GeneralAccess" is the only marker that tells this row apart from the StartStop
        ' row built by control41.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "GeneralAccess")
        ' The cells are added straight into the row's own Cells collection, so the new row owns
        ' them as soon as the call returns.
        Me.__BuildControl__control25(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2102, 1018, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns the twelve-space literal that precedes the Start/Stop label in the StartStop row's
    ''' first cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control44() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3189, 14, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns the literal text "Start/Stop". Added as the label's only child, it serves as the
    ''' label's default caption.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control45() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("Start/Stop")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3289, 10, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Creates LabelStartStop with the "Label" skin, using the same field-first, skin-then-ID order
    ''' as the checkboxes. Its caption comes from a child literal, not from a property set here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlLabelStartStop() As SolneZa.SDK.Web.UI.Label

        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        __ctrl = New SolneZa.SDK.Web.UI.Label()
        Me.LabelStartStop = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelStartStop"
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control45()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3203, 115, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the first cell of the StartStop row. Unlike the checkbox cells, it uses class
    ''' FieldValue with no inline centring. It holds only a leading literal and the label, with no
    ''' trailing whitespace literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control43() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control44()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.Label
        __ctrl2 = Me.__BuildControlLabelStartStop()
        __parser.AddParsedSubObject(__ctrl2)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3166, 157, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns the twelve-space leading literal for the StartStop sub-admin cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control47() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3380, 14, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Creates the sub-admin access checkbox of the StartStop row. It has no click handler and no
    ''' preset state, so it starts unchecked.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlCheckBoxStartStopSubAdminAccess() As SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxStartStopSubAdminAccess = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxStartStopSubAdminAccess"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3394, 93, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns the eight-space trailing literal for the StartStop sub-admin cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control48() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3487, 10, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the StartStop sub-admin cell, the second column, matching the GeneralAccess sub-admin
    ''' cell's attributes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control46() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control47()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox
        __ctrl2 = Me.__BuildControlCheckBoxStartStopSubAdminAccess()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control48()
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3333, 169, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns the twelve-space leading literal for the StartStop reseller access cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control50() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3559, 14, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Creates the reseller access checkbox of the StartStop row and stores it in
    ''' CheckBoxStartStopResellerAccess.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlCheckBoxStartStopResellerAccess() As SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxStartStopResellerAccess = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxStartStopResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3573, 93, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns the eight-space trailing literal for the StartStop reseller access cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control51() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3666, 10, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the StartStop reseller access cell, the third column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control49() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control50()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox
        __ctrl2 = Me.__BuildControlCheckBoxStartStopResellerAccess()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control51()
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3512, 169, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns the twelve-space leading literal for the StartStop reseller override cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control53() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3752, 14, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Creates the reseller override checkbox of the StartStop row. Like its GeneralAccess
    ''' counterpart, it sits in a hidden cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlCheckBoxStartStopResellerOverride() As SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxStartStopResellerOverride = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxStartStopResellerOverride"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3766, 95, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns the eight-space trailing literal for the StartStop reseller override cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control54() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3861, 10, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the StartStop reseller override cell, the fourth column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control52() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        ' The same display:none as control35, so the override column stays hidden in both rows
        ' while its checkboxes remain in the form.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control53()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox
        __ctrl2 = Me.__BuildControlCheckBoxStartStopResellerOverride()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control54()
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3691, 185, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns the twelve-space leading literal for the StartStop user access cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control56() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3933, 14, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Creates the StartStop user access checkbox. Unlike the GeneralAccess user access box, it has
    ''' no onclick but starts checked.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlCheckBoxStartStopUserAccess() As SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxStartStopUserAccess = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxStartStopUserAccess"
        ' Checked is set through the standard WebControls CheckBox type, so a first request
        ' renders the box ticked. On a postback, the posted data loaded after the tree is built
        ' replaces this default, and a box left unticked posts nothing and ends up unchecked.
        CType(__ctrl, System.Web.UI.WebControls.CheckBox).Checked = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3947, 104, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Returns the eight-space trailing literal for the StartStop user access cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control57() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4051, 10, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the StartStop user access cell, the last column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control55() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim __ctrl1 As System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control56()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox
        __ctrl2 = Me.__BuildControlCheckBoxStartStopUserAccess()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl3 As System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control57()
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3886, 180, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Fills the StartStop row's cells in the same column order as control25: label cell,
    ''' sub-admin, reseller access, hidden reseller override, user access. Reordering these calls
    ''' moves columns out of line with the GeneralAccess row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control42(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl1 = Me.__BuildControl__control43()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl2 = Me.__BuildControl__control46()
        __ctrl.Add(__ctrl2)
        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl3 = Me.__BuildControl__control49()
        __ctrl.Add(__ctrl3)
        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl4 = Me.__BuildControl__control52()
        __ctrl.Add(__ctrl4)
        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl5 = Me.__BuildControl__control55()
        __ctrl.Add(__ctrl5)

    End Sub

    ''' <summary>
    ''' Builds the StartStop row in the same way as control24: the attribute is set first, then the
    ''' cells are filled, then the finished row is reported and returned.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control41() As System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow()
        ' The value "StartStop" on the rendered tr's PermissionKey attribute distinguishes this
        ' row from the GeneralAccess row.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "StartStop")
        Me.__BuildControl__control42(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3126, 951, False})
        Return __ctrl

    End Function

End Class
End Namespace
