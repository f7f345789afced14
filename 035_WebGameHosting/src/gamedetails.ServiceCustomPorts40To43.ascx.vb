' Builds the server controls for the custom port rows numbered 40 to 43 on the game details
' control. A row builder stores and hides its row, then passes the row's Cells collection to a
' helper that adds a caption cell and then a value cell. Each cell builder adds whitespace
' literals, a label or a numeric box and a check link in the order they render. Named controls are
' stored in class fields before they are configured, and each function reports its finished
' control through __PageInspector_SetTraceData. Skins are applied from the page before explicit
' properties are set, so the values set here take precedence over the skin.
Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    ''' <summary>
    ''' Builds the port 40 check link and stores it in LinkButtonCheckCustomPort40 first, so that
    ''' field refers to this instance while the rest is configured.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonCheckCustomPort40() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonCheckCustomPort40 = ctrl
        ' SkinID must be set before ApplyStyleSheetSkin, because that call looks up the skin by
        ' this ID in the page's stylesheet theme. If it were set later, the skin would not be
        ' applied.
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ' ID and Text are assigned after the skin, so they replace any values the skin supplies.
        ' The ID is what FindControl and the rendered client ID are based on.
        ctrl.ID = "LinkButtonCheckCustomPort40"
        ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 60504, 132, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' This whitespace literal goes after the check link: a line break plus 28 spaces. It only
    ''' affects the text of the emitted HTML, not behavior.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control477() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 60636, 30, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the port 40 value cell. Children are added through IParserAccessor in render order:
    ''' indent, numeric box, separating whitespace, check link, closing whitespace. Reordering the
    ''' AddParsedSubObject calls reorders the output.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control473() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        ' The class goes through IAttributeAccessor, so the rendered td carries class="FieldValue"
        ' as a plain HTML attribute.
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        ' The leading literal is built before anything else so it becomes the cell's first child.
        Dim leadingText As LiteralControl = __BuildControl__control474()
        Dim textBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim middleText As LiteralControl
        Dim checkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingText As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingText)
        ' Building the box assigns NumericTextBoxServiceCustomPort40 as a side effect. The local
        ' variable is only used to add the box to this cell.
        textBox = __BuildControlNumericTextBoxServiceCustomPort40()
        parser.AddParsedSubObject(textBox)
        middleText = __BuildControl__control476()
        parser.AddParsedSubObject(middleText)
        checkButton = __BuildControlLinkButtonCheckCustomPort40()
        parser.AddParsedSubObject(checkButton)
        trailingText = __BuildControl__control477()
        parser.AddParsedSubObject(trailingText)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 60078, 593, False})
        Return cell
    End Function

    ''' <summary>
    ''' Fills the port 40 row. The caption cell is added before the value cell, so the caption
    ''' renders as the first column.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control469(ByVal cells As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control470()
        cells.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control473()
        cells.Add(valueCell)
    End Sub

    ''' <summary>
    ''' Builds the port 40 row with Visible set to False. Neither the row nor its controls render
    ''' until other code sets Visible to True, but they still exist on the server and can be reached
    ''' through their fields.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlTRServiceCustomPort40() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRServiceCustomPort40 = row
        row.ID = "TRServiceCustomPort40"
        row.Visible = False
        ' The helper receives the row's live Cells collection. Every cell it adds therefore
        ' becomes a child of this row, after the ID and visibility are already set.
        __BuildControl__control469(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 59721, 981, False})
        Return row
    End Function

    ''' <summary>
    ''' This literal follows the port 40 row: a line break plus 24 spaces, one indent level
    ''' shallower than the literals inside the cells.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control478() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 60702, 26, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' This literal opens the port 41 caption cell: a line break plus 32 spaces, the deepest indent
    ''' used in these rows.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control481() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 60842, 34, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the port 41 caption and stores it in LabelServiceCustomPort41 before the skin and
    ''' text are applied.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelServiceCustomPort41() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelServiceCustomPort41 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelServiceCustomPort41"
        ' With view state off, any Text assigned at run time is not kept across postbacks and must
        ' be set again on each request. The fixed caption below is restored each time this builder
        ' runs.
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 41:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 60876, 144, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control482() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 61020, 30, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the port 41 caption cell with class FieldName. It holds only the label between two
    ''' whitespace literals, added in that order.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control480() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingText As LiteralControl = __BuildControl__control481()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingText As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingText)
        label = __BuildControlLabelServiceCustomPort41()
        parser.AddParsedSubObject(label)
        trailingText = __BuildControl__control482()
        parser.AddParsedSubObject(trailingText)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 60820, 235, False})
        Return cell
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control484() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 61108, 34, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Changes one setting, AllowRounding, on the number format object it is given. All other
    ''' format settings stay as the control already has them.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control485(ByVal numberFormat As Global.Telerik.Web.UI.NumberFormatSettings)
        numberFormat.AllowRounding = True
    End Sub

    ''' <summary>
    ''' Builds the port 41 numeric box and stores it in NumericTextBoxServiceCustomPort41. The
    ''' NumericTextBoxUInt skin is applied first, and the properties that follow override it.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxServiceCustomPort41() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxServiceCustomPort41 = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxServiceCustomPort41"
        ' While the box is empty it shows "0" as display text. That text is not a value, so an
        ' empty box still reports no entry rather than zero.
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        ' The helper receives this box's own NumberFormat object, so the rounding change applies
        ' directly to the box. Because it runs after the skin is applied, the skin cannot undo it.
        __BuildControl__control485(ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 61142, 335, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control486() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 61477, 34, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the port 41 check link and stores it in LinkButtonCheckCustomPort41. Its skin, ID and
    ''' text follow the same order as the port 40 link.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonCheckCustomPort41() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonCheckCustomPort41 = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonCheckCustomPort41"
        ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 61511, 132, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control487() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 61643, 30, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' The port 41 value cell has the same layout as the port 40 one but uses its own literal, box
    ''' and link builders. A layout change for one port is not picked up by the others.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control483() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingText As LiteralControl = __BuildControl__control484()
        Dim textBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim middleText As LiteralControl
        Dim checkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingText As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingText)
        textBox = __BuildControlNumericTextBoxServiceCustomPort41()
        parser.AddParsedSubObject(textBox)
        middleText = __BuildControl__control486()
        parser.AddParsedSubObject(middleText)
        checkButton = __BuildControlLinkButtonCheckCustomPort41()
        parser.AddParsedSubObject(checkButton)
        trailingText = __BuildControl__control487()
        parser.AddParsedSubObject(trailingText)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 61085, 593, False})
        Return cell
    End Function

    ''' <summary>
    ''' Adds the port 41 cells to the row, caption first and value second.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control479(ByVal cells As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control480()
        cells.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control483()
        cells.Add(valueCell)
    End Sub

    ''' <summary>
    ''' Builds the port 41 row and stores it in TRServiceCustomPort41. Like the port 40 row, it
    ''' starts hidden.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlTRServiceCustomPort41() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRServiceCustomPort41 = row
        row.ID = "TRServiceCustomPort41"
        row.Visible = False
        __BuildControl__control479(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 60728, 981, False})
        Return row
    End Function

    ''' <summary>
    ''' This literal follows the port 41 row: a line break plus 24 spaces.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control488() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 61709, 26, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control491() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 61849, 34, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the port 42 caption, whose fixed text is "Custom Port 42:". View state is off, as for
    ''' the other captions.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelServiceCustomPort42() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelServiceCustomPort42 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelServiceCustomPort42"
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 42:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 61883, 144, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control492() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 62027, 30, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the port 42 caption cell: indent literal, label, trailing literal, with class
    ''' FieldName on the td.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control490() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingText As LiteralControl = __BuildControl__control491()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingText As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingText)
        label = __BuildControlLabelServiceCustomPort42()
        parser.AddParsedSubObject(label)
        trailingText = __BuildControl__control492()
        parser.AddParsedSubObject(trailingText)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 61827, 235, False})
        Return cell
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control494() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 62115, 34, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Turns on rounding for the port 42 box's number format and leaves its other settings
    ''' unchanged.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control495(ByVal numberFormat As Global.Telerik.Web.UI.NumberFormatSettings)
        numberFormat.AllowRounding = True
    End Sub

    ''' <summary>
    ''' Builds the port 42 numeric box with the same skin, empty message and tooltip as the port 41
    ''' box. Only the ID and field differ.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxServiceCustomPort42() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxServiceCustomPort42 = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxServiceCustomPort42"
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        __BuildControl__control495(ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 62149, 335, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control496() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 62484, 34, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the port 42 check link and stores it in LinkButtonCheckCustomPort42. The ID must stay
    ''' unique within the naming container, or adding the control fails.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonCheckCustomPort42() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonCheckCustomPort42 = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonCheckCustomPort42"
        ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 62518, 132, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control497() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 62650, 30, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the port 42 value cell. Its five children are added in render order, and the box and
    ''' link builders store their controls in fields as they run.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control493() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingText As LiteralControl = __BuildControl__control494()
        Dim textBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim middleText As LiteralControl
        Dim checkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingText As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingText)
        textBox = __BuildControlNumericTextBoxServiceCustomPort42()
        parser.AddParsedSubObject(textBox)
        middleText = __BuildControl__control496()
        parser.AddParsedSubObject(middleText)
        checkButton = __BuildControlLinkButtonCheckCustomPort42()
        parser.AddParsedSubObject(checkButton)
        trailingText = __BuildControl__control497()
        parser.AddParsedSubObject(trailingText)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 62092, 593, False})
        Return cell
    End Function

    ''' <summary>
    ''' Adds the port 42 caption cell and then the value cell to the row's collection.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control489(ByVal cells As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control490()
        cells.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control493()
        cells.Add(valueCell)
    End Sub

    ''' <summary>
    ''' Builds the port 42 row, stores it in TRServiceCustomPort42 and hides it until other code
    ''' shows it.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlTRServiceCustomPort42() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRServiceCustomPort42 = row
        row.ID = "TRServiceCustomPort42"
        row.Visible = False
        __BuildControl__control489(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 61735, 981, False})
        Return row
    End Function

    ''' <summary>
    ''' This literal follows the port 42 row: a line break plus 24 spaces.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control498() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 62716, 26, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control501() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 62856, 34, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the port 43 caption and stores it in LabelServiceCustomPort43 with view state off.
    ''' Any caption change made at run time has to be repeated on every request.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelServiceCustomPort43() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelServiceCustomPort43 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelServiceCustomPort43"
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 43:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 62890, 144, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control502() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 63034, 30, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the port 43 caption cell with class FieldName. The label sits between two whitespace
    ''' literals, added in render order.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control500() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingText As LiteralControl = __BuildControl__control501()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingText As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingText)
        label = __BuildControlLabelServiceCustomPort43()
        parser.AddParsedSubObject(label)
        trailingText = __BuildControl__control502()
        parser.AddParsedSubObject(trailingText)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 62834, 235, False})
        Return cell
    End Function

    ''' <summary>
    ''' This literal opens the port 43 value area: a line break plus 32 spaces.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control504() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 63122, 34, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Sets AllowRounding on the number format object passed in by the caller, the same single
    ''' setting applied for the port 41 and 42 boxes.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control505(ByVal numberFormat As Global.Telerik.Web.UI.NumberFormatSettings)
        numberFormat.AllowRounding = True
    End Sub

End Class
End Namespace
