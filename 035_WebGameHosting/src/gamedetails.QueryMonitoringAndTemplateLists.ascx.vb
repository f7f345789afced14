' Builds the server controls for four rows of a form table and one further caption: a
' query-monitoring choice, three template choices (custom variables and config files, scripts,
' mods), and a "Map Packs:" label. Control flows top-down. A row builder creates an HtmlTableRow,
' stores it in a class member and passes its Cells collection to a sub, which adds a name cell and
' then a value cell. Each cell builder creates a td with a CSS class and appends a leading
' whitespace literal, a label or drop-down, and a trailing literal, in that order. Every Function
' builder hands a five-element trace array to __PageInspector_SetTraceData just before returning
' its control.
Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports SolneZa.SDK.Web.UI

Namespace Global.ASP
    Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
        Inherits Global.Web.GameHosting.GameDetails

        ''' <summary>
        ''' DebuggerNonUserCode marks this builder as non-user code, so with Just My Code enabled
        ''' the debugger steps over it instead of into it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListQueryMonitoring() As DropDownList
            ' Creates the query-monitoring drop-down, which the FieldValue cell builder places
            ' between its two whitespace literals.
            Dim control As DropDownList = New DropDownList()
            ' The new instance goes into the class member before it is configured, so the class's
            ' other code holds a reference to exactly this control and can fill its items or read
            ' its selection once the tree exists.
            DropDownListQueryMonitoring = control
            ' SkinID has to be set before ApplyStyleSheetSkin, because applying the skin looks up
            ' this ID. If it were set afterwards, the theme's DropDownList stylesheet skin would
            ' never be applied.
            control.SkinID = "DropDownList"
            ' Properties assigned after this call, here ID and AutoPostBack, win over any values
            ' the stylesheet skin supplied for the same properties.
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "DropDownListQueryMonitoring"
            ' AutoPostBack makes a change of selection submit the page at once, so the server can
            ' react to the new choice immediately. The three template drop-downs below keep the
            ' default and are only sent when the form is submitted some other way.
            control.AutoPostBack = True
            ' The trace array always has five slots: the control, Nothing, two integer constants
            ' and a Boolean. Across this file the Boolean is True for every LiteralControl and
            ' False for the labels, drop-downs, cells and rows.
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 247504
            traceData(3) = 175
            traceData(4) = False
            ' Reporting happens after all configuration, so the traced object is the finished
            ' control. The same instance is then returned to the cell builder that asked for it.
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1492() As LiteralControl
            ' Trailing whitespace for the query-monitoring value cell: a line break plus 28
            ' spaces. It renders after the drop-down, so the cell's closing tag starts on its own
            ' line in the HTML output.
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 247679
            traceData(3) = 30
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1490() As HtmlTableCell
            ' Builds the value cell of the query-monitoring row. The row-cells sub adds it second,
            ' so it renders after the name cell.
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            ' Setting class through IAttributeAccessor writes the attribute straight into the td
            ' tag. This lets CSS tell value cells (FieldValue) apart from name cells (FieldName).
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leadingText As LiteralControl = __BuildControl__control1491()
            Dim dropDown As DropDownList
            Dim trailingText As LiteralControl
            ' AddParsedSubObject appends to the cell's children in call order. The three calls
            ' below therefore fix the rendered sequence: whitespace, drop-down, whitespace.
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leadingText)
            dropDown = __BuildControlDropDownListQueryMonitoring()
            parser.AddParsedSubObject(dropDown)
            trailingText = __BuildControl__control1492()
            parser.AddParsedSubObject(trailingText)
            Dim traceData(4) As Object
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 247447
            traceData(3) = 267
            traceData(4) = False
            ' The cell is traced only after its three children are attached, so the reported
            ' object already holds its full content.
            Me.__PageInspector_SetTraceData(traceData)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control1486(ByVal __ctrl As HtmlTableCellCollection)
            ' Fills the row's cell collection with the name cell first and the value cell second.
            ' Swapping the two Adds would swap the columns.
            Dim nameCell As HtmlTableCell = __BuildControl__control1487()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control1490()
            __ctrl.Add(valueCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRQueryMonitoring() As HtmlTableRow
            ' Root of the query-monitoring subtree. One call builds the row and, through the cells
            ' sub, both its cells and their contents.
            Dim row As HtmlTableRow = New HtmlTableRow()
            ' Kept in a class member and given a fixed ID, so code elsewhere in the class can
            ' address the whole row as a unit rather than its cells one by one.
            TRQueryMonitoring = row
            row.ID = "TRQueryMonitoring"
            ' Passing row.Cells lets the sub add cells directly into this row. The row is returned
            ' to its caller only after both cells are in place.
            __BuildControl__control1486(row.Cells)
            Dim traceData(4) As Object
            traceData(0) = row
            traceData(1) = Nothing
            traceData(2) = 247112
            traceData(3) = 633
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1493() As LiteralControl
            ' A line break plus 24 spaces. Like every LiteralControl builder here, it creates a
            ' new instance on each call, so no literal is ever shared between two parents.
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                        ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 247745
            traceData(3) = 26
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1496() As LiteralControl
            ' Leading whitespace for the custom-variables name cell: a line break plus 32 spaces.
            ' That is four spaces more than the trailing literal, so the label sits one indent
            ' deeper than the cell's closing tag.
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 247884
            traceData(3) = 34
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomVariablesConfigFilesTemplate() As Label
            ' Builds the caption that fills the FieldName cell of the custom-variables row.
            Dim control As Label = New Label()
            ' Holding the label in a class member lets the class reach it directly, without
            ' searching the tree with FindControl.
            LabelCustomVariablesConfigFilesTemplate = control
            control.SkinID = "Label"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "LabelCustomVariablesConfigFilesTemplate"
            ' With view state off, the caption is not saved between requests. This costs nothing
            ' because this builder sets the same Text on every request, but a Text changed later
            ' in code will not survive a postback unless it is set again.
            control.EnableViewState = False
            ' Text is assigned after ApplyStyleSheetSkin, so a stylesheet skin cannot replace this
            ' caption.
            control.Text = "Custom Variables and Config Files:"
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 247918
            traceData(3) = 178
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1497() As LiteralControl
            ' Trailing 28-space literal for the name cell. It ends the cell at the same indent as
            ' the value cell's trailing literal, so both td closings line up.
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 248096
            traceData(3) = 30
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1495() As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            ' Name cells carry class FieldName and value cells FieldValue. Each row built in this
            ' file has exactly one of each.
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leadingText As LiteralControl = __BuildControl__control1496()
            Dim fieldLabel As Label
            Dim trailingText As LiteralControl
            Dim parser As IParserAccessor = cell
            ' The leading literal must be added before the label, or the whitespace would render
            ' after the caption instead of before it.
            parser.AddParsedSubObject(leadingText)
            fieldLabel = __BuildControlLabelCustomVariablesConfigFilesTemplate()
            parser.AddParsedSubObject(fieldLabel)
            trailingText = __BuildControl__control1497()
            parser.AddParsedSubObject(trailingText)
            Dim traceData(4) As Object
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 247862
            traceData(3) = 269
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1499() As LiteralControl
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 248184
            traceData(3) = 34
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListCustomVariablesConfigFilesTemplate() As DropDownList
            ' Creates the template drop-down for custom variables and config files. This builder
            ' adds no items, so the list renders empty unless other code fills
            ' DropDownListCustomVariablesConfigFilesTemplate.
            Dim control As DropDownList = New DropDownList()
            DropDownListCustomVariablesConfigFilesTemplate = control
            control.SkinID = "DropDownList"
            control.ApplyStyleSheetSkin(Me.Page)
            ' Unlike the query-monitoring list, this one leaves AutoPostBack unset, so a new
            ' selection reaches the server only with the next form submission.
            control.ID = "DropDownListCustomVariablesConfigFilesTemplate"
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 248218
            traceData(3) = 174
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1500() As LiteralControl
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 248392
            traceData(3) = 30
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1498() As HtmlTableCell
            ' Value cell for the custom-variables row. Its structure matches the query-monitoring
            ' value cell; only the drop-down inside differs.
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leadingText As LiteralControl = __BuildControl__control1499()
            Dim dropDown As DropDownList
            Dim trailingText As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leadingText)
            dropDown = __BuildControlDropDownListCustomVariablesConfigFilesTemplate()
            parser.AddParsedSubObject(dropDown)
            trailingText = __BuildControl__control1500()
            parser.AddParsedSubObject(trailingText)
            Dim traceData(4) As Object
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 248161
            traceData(3) = 266
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control1494(ByVal __ctrl As HtmlTableCellCollection)
            ' Same two-cell layout as the query-monitoring row: the FieldName cell from
            ' control1495, then the FieldValue cell from control1498.
            Dim nameCell As HtmlTableCell = __BuildControl__control1495()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control1498()
            __ctrl.Add(valueCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRCustomVariablesConfigFilesTemplate() As HtmlTableRow
            ' Root builder for the custom variables and config files row. It has the same shape as
            ' TRQueryMonitoring, but its drop-down does not post back on change.
            Dim row As HtmlTableRow = New HtmlTableRow()
            TRCustomVariablesConfigFilesTemplate = row
            ' The ID has to stay unique among this control's children, because ASP.NET derives the
            ' rendered client ID from it.
            row.ID = "TRCustomVariablesConfigFilesTemplate"
            __BuildControl__control1494(row.Cells)
            Dim traceData(4) As Object
            traceData(0) = row
            traceData(1) = Nothing
            traceData(2) = 247771
            traceData(3) = 687
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1501() As LiteralControl
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                        ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 248458
            traceData(3) = 26
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1504() As LiteralControl
            ' A line break plus 32 spaces, used as the leading whitespace of the scripts name
            ' cell.
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 248578
            traceData(3) = 34
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelScriptsTemplate() As Label
            Dim control As Label = New Label()
            LabelScriptsTemplate = control
            control.SkinID = "Label"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "LabelScriptsTemplate"
            ' The caption is rebuilt with the same Text on every request, so it does not need view
            ' state.
            control.EnableViewState = False
            control.Text = "Scripts:"
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 248612
            traceData(3) = 133
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1505() As LiteralControl
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 248745
            traceData(3) = 30
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1503() As HtmlTableCell
            ' Name cell of the scripts row, with the same FieldName class and
            ' literal-label-literal order as the other name cells.
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leadingText As LiteralControl = __BuildControl__control1504()
            Dim fieldLabel As Label
            Dim trailingText As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leadingText)
            fieldLabel = __BuildControlLabelScriptsTemplate()
            parser.AddParsedSubObject(fieldLabel)
            trailingText = __BuildControl__control1505()
            parser.AddParsedSubObject(trailingText)
            Dim traceData(4) As Object
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 248556
            traceData(3) = 224
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1507() As LiteralControl
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 248833
            traceData(3) = 34
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListScriptsTemplate() As DropDownList
            ' Drop-down for the scripts template. Nothing here adds items, so the list stays empty
            ' unless other code fills DropDownListScriptsTemplate.
            Dim control As DropDownList = New DropDownList()
            DropDownListScriptsTemplate = control
            ' The skin is chosen by SkinID "DropDownList", the same one all four drop-downs here
            ' use, so they share one look.
            control.SkinID = "DropDownList"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "DropDownListScriptsTemplate"
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 248867
            traceData(3) = 155
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1508() As LiteralControl
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 249022
            traceData(3) = 30
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1506() As HtmlTableCell
            ' Value cell of the scripts row: a FieldValue td holding the scripts drop-down between
            ' a 32-space and a 28-space literal.
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leadingText As LiteralControl = __BuildControl__control1507()
            Dim dropDown As DropDownList
            Dim trailingText As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leadingText)
            dropDown = __BuildControlDropDownListScriptsTemplate()
            parser.AddParsedSubObject(dropDown)
            trailingText = __BuildControl__control1508()
            parser.AddParsedSubObject(trailingText)
            Dim traceData(4) As Object
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 248810
            traceData(3) = 247
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control1502(ByVal __ctrl As HtmlTableCellCollection)
            ' Adds the scripts row's name cell and then its value cell. This order alone decides
            ' which column each cell occupies.
            Dim nameCell As HtmlTableCell = __BuildControl__control1503()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control1506()
            __ctrl.Add(valueCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRScriptsTemplate() As HtmlTableRow
            ' Root builder for the scripts row. Calling it builds the row, both cells, the label
            ' and the drop-down in one pass.
            Dim row As HtmlTableRow = New HtmlTableRow()
            ' The row is stored in its member before its cells are added, so the member already
            ' refers to the row while it is being filled.
            TRScriptsTemplate = row
            row.ID = "TRScriptsTemplate"
            __BuildControl__control1502(row.Cells)
            Dim traceData(4) As Object
            traceData(0) = row
            traceData(1) = Nothing
            traceData(2) = 248484
            traceData(3) = 604
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1509() As LiteralControl
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                        ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 249088
            traceData(3) = 26
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1512() As LiteralControl
            ' Leading whitespace (a line break plus 32 spaces) for the mods name cell.
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 249205
            traceData(3) = 34
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelModsTemplate() As Label
            ' Caption builder for the mods row. Only the ID and Text differ from the other
            ' template labels.
            Dim control As Label = New Label()
            LabelModsTemplate = control
            control.SkinID = "Label"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "LabelModsTemplate"
            ' View state stays off for this fixed caption. A Text changed at run time has to be
            ' set again on each request.
            control.EnableViewState = False
            control.Text = "Mods:"
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 249239
            traceData(3) = 127
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1513() As LiteralControl
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 249366
            traceData(3) = 30
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1511() As HtmlTableCell
            ' Name cell of the mods row. It follows the same pattern as the other FieldName cells,
            ' so CSS targeting FieldName styles it the same way.
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leadingText As LiteralControl = __BuildControl__control1512()
            Dim fieldLabel As Label
            Dim trailingText As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leadingText)
            fieldLabel = __BuildControlLabelModsTemplate()
            parser.AddParsedSubObject(fieldLabel)
            trailingText = __BuildControl__control1513()
            parser.AddParsedSubObject(trailingText)
            Dim traceData(4) As Object
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 249183
            traceData(3) = 218
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1515() As LiteralControl
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 249454
            traceData(3) = 34
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListModsTemplate() As DropDownList
            ' Drop-down for the mods template. Like the other template lists, it has no items and
            ' no automatic postback when built.
            Dim control As DropDownList = New DropDownList()
            DropDownListModsTemplate = control
            control.SkinID = "DropDownList"
            ' ApplyStyleSheetSkin needs Me.Page, because the stylesheet theme it applies belongs
            ' to the page that contains this control.
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "DropDownListModsTemplate"
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 249488
            traceData(3) = 152
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1516() As LiteralControl
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 249640
            traceData(3) = 30
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1514() As HtmlTableCell
            ' Value cell of the mods row, holding DropDownListModsTemplate between its whitespace
            ' literals.
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leadingText As LiteralControl = __BuildControl__control1515()
            Dim dropDown As DropDownList
            Dim trailingText As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leadingText)
            dropDown = __BuildControlDropDownListModsTemplate()
            parser.AddParsedSubObject(dropDown)
            trailingText = __BuildControl__control1516()
            parser.AddParsedSubObject(trailingText)
            Dim traceData(4) As Object
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 249431
            traceData(3) = 244
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control1510(ByVal __ctrl As HtmlTableCellCollection)
            ' Name cell first, value cell second, matching the three other rows built here.
            Dim nameCell As HtmlTableCell = __BuildControl__control1511()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control1514()
            __ctrl.Add(valueCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRModsTemplate() As HtmlTableRow
            ' Root builder for the mods row. It stores the row in TRModsTemplate and assigns its
            ' ID before any cell is added.
            Dim row As HtmlTableRow = New HtmlTableRow()
            TRModsTemplate = row
            row.ID = "TRModsTemplate"
            __BuildControl__control1510(row.Cells)
            Dim traceData(4) As Object
            traceData(0) = row
            traceData(1) = Nothing
            traceData(2) = 249114
            traceData(3) = 592
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1517() As LiteralControl
            ' A line break plus 24 spaces, the shallowest whitespace literal in this file.
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                        ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 249706
            traceData(3) = 26
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1520() As LiteralControl
            ' Whitespace of a line break plus 32 spaces, the same depth as the literals that
            ' precede each label and drop-down in the cells above.
            Dim control As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 249827
            traceData(3) = 34
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelMapPacksTemplate() As Label
            ' Builds the "Map Packs:" caption using the same steps as the other three template
            ' labels: skin first, then ID, view state off and fixed text.
            Dim control As Label = New Label()
            ' The label is stored in LabelMapPacksTemplate before it is configured, so the member
            ' refers to the fully configured instance once this function returns.
            LabelMapPacksTemplate = control
            control.SkinID = "Label"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "LabelMapPacksTemplate"
            ' View state is off here as well, so a caption changed in code must be set again on
            ' each postback.
            control.EnableViewState = False
            control.Text = "Map Packs:"
            Dim traceData(4) As Object
            traceData(0) = control
            traceData(1) = Nothing
            traceData(2) = 249861
            traceData(3) = 136
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return control
        End Function

    End Class
End Namespace
