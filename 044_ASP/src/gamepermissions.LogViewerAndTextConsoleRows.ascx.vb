' Builds part of a game-hosting permissions grid as a control tree: one table row keyed
' "LogViewer", and the cells of a second row for the text-console log viewer. Control runs
' top-down. The row builder fills its cell collection, which calls one builder per cell. Each cell
' builder then calls builders for a leading whitespace literal, a caption label or a permission
' checkbox, and (for checkbox cells) a trailing literal, adding them in that order. Each label and
' checkbox builder also stores its new control in a field of the class, so other class code can
' reach it by name after the tree is built. The order of child additions is the order of the
' rendered markup, so reordering calls changes the page layout.
Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
    Inherits Global.Web.GameHosting.GamePermissions

    ''' <summary>
    ''' Creates the caption label for the LogViewer row. The DebuggerNonUserCode attribute, present
    ''' on every builder here, makes the debugger step over this method when only user code is
    ''' debugged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelLogViewer() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label

        ' The field is assigned before any configuration, so it already points at this instance if
        ' a later step throws. Each call creates a new label and replaces whatever the field held.
        Me.LabelLogViewer = __ctrl

        ' SkinID must be set before ApplyStyleSheetSkin, because that call picks the page's style
        ' sheet theme skin by this ID. Set afterwards, the "Label" skin would not be applied.
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        ' The ID is given after skinning. The rendered element's client id is derived from it
        ' together with the naming container, so renaming it changes the markup ids.
        __ctrl.ID = "LabelLogViewer"

        Dim __control1 As System.Web.UI.LiteralControl
        ' The caption is a literal child control rather than the Text property. Adding it through
        ' IParserAccessor makes it the label's content, as if written between its tags.
        __control1 = Me.__BuildControl__control147

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__control1)

        ' Registers the finished control with the page-inspector trace hook just before returning
        ' it. Every builder here does this as its last step, after all children are attached.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8891, 111, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control145() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As System.Web.UI.IParserAccessor

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")


        ' Attributes added to an HtmlTableCell are rendered as written on the td element.
        __ctrl.Attributes.Add("class", "FieldValue")

        Dim __control2 As System.Web.UI.LiteralControl
        __control2 = Me.__BuildControl__control146

        ' The cast exposes AddParsedSubObject, which appends to the cell's Controls. Children
        ' render in the order added, so the literal appears before the label.
        __parser = __ctrl

        __parser.AddParsedSubObject(__control2)

        Dim __control1 As Global.SolneZa.SDK.Web.UI.Label
        ' Building the label here also sets the LabelLogViewer field as a side effect, so the
        ' field is only populated once this cell has been built.
        __control1 = Me.__BuildControlLabelLogViewer

        __parser.AddParsedSubObject(__control1)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8854, 153, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control149() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            ")

        ' The final flag passed to the trace hook is True for each literal builder in this class
        ' part and False for labels, checkboxes, cells and the row.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9064, 14, True})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxLogViewerSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxLogViewerSubAdminAccess = __ctrl

        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxLogViewerSubAdminAccess"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9078, 93, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control150() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9171, 10, True})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control148() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As System.Web.UI.IParserAccessor

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")


        ' Centering is given twice, by the Centered class and by an inline style. The inline
        ' text-align applies even where no class rule sets alignment, and it takes precedence over
        ' a conflicting class rule.
        __ctrl.Attributes.Add("class", "Centered")

        __ctrl.Attributes.Add("style", "text-align:center")

        Dim __control2 As System.Web.UI.LiteralControl
        __control2 = Me.__BuildControl__control149

        __parser = __ctrl

        ' Three children are added in a fixed order: twelve-space literal, checkbox, eight-space
        ' literal. Swapping them only changes whitespace placement, but dropping the checkbox
        ' would leave the cell empty.
        __parser.AddParsedSubObject(__control2)

        Dim __control1 As Global.SolneZa.SDK.Web.UI.CheckBox
        __control1 = Me.__BuildControlCheckBoxLogViewerSubAdminAccess

        __parser.AddParsedSubObject(__control1)

        Dim __control3 As System.Web.UI.LiteralControl
        __control3 = Me.__BuildControl__control150

        __parser.AddParsedSubObject(__control3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9017, 169, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control152() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9243, 14, True})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxLogViewerResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxLogViewerResellerAccess = __ctrl

        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxLogViewerResellerAccess"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9257, 93, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control153() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9350, 10, True})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control151() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As System.Web.UI.IParserAccessor

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")


        __ctrl.Attributes.Add("class", "Centered")

        __ctrl.Attributes.Add("style", "text-align:center")

        Dim __control2 As System.Web.UI.LiteralControl
        __control2 = Me.__BuildControl__control152

        __parser = __ctrl

        __parser.AddParsedSubObject(__control2)

        Dim __control1 As Global.SolneZa.SDK.Web.UI.CheckBox
        __control1 = Me.__BuildControlCheckBoxLogViewerResellerAccess

        __parser.AddParsedSubObject(__control1)

        Dim __control3 As System.Web.UI.LiteralControl
        __control3 = Me.__BuildControl__control153

        __parser.AddParsedSubObject(__control3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9196, 169, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control155() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9436, 14, True})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxLogViewerResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxLogViewerResellerOverride = __ctrl

        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxLogViewerResellerOverride"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9450, 95, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control156() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9545, 10, True})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control154() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As System.Web.UI.IParserAccessor

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")


        __ctrl.Attributes.Add("class", "Centered")

        ' The display:none rule hides this cell in the browser, but the td and checkbox are still
        ' rendered. A checked box inside it is still posted with the form, so the server still
        ' receives its state. Removing the rule would make the cell visible in the row.
        __ctrl.Attributes.Add("style", "text-align:center;display:none;")

        Dim __control2 As System.Web.UI.LiteralControl
        __control2 = Me.__BuildControl__control155

        __parser = __ctrl

        __parser.AddParsedSubObject(__control2)

        Dim __control1 As Global.SolneZa.SDK.Web.UI.CheckBox
        __control1 = Me.__BuildControlCheckBoxLogViewerResellerOverride

        __parser.AddParsedSubObject(__control1)

        Dim __control3 As System.Web.UI.LiteralControl
        __control3 = Me.__BuildControl__control156

        __parser.AddParsedSubObject(__control3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9375, 185, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control158() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9617, 14, True})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxLogViewerUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxLogViewerUserAccess = __ctrl

        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxLogViewerUserAccess"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9631, 89, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control159() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9720, 10, True})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control157() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As System.Web.UI.IParserAccessor

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")


        __ctrl.Attributes.Add("class", "Centered")

        __ctrl.Attributes.Add("style", "text-align:center")

        Dim __control2 As System.Web.UI.LiteralControl
        __control2 = Me.__BuildControl__control158

        __parser = __ctrl

        __parser.AddParsedSubObject(__control2)

        Dim __control1 As Global.SolneZa.SDK.Web.UI.CheckBox
        __control1 = Me.__BuildControlCheckBoxLogViewerUserAccess

        __parser.AddParsedSubObject(__control1)

        Dim __control3 As System.Web.UI.LiteralControl
        __control3 = Me.__BuildControl__control159

        __parser.AddParsedSubObject(__control3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9570, 165, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control144(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __control2 As System.Web.UI.HtmlControls.HtmlTableCell
        __control2 = Me.__BuildControl__control145

        ' HtmlTableCellCollection.Add appends, so each cell lands after the one before it.
        __ctrl.Add(__control2)

        ' The same local is reused for every cell. The collection keeps each earlier cell once it
        ' has been added, so overwriting the local loses nothing.
        __control2 = Me.__BuildControl__control148

        __ctrl.Add(__control2)

        __control2 = Me.__BuildControl__control151

        __ctrl.Add(__control2)

        __control2 = Me.__BuildControl__control154

        __ctrl.Add(__control2)

        __control2 = Me.__BuildControl__control157

        __ctrl.Add(__control2)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control143() As System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow

        ' A non-standard attribute on an HtmlTableRow is rendered as-is on the tr. The row's
        ' markup therefore carries PermissionKey="LogViewer" next to its checkboxes.
        __ctrl.Attributes.Add("PermissionKey", "LogViewer")

        ' Cells are added through the row's Cells collection rather than as parsed children, since
        ' an HtmlTableRow accepts only HtmlTableCell children. Building all five cells here also
        ' sets the label and four checkbox fields.
        Me.__BuildControl__control144(__ctrl.Cells)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8814, 932, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control163() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9826, 14, True})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control164() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        ' The caption splits after "Log " with CR-LF and twelve spaces. HTML collapses that run to
        ' one space, so the label displays "Log Viewer (Text Console Output)".
        __ctrl = New System.Web.UI.LiteralControl("Log " & vbCrLf & "            Viewer (Text Console Output)")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9919, 46, True})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelLogViewerTextConsole() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label

        Me.LabelLogViewerTextConsole = __ctrl

        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLogViewerTextConsole"

        Dim __control1 As System.Web.UI.LiteralControl
        __control1 = Me.__BuildControl__control164

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__control1)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9840, 144, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control162() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As System.Web.UI.IParserAccessor

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")


        __ctrl.Attributes.Add("class", "FieldValue")

        Dim __control4 As System.Web.UI.LiteralControl
        __control4 = Me.__BuildControl__control163

        __parser = __ctrl

        __parser.AddParsedSubObject(__control4)

        Dim __control3 As Global.SolneZa.SDK.Web.UI.Label
        __control3 = Me.__BuildControlLabelLogViewerTextConsole

        __parser.AddParsedSubObject(__control3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9803, 186, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control166() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10046, 14, True})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxLogViewerTextConsoleSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxLogViewerTextConsoleSubAdminAccess = __ctrl

        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxLogViewerTextConsoleSubAdminAccess"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10060, 104, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control167() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10164, 10, True})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control165() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As System.Web.UI.IParserAccessor

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")


        __ctrl.Attributes.Add("class", "Centered")

        __ctrl.Attributes.Add("style", "text-align:center")

        Dim __control6 As System.Web.UI.LiteralControl
        __control6 = Me.__BuildControl__control166

        __parser = __ctrl

        __parser.AddParsedSubObject(__control6)

        Dim __control5 As Global.SolneZa.SDK.Web.UI.CheckBox
        __control5 = Me.__BuildControlCheckBoxLogViewerTextConsoleSubAdminAccess

        __parser.AddParsedSubObject(__control5)

        Dim __control7 As System.Web.UI.LiteralControl
        __control7 = Me.__BuildControl__control167

        __parser.AddParsedSubObject(__control7)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9999, 180, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control169() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10236, 14, True})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxLogViewerTextConsoleResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxLogViewerTextConsoleResellerAccess = __ctrl

        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxLogViewerTextConsoleResellerAccess"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10250, 104, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control170() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10354, 10, True})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control168() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As System.Web.UI.IParserAccessor

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")


        __ctrl.Attributes.Add("class", "Centered")

        __ctrl.Attributes.Add("style", "text-align:center")

        Dim __control9 As System.Web.UI.LiteralControl
        __control9 = Me.__BuildControl__control169

        __parser = __ctrl

        __parser.AddParsedSubObject(__control9)

        Dim __control8 As Global.SolneZa.SDK.Web.UI.CheckBox
        __control8 = Me.__BuildControlCheckBoxLogViewerTextConsoleResellerAccess

        __parser.AddParsedSubObject(__control8)

        Dim __control10 As System.Web.UI.LiteralControl
        __control10 = Me.__BuildControl__control170

        __parser.AddParsedSubObject(__control10)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10189, 180, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control172() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10440, 14, True})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxLogViewerTextConsoleResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxLogViewerTextConsoleResellerOverride = __ctrl

        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxLogViewerTextConsoleResellerOverride"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10454, 106, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control173() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10560, 10, True})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control171() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As System.Web.UI.IParserAccessor

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")


        __ctrl.Attributes.Add("class", "Centered")

        ' As in the LogViewer row, display:none hides the cell but leaves the checkbox rendered
        ' and posted with the form.
        __ctrl.Attributes.Add("style", "text-align:center;display:none;")

        Dim __control12 As System.Web.UI.LiteralControl
        __control12 = Me.__BuildControl__control172

        __parser = __ctrl

        __parser.AddParsedSubObject(__control12)

        Dim __control11 As Global.SolneZa.SDK.Web.UI.CheckBox
        __control11 = Me.__BuildControlCheckBoxLogViewerTextConsoleResellerOverride

        __parser.AddParsedSubObject(__control11)

        Dim __control13 As System.Web.UI.LiteralControl
        __control13 = Me.__BuildControl__control173

        __parser.AddParsedSubObject(__control13)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10379, 196, False})
        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control175() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10632, 14, True})
        Return __ctrl

    End Function

End Class
End Namespace
