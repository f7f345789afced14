' Builds, in code, the server-side control tree for the permissions table of a game-hosting user
' control, one row per permission. Each row is an HtmlTableRow carrying a PermissionKey attribute,
' and its Cells collection is filled left to right: a label cell, then checkbox cells for
' sub-admin access, reseller access, a hidden reseller override and user access. Every builder
' creates its control, stores named controls in the class's fields, sets a skin before the ID,
' appends children in render order through IParserAccessor and records trace data. The order of
' the child calls decides the order of the rendered HTML, so moving one call moves that element on
' the page.
Imports System.Web.UI

Namespace ASP
    Partial Class interface_gamehosting_usercontrols_gamepermissions_ascx
        Inherits Global.Web.GameHosting.GamePermissions

        ''' <summary>
        ''' Creates the reseller-override cell of the RConClient row. It is a td holding three
        ''' children in this order: a newline-and-indent literal, the
        ''' CheckBoxRConClientResellerOverride checkbox, and a closing newline-and-indent literal.
        ''' The cell is styled hidden, so the browser does not show the column, but the checkbox is
        ''' still built and its field is still assigned. DebuggerNonUserCode, here and on every
        ''' builder below, makes the debugger step over the method by default.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control86() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ' SetAttribute through IAttributeAccessor writes the attribute as given into the
            ' rendered tag. Centered and the inline text-align both center the checkbox.
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
            ' display:none hides the cell only in the browser. The control stays in the server
            ' tree, so code that reads the field still finds a live checkbox.
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control87()
            ' AddParsedSubObject appends each child to the cell's Controls in call order. Children
            ' render in that order: leading whitespace, then checkbox, then trailing whitespace.
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxRConClientResellerOverride()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control88()
            __parser.AddParsedSubObject(__ctrl3)
            ' Trace data is recorded only after all children are attached. The array passes the
            ' finished cell, Nothing, two integers and False, unchanged from the values written
            ' here.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5616, 186, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Returns the leading whitespace literal of the user-access cell: CR (13) and LF (10),
        ''' then twelve spaces. This keeps the checkbox on its own indented line in the HTML output.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control90() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5859, 14, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the RConClient user-access checkbox. The field is assigned first, so the class
        ''' holds its reference from the moment it exists. The skin is applied next and the ID is
        ''' set last.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxRConClientUserAccess() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As New SolneZa.SDK.Web.UI.CheckBox
            Me.CheckBoxRConClientUserAccess = __ctrl
            __ctrl.SkinID = "CheckBox"
            ' ApplyStyleSheetSkin applies the page theme's skin that matches the SkinID just set.
            ' If SkinID were set after this call, the CheckBox skin would not be picked up here.
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            ' The ID names the control inside the user control's naming container. Rendered client
            ' IDs and posted values are derived from this name.
            __ctrl.ID = "CheckBoxRConClientUserAccess"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5873, 90, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Trailing literal for the user-access cell: CRLF and eight spaces, four fewer than the
        ''' twelve in the leading literal. With them, the cell renders as `&lt;td ...&gt;`, newline,
        ''' twelve spaces, checkbox, newline, eight spaces, `&lt;/td&gt;`.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control91() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5963, 10, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Creates the visible user-access cell of the RConClient row. It has the same class,
        ''' children and order as the override cell, but its style omits display:none, so this
        ''' column shows in the browser.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control89() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control90()
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxRConClientUserAccess()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control91()
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5812, 166, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Fills the RConClient row's cell collection that control75 passes in. It does not return
        ''' a row. Add appends cells in call order, so the five cells become columns 0 to 4. Here
        ''' the hidden override cell lands at index 3 and the user-access cell at index 4.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control76(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control77()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control80()
            __ctrl.Add(__ctrl2)
            Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control83()
            __ctrl.Add(__ctrl3)
            Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control86()
            __ctrl.Add(__ctrl4)
            Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control89()
            __ctrl.Add(__ctrl5)
        End Sub

        ''' <summary>
        ''' Creates the RConClient permission row. It tags the row with its PermissionKey and then
        ''' has control76 populate row.Cells in place before trace data is recorded and the row is
        ''' returned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control75() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableRow
            ' PermissionKey is not a standard table attribute. It is rendered as written on the
            ' tr, and server code can read it back from the row's Attributes by that key.
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "RConClient")
            Me.__BuildControl__control76(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5046, 943, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Leading literal of the FileManager label cell: CRLF plus twelve spaces, placed before
        ''' the label.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control95() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6060, 14, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Literal text "File Manager". It becomes the only child of LabelFileManagerAccess, so it
        ''' is what that label renders.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control96() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl("File Manager")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6168, 12, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds LabelFileManagerAccess. It uses the same field-then-skin-then-ID sequence as the
        ''' checkboxes, with SkinID "Label". It then adds the text literal as a child, so the
        ''' label's content comes from its Controls rather than a Text value set here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelFileManagerAccess() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As New SolneZa.SDK.Web.UI.Label
            Me.LabelFileManagerAccess = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelFileManagerAccess"
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control96()
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6074, 125, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Creates the first column of the FileManager row: a td with class FieldValue holding a
        ''' whitespace literal and the label. Unlike the checkbox cells, no trailing literal is
        ''' added after the label.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control94() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control95()
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelFileManagerAccess()
            __parser.AddParsedSubObject(__ctrl2)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6037, 167, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Leading whitespace (CRLF plus twelve spaces) for the FileManager sub-admin cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control98() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6261, 14, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds CheckBoxFileManagerSubAdminAccess and stores it in its field. It is skinned with
        ''' the CheckBox skin before its ID is set, the same sequence as every other checkbox here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxFileManagerSubAdminAccess() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As New SolneZa.SDK.Web.UI.CheckBox
            Me.CheckBoxFileManagerSubAdminAccess = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxFileManagerSubAdminAccess"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6275, 95, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Trailing whitespace (CRLF plus eight spaces) that closes the sub-admin cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control99() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6370, 10, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Creates the visible, centered sub-admin cell of the FileManager row with children in the
        ''' order leading whitespace, checkbox, trailing whitespace. control93 places it as the
        ''' row's second column.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control97() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control98()
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxFileManagerSubAdminAccess()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control99()
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6214, 171, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Leading whitespace for the FileManager reseller-access cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control101() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6442, 14, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds CheckBoxFileManagerResellerAccess. The field is assigned before skinning, and the
        ''' ID is set after ApplyStyleSheetSkin.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxFileManagerResellerAccess() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As New SolneZa.SDK.Web.UI.CheckBox
            Me.CheckBoxFileManagerResellerAccess = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxFileManagerResellerAccess"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6456, 95, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Trailing whitespace for the reseller-access cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control102() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6551, 10, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Creates the visible reseller-access cell of the FileManager row. control93 places it
        ''' third, index 2.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control100() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control101()
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxFileManagerResellerAccess()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control102()
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6395, 171, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Leading whitespace for the FileManager reseller-override cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control104() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6637, 14, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds CheckBoxFileManagerResellerOverride. Its cell is hidden, but the checkbox is
        ''' still created, skinned and assigned to its field like the visible ones.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxFileManagerResellerOverride() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As New SolneZa.SDK.Web.UI.CheckBox
            Me.CheckBoxFileManagerResellerOverride = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxFileManagerResellerOverride"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6651, 97, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Trailing whitespace for the reseller-override cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control105() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6748, 10, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Creates the FileManager reseller-override cell. It matches the RConClient override cell
        ''' in styling and child order, so both rows keep the same hidden fourth column.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control103() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
            ' The same display:none style as the RConClient override cell keeps the columns
            ' aligned. The cell is rendered into the page, not removed, so the row still has five
            ' td elements.
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control104()
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxFileManagerResellerOverride()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control105()
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6576, 187, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Leading whitespace for the FileManager user-access cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control107() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6820, 14, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds CheckBoxFileManagerUserAccess with the CheckBox skin applied before the ID is
        ''' set.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxFileManagerUserAccess() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As New SolneZa.SDK.Web.UI.CheckBox
            Me.CheckBoxFileManagerUserAccess = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxFileManagerUserAccess"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6834, 91, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Trailing whitespace for the user-access cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control108() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6925, 10, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Creates the visible user-access cell, the fifth and last column of the FileManager row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control106() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control107()
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxFileManagerUserAccess()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control108()
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6773, 167, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Appends the five FileManager cells to the collection passed in, in column order: label,
        ''' sub-admin, reseller access, hidden reseller override, user access. This matches the
        ''' sequence control76 uses for the RConClient row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control93(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control94()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control97()
            __ctrl.Add(__ctrl2)
            Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control100()
            __ctrl.Add(__ctrl3)
            Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control103()
            __ctrl.Add(__ctrl4)
            Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control106()
            __ctrl.Add(__ctrl5)
        End Sub

        ''' <summary>
        ''' Creates the FileManager permission row, tagging it with PermissionKey FileManager before
        ''' control93 fills its cells in place.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control92() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableRow
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "FileManager")
            Me.__BuildControl__control93(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5995, 956, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Leading whitespace (CRLF plus twelve spaces) for the backups row's label cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control112() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7022, 14, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Literal text "Google Drive Backups". It becomes the child content of
        ''' LabelGoogleDriveAccess.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control113() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl("Google Drive Backups")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7130, 20, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds LabelGoogleDriveAccess with the Label skin and stores it in its field. The text
        ''' literal is added as its only child after the ID is set.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelGoogleDriveAccess() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As New SolneZa.SDK.Web.UI.Label
            Me.LabelGoogleDriveAccess = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelGoogleDriveAccess"
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control113()
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7036, 133, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Creates the first column of the backups row: a FieldValue cell with leading whitespace
        ''' and the label, and no trailing literal, like the FileManager label cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control111() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control112()
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelGoogleDriveAccess()
            __parser.AddParsedSubObject(__ctrl2)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6999, 175, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Leading whitespace for the backups row's sub-admin cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control115() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7231, 14, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds CheckBoxGoogleDriveSubAdminAccess. The field is assigned first, then the skin is
        ''' applied, then the ID is set.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxGoogleDriveSubAdminAccess() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As New SolneZa.SDK.Web.UI.CheckBox
            Me.CheckBoxGoogleDriveSubAdminAccess = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxGoogleDriveSubAdminAccess"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7245, 95, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Trailing whitespace (CRLF plus eight spaces) that closes the backups sub-admin cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control116() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7340, 10, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Creates the visible, centered sub-admin cell of the backups row. Its children are in the
        ''' order leading whitespace, checkbox, trailing whitespace, with trace data recorded after
        ''' they are attached.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control114() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
            DirectCast(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control115()
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxGoogleDriveSubAdminAccess()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control116()
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7184, 171, False})
            Return __ctrl
        End Function

    End Class
End Namespace
