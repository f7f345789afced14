' Builds the server control tree for two rows of a permissions table: the row whose PermissionKey
' attribute is "CmdLineBuilder", and the cells of a row labelled "Updates". Each row starts with a
' label cell and then has one cell per access level, each holding a themed checkbox between two
' whitespace literals. The reseller override cells are always emitted with inline display:none.
' Control flows top-down: the row builder hands its cell collection to a filler method, which
' calls the cell builders in column order, and each cell builder calls its literal and checkbox
' builders and appends the results in order. Every function here passes its new control to
' __PageInspector_SetTraceData before returning it; the Sub that fills the cell collection does
' not.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
    Inherits Global.Web.GameHosting.GamePermissions

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this builder by default. The same attribute
    ''' is on every builder below, so stepping through page construction skips this whole tree.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control230() As HtmlTableCell
        ' The "td" tag name is passed explicitly, so this cell renders as a data cell rather than
        ' a header cell.
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        ' IAttributeAccessor.SetAttribute stores the attribute verbatim in the cell's attribute
        ' bag, so class="FieldValue" is emitted as written with no server-side interpretation.
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        ' The leading literal is created before the label so it can be parsed in first and render
        ' to the left of the label text.
        Dim literal As LiteralControl = __BuildControl__control231()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        ' IParserAccessor is the same channel the page parser uses for markup children, so each
        ' call below appends one child in order. Swapping the two AddParsedSubObject calls would
        ' put the label before the whitespace in the output.
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        ' __BuildControlLabelCmdLineBuilder is called only after the literal has been added, so
        ' the label becomes the cell's second child.
        label = __BuildControlLabelCmdLineBuilder()
        parser.AddParsedSubObject(label)
        ' traceData always has five slots in this file. Slot 0 is the control just built and slot
        ' 1 is Nothing. Slots 2 and 3 are integers that differ per control. Slot 4 is True for
        ' each LiteralControl and False for every other control.
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 13791
        traceData(3) = 153
        traceData(4) = False
        ' Registration happens after the cell's children are attached, so the cell handed over
        ' already holds its literal and label.
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control234() As LiteralControl
        ' The text is a line break plus twelve spaces. It is pure indentation that reaches the
        ' HTML output and has no effect on what the checkbox does.
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 14001
        traceData(3) = 14
        ' Slot 4 is True here because this control is a plain LiteralControl, matching every other
        ' literal builder in the file.
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCmdLineBuilderSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        ' The field is assigned before any property is set. Code in the class that reads
        ' CheckBoxCmdLineBuilderSubAdminAccess therefore works with the same instance that is
        ' added to the tree and rendered.
        CheckBoxCmdLineBuilderSubAdminAccess = checkBox
        ' SkinID has to be set before ApplyStyleSheetSkin. Otherwise the call would look up the
        ' default skin for the control type instead of the skin named "CheckBox".
        checkBox.SkinID = "CheckBox"
        ' ApplyStyleSheetSkin reads the stylesheet theme of Me.Page, so this builder relies on the
        ' control already having a page.
        checkBox.ApplyStyleSheetSkin(Me.Page)
        ' The ID is assigned after skinning. It is the name that postback data and FindControl
        ' lookups use to match this checkbox, so it must stay unique within the naming container.
        checkBox.ID = "CheckBoxCmdLineBuilderSubAdminAccess"
        Dim traceData(4) As Object
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 14015
        traceData(3) = 98
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control235() As LiteralControl
        ' This trailing literal is eight spaces after the line break, four fewer than the leading
        ' one, so the closing markup lines up with the cell's own indentation.
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 14113
        traceData(3) = 10
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control233() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        ' The cell gets both the "Centered" class and an inline text-align:center. The inline
        ' style centres the checkbox even if the class defines no alignment.
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As LiteralControl = __BuildControl__control234()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        ' Children are added in three steps: leading whitespace, the checkbox, then trailing
        ' whitespace. Every checkbox cell in this file follows this same pattern.
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        ' The checkbox builder runs between the two literal builders, so the field is set while
        ' the cell is only partly populated. Nothing reads it before this method returns.
        checkBox = __BuildControlCheckBoxCmdLineBuilderSubAdminAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control235()
        parser.AddParsedSubObject(trailing)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 13954
        traceData(3) = 174
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control237() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 14185
        traceData(3) = 14
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCmdLineBuilderResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        ' This field reference is set as the first thing done to the new checkbox, so the rest of
        ' the class sees the reseller-access checkbox as soon as it exists.
        CheckBoxCmdLineBuilderResellerAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxCmdLineBuilderResellerAccess"
        Dim traceData(4) As Object
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 14199
        traceData(3) = 98
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control238() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 14297
        traceData(3) = 10
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control236() As HtmlTableCell
        ' This cell is built the same way as the sub-admin cell, with its own leading literal,
        ' reseller-access checkbox and trailing literal, so the two columns render identically.
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As LiteralControl = __BuildControl__control237()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxCmdLineBuilderResellerAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control238()
        parser.AddParsedSubObject(trailing)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 14138
        traceData(3) = 174
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control240() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 14383
        traceData(3) = 14
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCmdLineBuilderResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        ' The override checkbox is stored in its field and given an ID just like the visible ones.
        ' It still posts back and keeps its state even though its cell is hidden.
        CheckBoxCmdLineBuilderResellerOverride = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxCmdLineBuilderResellerOverride"
        Dim traceData(4) As Object
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 14397
        ' Slot 3 here is 118, a larger value than the other checkboxes' slot 3. Its meaning is
        ' left to __PageInspector_SetTraceData.
        traceData(3) = 118
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control241() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 14515
        traceData(3) = 10
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control239() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        ' display:none is part of the inline style string, so the cell and its checkbox are sent
        ' to the browser but not shown. Removing that fragment is enough to make the override
        ' column visible without touching the checkbox.
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim leading As LiteralControl = __BuildControl__control240()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxCmdLineBuilderResellerOverride()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control241()
        parser.AddParsedSubObject(trailing)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 14322
        traceData(3) = 208
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control243() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 14587
        traceData(3) = 14
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCmdLineBuilderUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        ' The user-access checkbox is stored before skinning, as in the other access builders, so
        ' all four columns expose their checkbox through a field.
        CheckBoxCmdLineBuilderUserAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxCmdLineBuilderUserAccess"
        Dim traceData(4) As Object
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 14601
        traceData(3) = 94
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control244() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 14695
        traceData(3) = 10
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control242() As HtmlTableCell
        ' This builds the last column of the command-line builder row, and it stays visible
        ' because its style has no display:none.
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As LiteralControl = __BuildControl__control243()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxCmdLineBuilderUserAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control244()
        parser.AddParsedSubObject(trailing)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 14540
        traceData(3) = 170
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control229(ByVal __ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control230()
        __ctrl.Add(labelCell)
        Dim subAdminCell As HtmlTableCell = __BuildControl__control233()
        __ctrl.Add(subAdminCell)
        Dim resellerCell As HtmlTableCell = __BuildControl__control236()
        __ctrl.Add(resellerCell)
        ' The override cell is added even though it renders hidden. This keeps the user cell as
        ' the fifth cell of the row.
        Dim overrideCell As HtmlTableCell = __BuildControl__control239()
        __ctrl.Add(overrideCell)
        ' If this Add is removed or reordered, the user checkbox moves to a different column of
        ' the row.
        Dim userCell As HtmlTableCell = __BuildControl__control242()
        __ctrl.Add(userCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control228() As HtmlTableRow
        ' A new HtmlTableRow is created with no attributes. Everything that identifies it comes
        ' from the custom attribute set next.
        Dim row As HtmlTableRow = New HtmlTableRow()
        ' PermissionKey is not a standard HTML attribute. SetAttribute writes it as-is onto the
        ' rendered tr, so the row carries the key "CmdLineBuilder" in its markup.
        CType(row, System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "CmdLineBuilder")
        ' row.Cells is filled before the row is registered for tracing, so the traced row already
        ' holds all five cells.
        __BuildControl__control229(row.Cells)
        Dim traceData(4) As Object
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 13746
        ' Slot 3 is 975 for this row, far larger than for any single cell. The row is registered
        ' only after its whole subtree has been built.
        traceData(3) = 975
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control248() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 14788
        traceData(3) = 14
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control249() As LiteralControl
        ' This literal holds the visible caption "Updates" rather than whitespace. It is the only
        ' child of the label built below.
        Dim literal As LiteralControl = New LiteralControl("Updates")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 14868
        traceData(3) = 7
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelUpdates() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        ' LabelUpdates is assigned before skinning, so the field and the rendered label are the
        ' same object.
        LabelUpdates = label
        label.SkinID = "Label"
        ' The "Label" skin is applied from Me.Page's stylesheet theme before the ID is set, the
        ' same order the checkbox builders use.
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelUpdates"
        ' The caption literal is added through IParserAccessor instead of the label's Text
        ' property, so the text reaches the label as a parsed child control.
        Dim literal As LiteralControl = __BuildControl__control249()
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(literal)
        Dim traceData(4) As Object
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 14802
        traceData(3) = 92
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control247() As HtmlTableCell
        ' This is the first cell of the Updates row. It is built like the command-line builder
        ' label cell: a FieldValue class, leading whitespace, then a label.
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal As LiteralControl = __BuildControl__control248()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        ' __BuildControlLabelUpdates sets the LabelUpdates field as a side effect, so calling it
        ' twice would leave the field pointing at the second label.
        label = __BuildControlLabelUpdates()
        parser.AddParsedSubObject(label)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 14765
        traceData(3) = 134
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control251() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 14956
        traceData(3) = 14
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxUpdatesSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        ' The Updates sub-admin checkbox is held in its own field, separate from the command-line
        ' builder one, so the two rows keep independent checked states.
        CheckBoxUpdatesSubAdminAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        ' This ID differs from "CheckBoxCmdLineBuilderSubAdminAccess" only in the permission part,
        ' which keeps both IDs unique in the same naming container.
        checkBox.ID = "CheckBoxUpdatesSubAdminAccess"
        Dim traceData(4) As Object
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 14970
        traceData(3) = 91
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control252() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 15061
        traceData(3) = 10
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control250() As HtmlTableCell
        ' The sub-admin cell for Updates matches its command-line builder counterpart: "Centered"
        ' class, inline centering, and a checkbox between whitespace literals.
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As LiteralControl = __BuildControl__control251()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxUpdatesSubAdminAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control252()
        parser.AddParsedSubObject(trailing)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 14909
        traceData(3) = 167
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control254() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 15133
        traceData(3) = 14
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxUpdatesResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        ' Assigning CheckBoxUpdatesResellerAccess here lets later code read the Updates reseller
        ' setting without searching the control tree.
        CheckBoxUpdatesResellerAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxUpdatesResellerAccess"
        Dim traceData(4) As Object
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 15147
        traceData(3) = 91
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control255() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 15238
        traceData(3) = 10
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control253() As HtmlTableCell
        ' The reseller column of the Updates row, built in the same three-child order as every
        ' other checkbox cell.
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As LiteralControl = __BuildControl__control254()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxUpdatesResellerAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control255()
        parser.AddParsedSubObject(trailing)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 15086
        traceData(3) = 167
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control257() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 15324
        traceData(3) = 14
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxUpdatesResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        ' The Updates override checkbox is skinned and named like the others. It takes part in
        ' postback even though the cell built for it is hidden.
        CheckBoxUpdatesResellerOverride = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxUpdatesResellerOverride"
        Dim traceData(4) As Object
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 15338
        traceData(3) = 111
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control258() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 15449
        traceData(3) = 10
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control256() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        ' Like the command-line builder override cell, this one carries display:none inline, so
        ' the Updates override column stays hidden in the browser.
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim leading As LiteralControl = __BuildControl__control257()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        ' The checkbox goes in as the middle child of the hidden cell, so hiding the cell also
        ' hides the checkbox.
        checkBox = __BuildControlCheckBoxUpdatesResellerOverride()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control258()
        parser.AddParsedSubObject(trailing)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 15263
        traceData(3) = 201
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control260() As LiteralControl
        ' Leading whitespace for the Updates user-access cell, the same twelve-space indent as the
        ' other leading literals.
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 15521
        traceData(3) = 14
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxUpdatesUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        ' CheckBoxUpdatesUserAccess is assigned before SkinID and ApplyStyleSheetSkin, matching
        ' the order of every other checkbox builder in the file.
        CheckBoxUpdatesUserAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        ' The user-access ID follows the same naming as the other Updates checkboxes, with the
        ' permission name followed by the access level.
        checkBox.ID = "CheckBoxUpdatesUserAccess"
        Dim traceData(4) As Object
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 15535
        traceData(3) = 87
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return checkBox
    End Function
End Class
End Namespace
