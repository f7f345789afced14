' Builds the server control tree for rows of a game permissions table. It produces the closing
' cells of the LiveCpuStats row, the whole LiveMemoryStats row, and the caption and sub-admin
' cells for live bandwidth stats. A row builder creates an HtmlTableRow tagged with a
' PermissionKey attribute, then passes its Cells collection to a Sub that appends five cells in a
' fixed order: caption label, sub-admin, reseller, reseller override (hidden by inline CSS) and
' user. Each checkbox cell holds one skinned CheckBox between two whitespace literals, added
' through IParserAccessor so children render in the order they are added. Each CheckBox and Label
' builder also stores its control in a class member, which is how the rest of the class reaches
' these controls after the tree is built.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
    Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
        Inherits Global.Web.GameHosting.GamePermissions

        ''' <summary>
        ''' Builds the reseller-override cell of the LiveCpuStats row. DebuggerNonUserCode makes the
        ''' debugger step over this method, as it does for every builder here.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control545() As HtmlTableCell
            ' Passing "td" to the HtmlTableCell constructor makes the cell render as a td element
            ' rather than a th.
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            ' SetAttribute through IAttributeAccessor writes straight into the cell's Attributes
            ' collection, so "class" and "style" render exactly as given.
            CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
            ' display:none hides this column in the browser only. The checkbox still exists on the
            ' server and is still a form field in the page, so a checked value inside the hidden
            ' cell is still posted.
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
            ' The leading literal is built here but attached only after the parser is obtained.
            ' The order of AddParsedSubObject calls, not the order of construction, sets the
            ' render order: whitespace, checkbox, whitespace.
            Dim literalBefore As LiteralControl = Me.__BuildControl__control546()
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim literalAfter As LiteralControl
            ' The IParserAccessor cast exposes AddParsedSubObject, which adds each object to the
            ' cell's child controls.
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            parser.AddParsedSubObject(literalBefore)
            ' The builder returns the same instance it just stored in
            ' CheckBoxLiveCpuStatsResellerOverride, so the member and the child of this cell are
            ' one object.
            checkBox = Me.__BuildControlCheckBoxLiveCpuStatsResellerOverride()
            parser.AddParsedSubObject(checkBox)
            literalAfter = Me.__BuildControl__control547()
            parser.AddParsedSubObject(literalAfter)
            ' Records the finished cell through __PageInspector_SetTraceData before returning it.
            ' Element builders pass False in the last slot, while the whitespace-literal builders
            ' pass True.
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 32224, 206, False})
            Return cell
        End Function

        ''' <summary>
        ''' Supplies the whitespace that renders between the opening td and the user-access
        ''' checkbox.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control549() As LiteralControl
            ' CrLf followed by 12 spaces keeps the markup indentation in the rendered HTML and
            ' adds no visible content.
            Dim literal As LiteralControl = New LiteralControl(ControlChars.CrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 32487, 14, True})
            Return literal
        End Function

        ''' <summary>
        ''' Creates the LiveCpuStats user-access checkbox and publishes it through its class member.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxLiveCpuStatsUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
            ' The member is assigned before any property is set, so other class code that reads
            ' CheckBoxLiveCpuStatsUserAccess sees the fully configured instance once this method
            ' returns.
            CheckBoxLiveCpuStatsUserAccess = checkBox
            ' SkinID must be set before ApplyStyleSheetSkin, because the page's style sheet theme
            ' picks the skin by control type and SkinID. With the order reversed, the default skin
            ' for the type would be applied instead of the one named "CheckBox".
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            ' The ID is set after skinning and becomes the last part of the rendered name within
            ' this user control's naming container. Renaming it changes the posted form key.
            checkBox.ID = "CheckBoxLiveCpuStatsUserAccess"
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 32501, 92, False})
            Return checkBox
        End Function

        ''' <summary>
        ''' Supplies the trailing CrLf and 8 spaces that close the user-access cell before its td
        ''' end tag.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control550() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(ControlChars.CrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 32593, 10, True})
            Return literal
        End Function

        ''' <summary>
        ''' Builds the user-access cell of the LiveCpuStats row. Its style has no display:none, so
        ''' unlike the override cell it is visible.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control548() As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
            Dim literalBefore As LiteralControl = Me.__BuildControl__control549()
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim literalAfter As LiteralControl
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            parser.AddParsedSubObject(literalBefore)
            checkBox = Me.__BuildControlCheckBoxLiveCpuStatsUserAccess()
            parser.AddParsedSubObject(checkBox)
            literalAfter = Me.__BuildControl__control550()
            parser.AddParsedSubObject(literalAfter)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 32440, 168, False})
            Return cell
        End Function

        ''' <summary>
        ''' Appends the LiveCpuStats cells to the row. The order of Add calls is the left-to-right
        ''' column order, so moving a call moves that column, and the hidden override cell stays
        ''' fourth of five.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control535(ByVal __ctrl As HtmlTableCellCollection)
            ' The caption cell comes first. It and the earlier checkbox cells are built by the
            ' builders this Sub calls.
            Dim labelCell As HtmlTableCell = Me.__BuildControl__control536()
            __ctrl.Add(labelCell)
            Dim subAdminCell As HtmlTableCell = Me.__BuildControl__control539()
            __ctrl.Add(subAdminCell)
            Dim resellerCell As HtmlTableCell = Me.__BuildControl__control542()
            __ctrl.Add(resellerCell)
            Dim resellerOverrideCell As HtmlTableCell = Me.__BuildControl__control545()
            __ctrl.Add(resellerOverrideCell)
            Dim userCell As HtmlTableCell = Me.__BuildControl__control548()
            __ctrl.Add(userCell)
        End Sub

        ''' <summary>
        ''' Creates the LiveCpuStats row and fills it through __BuildControl__control535.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control534() As HtmlTableRow
            Dim row As HtmlTableRow = New HtmlTableRow()
            ' A custom PermissionKey attribute renders on the tr, naming the permission the row
            ' holds. For this row it renders as PermissionKey="LiveCpuStats".
            CType(row, IAttributeAccessor).SetAttribute("PermissionKey", "LiveCpuStats")
            ' Passing row.Cells lets the Sub add cells directly to this row, so the row is
            ' complete before it is recorded and returned.
            Me.__BuildControl__control535(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 31625, 994, False})
            Return row
        End Function

        ''' <summary>
        ''' Supplies the whitespace before the Live Memory Stats caption label in its cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control554() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(ControlChars.CrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 32694, 14, True})
            Return literal
        End Function

        ''' <summary>
        ''' Supplies the fixed caption text shown in the first column of the LiveMemoryStats row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control555() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl("Live Memory Stats")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 32782, 17, True})
            Return literal
        End Function

        ''' <summary>
        ''' Creates the caption label, stores it in LabelLiveMemoryStats, applies the "Label" skin,
        ''' and gives it the caption literal as its parsed content.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelLiveMemoryStats() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            ' The member is set first, so code that reads LabelLiveMemoryStats gets this instance
            ' with its caption already attached.
            LabelLiveMemoryStats = label
            ' Set before ApplyStyleSheetSkin for the same reason as with the checkboxes: the theme
            ' skin is chosen by SkinID.
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelLiveMemoryStats"
            ' The caption literal is added as parsed content of the label instead of as a cell
            ' child, so the text renders inside the label's own element.
            Dim literal As LiteralControl = Me.__BuildControl__control555()
            Dim parser As IParserAccessor = CType(label, IParserAccessor)
            parser.AddParsedSubObject(literal)
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 32708, 110, False})
            Return label
        End Function

        ''' <summary>
        ''' Builds the caption cell of the LiveMemoryStats row. It uses class FieldValue, sets no
        ''' inline style, and has only a leading literal, unlike the checkbox cells, which also end
        ''' with a trailing literal.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control553() As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim literalBefore As LiteralControl = Me.__BuildControl__control554()
            Dim label As Global.SolneZa.SDK.Web.UI.Label
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            parser.AddParsedSubObject(literalBefore)
            ' The label builder runs after the leading literal is attached, so the whitespace
            ' renders before the label.
            label = Me.__BuildControlLabelLiveMemoryStats()
            parser.AddParsedSubObject(label)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 32671, 152, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control557() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(ControlChars.CrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 32880, 14, True})
            Return literal
        End Function

        ''' <summary>
        ''' Creates the LiveMemoryStats sub-admin checkbox in the same member, skin and ID sequence
        ''' as the other checkboxes.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxLiveMemoryStatsSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxLiveMemoryStatsSubAdminAccess = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            ' This ID differs from the LiveCpuStats sub-admin ID only in the permission part of
            ' the name, so each row's checkboxes post under distinct keys.
            checkBox.ID = "CheckBoxLiveMemoryStatsSubAdminAccess"
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 32894, 117, False})
            Return checkBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control558() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(ControlChars.CrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 33011, 10, True})
            Return literal
        End Function

        ''' <summary>
        ''' Builds the second column of the LiveMemoryStats row: a centred, visible cell holding the
        ''' sub-admin checkbox.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control556() As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
            Dim literalBefore As LiteralControl = Me.__BuildControl__control557()
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim literalAfter As LiteralControl
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            parser.AddParsedSubObject(literalBefore)
            checkBox = Me.__BuildControlCheckBoxLiveMemoryStatsSubAdminAccess()
            parser.AddParsedSubObject(checkBox)
            literalAfter = Me.__BuildControl__control558()
            parser.AddParsedSubObject(literalAfter)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 32833, 193, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control560() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(ControlChars.CrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 33083, 14, True})
            Return literal
        End Function

        ''' <summary>
        ''' Creates the LiveMemoryStats reseller checkbox and stores it in
        ''' CheckBoxLiveMemoryStatsResellerAccess.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxLiveMemoryStatsResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxLiveMemoryStatsResellerAccess = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxLiveMemoryStatsResellerAccess"
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 33097, 117, False})
            Return checkBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control561() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(ControlChars.CrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 33214, 10, True})
            Return literal
        End Function

        ''' <summary>
        ''' Builds the third column of the LiveMemoryStats row, holding the reseller checkbox with
        ''' the usual leading 12-space and trailing 8-space literals.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control559() As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
            Dim literalBefore As LiteralControl = Me.__BuildControl__control560()
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim literalAfter As LiteralControl
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            parser.AddParsedSubObject(literalBefore)
            checkBox = Me.__BuildControlCheckBoxLiveMemoryStatsResellerAccess()
            parser.AddParsedSubObject(checkBox)
            literalAfter = Me.__BuildControl__control561()
            parser.AddParsedSubObject(literalAfter)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 33036, 193, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control563() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(ControlChars.CrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 33300, 14, True})
            Return literal
        End Function

        ''' <summary>
        ''' Creates the LiveMemoryStats reseller-override checkbox, which is placed in the hidden
        ''' fourth column.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxLiveMemoryStatsResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxLiveMemoryStatsResellerOverride = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxLiveMemoryStatsResellerOverride"
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 33314, 119, False})
            Return checkBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control564() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(ControlChars.CrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 33433, 10, True})
            Return literal
        End Function

        ''' <summary>
        ''' Builds the reseller-override cell of the LiveMemoryStats row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control562() As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
            ' As in the LiveCpuStats row, display:none hides this column on the client while the
            ' checkbox keeps its server-side member and form field.
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
            Dim literalBefore As LiteralControl = Me.__BuildControl__control563()
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim literalAfter As LiteralControl
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            parser.AddParsedSubObject(literalBefore)
            checkBox = Me.__BuildControlCheckBoxLiveMemoryStatsResellerOverride()
            parser.AddParsedSubObject(checkBox)
            literalAfter = Me.__BuildControl__control564()
            parser.AddParsedSubObject(literalAfter)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 33239, 209, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control566() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(ControlChars.CrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 33505, 14, True})
            Return literal
        End Function

        ''' <summary>
        ''' Creates the LiveMemoryStats user-access checkbox and stores it in
        ''' CheckBoxLiveMemoryStatsUserAccess.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxLiveMemoryStatsUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxLiveMemoryStatsUserAccess = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxLiveMemoryStatsUserAccess"
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 33519, 95, False})
            Return checkBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control567() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(ControlChars.CrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 33614, 10, True})
            Return literal
        End Function

        ''' <summary>
        ''' Builds the fifth and last column of the LiveMemoryStats row, holding the user-access
        ''' checkbox.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control565() As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
            Dim literalBefore As LiteralControl = Me.__BuildControl__control566()
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim literalAfter As LiteralControl
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            parser.AddParsedSubObject(literalBefore)
            checkBox = Me.__BuildControlCheckBoxLiveMemoryStatsUserAccess()
            parser.AddParsedSubObject(checkBox)
            literalAfter = Me.__BuildControl__control567()
            parser.AddParsedSubObject(literalAfter)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 33458, 171, False})
            Return cell
        End Function

        ''' <summary>
        ''' Appends the LiveMemoryStats cells in the same five-slot order as the LiveCpuStats row:
        ''' caption, sub-admin, reseller, hidden reseller override, user. Keeping both Subs in this
        ''' order keeps the columns of the two rows aligned.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control552(ByVal __ctrl As HtmlTableCellCollection)
            Dim labelCell As HtmlTableCell = Me.__BuildControl__control553()
            __ctrl.Add(labelCell)
            Dim subAdminCell As HtmlTableCell = Me.__BuildControl__control556()
            __ctrl.Add(subAdminCell)
            Dim resellerCell As HtmlTableCell = Me.__BuildControl__control559()
            __ctrl.Add(resellerCell)
            ' The override cell is still added even though it is hidden, so the row keeps five
            ' cells in the control tree.
            Dim resellerOverrideCell As HtmlTableCell = Me.__BuildControl__control562()
            __ctrl.Add(resellerOverrideCell)
            Dim userCell As HtmlTableCell = Me.__BuildControl__control565()
            __ctrl.Add(userCell)
        End Sub

        ''' <summary>
        ''' Creates the LiveMemoryStats row and hands its Cells collection to
        ''' __BuildControl__control552.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control551() As HtmlTableRow
            Dim row As HtmlTableRow = New HtmlTableRow()
            ' The attribute value "LiveMemoryStats" is what tells this row apart from the
            ' LiveCpuStats row in the rendered markup, since both rows share the same cell layout.
            CType(row, IAttributeAccessor).SetAttribute("PermissionKey", "LiveMemoryStats")
            Me.__BuildControl__control552(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 32625, 1015, False})
            Return row
        End Function

        ''' <summary>
        ''' Supplies the whitespace before the Live Bandwidth Stats caption label.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control571() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(ControlChars.CrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 33718, 14, True})
            Return literal
        End Function

        ''' <summary>
        ''' Supplies the fixed caption text for the live bandwidth stats permission.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control572() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl("Live Bandwidth Stats")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 33809, 20, True})
            Return literal
        End Function

        ''' <summary>
        ''' Creates the bandwidth caption label and stores it in LabelLiveBandwidthStats. It is
        ''' skinned with "Label" before its ID is set, then given the caption literal as content.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelLiveBandwidthStats() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            LabelLiveBandwidthStats = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelLiveBandwidthStats"
            Dim literal As LiteralControl = Me.__BuildControl__control572()
            Dim parser As IParserAccessor = CType(label, IParserAccessor)
            parser.AddParsedSubObject(literal)
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 33732, 116, False})
            Return label
        End Function

        ''' <summary>
        ''' Builds the bandwidth caption cell with class FieldValue, following the same
        ''' leading-literal-then-label order as the memory caption cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control570() As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim literalBefore As LiteralControl = Me.__BuildControl__control571()
            Dim label As Global.SolneZa.SDK.Web.UI.Label
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            parser.AddParsedSubObject(literalBefore)
            label = Me.__BuildControlLabelLiveBandwidthStats()
            parser.AddParsedSubObject(label)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 33695, 158, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control574() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(ControlChars.CrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 33910, 14, True})
            Return literal
        End Function

        ''' <summary>
        ''' Creates the live bandwidth stats sub-admin checkbox and stores it in
        ''' CheckBoxLiveBandwidthStatsSubAdminAccess before skinning it and setting its ID.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxLiveBandwidthStatsSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxLiveBandwidthStatsSubAdminAccess = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxLiveBandwidthStatsSubAdminAccess"
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 33924, 120, False})
            Return checkBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control575() As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(ControlChars.CrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 34044, 10, True})
            Return literal
        End Function

        ''' <summary>
        ''' Builds the centred, visible cell holding the bandwidth sub-admin checkbox between its
        ''' two whitespace literals.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control573() As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "Centered")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align:center")
            Dim literalBefore As LiteralControl = Me.__BuildControl__control574()
            Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim literalAfter As LiteralControl
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            ' The leading literal is attached before the checkbox and the trailing literal after
            ' it. Changing these three calls changes only the surrounding whitespace and where the
            ' checkbox sits among the cell's children.
            parser.AddParsedSubObject(literalBefore)
            checkBox = Me.__BuildControlCheckBoxLiveBandwidthStatsSubAdminAccess()
            parser.AddParsedSubObject(checkBox)
            literalAfter = Me.__BuildControl__control575()
            parser.AddParsedSubObject(literalAfter)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 33863, 196, False})
            Return cell
        End Function

    End Class
End Namespace
