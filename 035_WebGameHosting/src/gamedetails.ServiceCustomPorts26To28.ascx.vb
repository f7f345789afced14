' Builds three table rows of a game details form, one each for custom ports 26, 27 and 28. Each
' function creates one control, stores it in its class field where there is one, configures it,
' and returns it to its parent builder. A row builder hides its row, then passes the row's Cells
' collection to a helper that adds a FieldName cell followed by a FieldValue cell. The name cell
' holds a caption label between whitespace literals. The value cell holds a numeric box, a [ Check
' ] link and whitespace literals. Each function hands its finished control to
' __PageInspector_SetTraceData before returning it.
Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    ''' <summary>
    ''' Builds the left cell of the port 26 row: a td with CSS class FieldName that holds the row's
    ''' label between two whitespace literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control330() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As HtmlTableCell
        Dim __control1 As HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        ' Sets the class attribute through IAttributeAccessor, so it is written as given on the td
        ' tag and the stylesheet can tell name cells from FieldValue cells.
        CType(__control1, IAttributeAccessor).SetAttribute("class", "FieldName")
        __ctrl = __control1
        ' AddParsedSubObject is reached through IParserAccessor. Each call appends one child, so
        ' the order of the calls is the render order: literal, label, literal.
        Dim __parser As IParserAccessor = __control1
        __parser.AddParsedSubObject(__BuildControl__control331())
        __parser.AddParsedSubObject(__BuildControlLabelServiceCustomPort26())
        __parser.AddParsedSubObject(__BuildControl__control332())
        ' Passes the finished cell and a fixed argument array to __PageInspector_SetTraceData,
        ' then returns the cell to its caller.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45715, 235, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace literal that opens the value cell of row 26; it only adds a line break and
    ''' indentation to the emitted HTML.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control334() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46003, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adjusts the port 26 box's number format in place. It receives the box's existing
    ''' NumberFormat object rather than creating one, so it can only run after the box exists.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control335(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    ''' <summary>
    ''' Builds the numeric input for custom port 26. It stores the box in
    ''' NumericTextBoxServiceCustomPort26 before configuring it, so class code that reads that field
    ''' gets this same instance.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxServiceCustomPort26() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __control2 As SolneZa.SDK.Web.UI.NumericTextBox = New SolneZa.SDK.Web.UI.NumericTextBox
        NumericTextBoxServiceCustomPort26 = __control2
        __ctrl = __control2
        ' SkinID selects the NumericTextBoxUInt skin. ApplyStyleSheetSkin must come after SkinID
        ' and before the explicit settings below, so that ID, EmptyMessage and ToolTip override
        ' any values the skin supplies.
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "NumericTextBoxServiceCustomPort26"
        ' EmptyMessage is the text shown while the box holds no value, so a displayed 0 does not
        ' mean that 0 was entered.
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        ' Passes the box's own NumberFormat object to the helper, which turns on rounding.
        __BuildControl__control335(__ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46037, 335, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace literal that separates the port 26 box from its [ Check ] link in the markup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control336() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46372, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the [ Check ] link for port 26 and stores it in LinkButtonCheckCustomPort26 before
    ''' configuring it, as the box builder does; this method attaches no click handler.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonCheckCustomPort26() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton
        Dim __control2 As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton
        LinkButtonCheckCustomPort26 = __control2
        __ctrl = __control2
        ' The LinkButton skin is applied before Text is set, so the explicit caption wins over
        ' anything the skin provides.
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "LinkButtonCheckCustomPort26"
        __ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46406, 132, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Closing whitespace literal of the port 26 value cell, indented one level less than the
    ''' literals inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control337() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46538, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the right cell of the port 26 row, class FieldValue, containing in order: whitespace,
    ''' the numeric box, whitespace, the check link, whitespace.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control333() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As HtmlTableCell
        Dim __control1 As HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__control1, IAttributeAccessor).SetAttribute("class", "FieldValue")
        __ctrl = __control1
        Dim __parser As IParserAccessor = __control1
        ' Each child builder runs as its argument is evaluated, so
        ' NumericTextBoxServiceCustomPort26 and LinkButtonCheckCustomPort26 are assigned during
        ' this method.
        __parser.AddParsedSubObject(__BuildControl__control334())
        __parser.AddParsedSubObject(__BuildControlNumericTextBoxServiceCustomPort26())
        __parser.AddParsedSubObject(__BuildControl__control336())
        __parser.AddParsedSubObject(__BuildControlLinkButtonCheckCustomPort26())
        __parser.AddParsedSubObject(__BuildControl__control337())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45980, 593, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the port 26 row's cell collection. The FieldName cell is added first and the
    ''' FieldValue cell second, so the label renders to the left of the input; swapping the two
    ''' calls swaps the columns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control329(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim ctrl As HtmlTableCell
        ctrl = __BuildControl__control330()
        __ctrl.Add(ctrl)
        ctrl = __BuildControl__control333()
        __ctrl.Add(ctrl)
    End Sub

    ''' <summary>
    ''' Builds the port 26 row and stores it in TRServiceCustomPort26, the reference through which
    ''' the class can show or hide it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTRServiceCustomPort26() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As HtmlTableRow
        Dim __control1 As HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow
        TRServiceCustomPort26 = __control1
        __ctrl = __control1
        __ctrl.ID = "TRServiceCustomPort26"
        ' The row starts hidden. While Visible is False, ASP.NET renders neither the row nor its
        ' cells, yet the box and link still exist and can be reached through their fields.
        __ctrl.Visible = False
        ' Hands the row's own Cells collection to the helper, which adds the two td cells to it.
        __BuildControl__control329(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45623, 981, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace literal at the indentation of a row tag; it belongs between rows, not inside a
    ''' cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control338() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46604, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Opening whitespace literal of the port 27 name cell, with the same text as its port 26
    ''' counterpart.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control341() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46744, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 27 caption and stores it in LabelServiceCustomPort27.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelServiceCustomPort27() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        Dim __control2 As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label
        LabelServiceCustomPort27 = __control2
        __ctrl = __control2
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "LabelServiceCustomPort27"
        ' With view state off, Text is not kept across postbacks. The fixed caption set next is
        ' restored on every request, so a change made to it at run time lasts only one response.
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 27:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46778, 144, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Trailing whitespace literal of the port 27 name cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control342() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46922, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Same structure as the port 26 name cell: a FieldName td holding a literal, the label and a
    ''' literal, built in that order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control340() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As HtmlTableCell
        Dim __control1 As HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__control1, IAttributeAccessor).SetAttribute("class", "FieldName")
        __ctrl = __control1
        Dim __parser As IParserAccessor = __control1
        __parser.AddParsedSubObject(__BuildControl__control341())
        __parser.AddParsedSubObject(__BuildControlLabelServiceCustomPort27())
        __parser.AddParsedSubObject(__BuildControl__control342())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46722, 235, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Opening whitespace literal of the port 27 value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control344() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47010, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Turns on rounding in the port 27 box's number format, as for port 26. The three ports have
    ''' matching settings only because each row has its own copy of this helper.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control345(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    ''' <summary>
    ''' Builds the port 27 input with the same skin, placeholder and tooltip as port 26; only the
    ''' field, the ID and the trace arguments differ.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxServiceCustomPort27() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __control2 As SolneZa.SDK.Web.UI.NumericTextBox = New SolneZa.SDK.Web.UI.NumericTextBox
        NumericTextBoxServiceCustomPort27 = __control2
        __ctrl = __control2
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Page)
        ' ASP.NET throws on duplicate IDs within one naming container, so each port's number is
        ' part of its ID.
        __ctrl.ID = "NumericTextBoxServiceCustomPort27"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        __BuildControl__control345(__ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47044, 335, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace literal between the port 27 box and its check link.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control346() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47379, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 27 [ Check ] link and stores it in LinkButtonCheckCustomPort27 before
    ''' configuring it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonCheckCustomPort27() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton
        Dim __control2 As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton
        LinkButtonCheckCustomPort27 = __control2
        __ctrl = __control2
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "LinkButtonCheckCustomPort27"
        __ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47413, 132, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Closing whitespace literal of the port 27 value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control347() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47545, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 27 FieldValue td; the order of the child calls fixes the render order of the
    ''' box and the link.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control343() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As HtmlTableCell
        Dim __control1 As HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__control1, IAttributeAccessor).SetAttribute("class", "FieldValue")
        __ctrl = __control1
        Dim __parser As IParserAccessor = __control1
        __parser.AddParsedSubObject(__BuildControl__control344())
        __parser.AddParsedSubObject(__BuildControlNumericTextBoxServiceCustomPort27())
        __parser.AddParsedSubObject(__BuildControl__control346())
        __parser.AddParsedSubObject(__BuildControlLinkButtonCheckCustomPort27())
        __parser.AddParsedSubObject(__BuildControl__control347())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46987, 593, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the port 27 name cell, then its value cell, to the row's cell collection.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control339(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim ctrl As HtmlTableCell
        ctrl = __BuildControl__control340()
        __ctrl.Add(ctrl)
        ctrl = __BuildControl__control343()
        __ctrl.Add(ctrl)
    End Sub

    ''' <summary>
    ''' Builds the port 27 row, stores it in TRServiceCustomPort27 and hides it like the port 26
    ''' row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTRServiceCustomPort27() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As HtmlTableRow
        Dim __control1 As HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow
        TRServiceCustomPort27 = __control1
        __ctrl = __control1
        __ctrl.ID = "TRServiceCustomPort27"
        __ctrl.Visible = False
        __BuildControl__control339(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46630, 981, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace literal at row indentation, the same text as the one built after the port 26 row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control348() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47611, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Opening whitespace literal of the port 28 name cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control351() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47751, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 28 caption with view state disabled, so its text comes from this method on
    ''' each request.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelServiceCustomPort28() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        Dim __control2 As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label
        LabelServiceCustomPort28 = __control2
        __ctrl = __control2
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "LabelServiceCustomPort28"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 28:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47785, 144, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Trailing whitespace literal of the port 28 name cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control352() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47929, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Port 28 name cell: a FieldName td containing a literal, the label and a literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control350() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As HtmlTableCell
        Dim __control1 As HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__control1, IAttributeAccessor).SetAttribute("class", "FieldName")
        __ctrl = __control1
        Dim __parser As IParserAccessor = __control1
        __parser.AddParsedSubObject(__BuildControl__control351())
        __parser.AddParsedSubObject(__BuildControlLabelServiceCustomPort28())
        __parser.AddParsedSubObject(__BuildControl__control352())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47729, 235, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Opening whitespace literal of the port 28 value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control354() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 48017, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Turns on rounding in the port 28 box's number format; the box builder calls it after the box
    ''' exists.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control355(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    ''' <summary>
    ''' Builds the port 28 input. It assigns NumericTextBoxServiceCustomPort28 first, then applies
    ''' the skin, then sets the explicit properties, in the same order as ports 26 and 27.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxServiceCustomPort28() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __control2 As SolneZa.SDK.Web.UI.NumericTextBox = New SolneZa.SDK.Web.UI.NumericTextBox
        NumericTextBoxServiceCustomPort28 = __control2
        __ctrl = __control2
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "NumericTextBoxServiceCustomPort28"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        __BuildControl__control355(__ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 48051, 335, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace literal between the port 28 box and its check link.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control356() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 48386, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 28 [ Check ] link and stores it in LinkButtonCheckCustomPort28.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonCheckCustomPort28() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton
        Dim __control2 As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton
        LinkButtonCheckCustomPort28 = __control2
        __ctrl = __control2
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Page)
        __ctrl.ID = "LinkButtonCheckCustomPort28"
        __ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 48420, 132, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Closing whitespace literal of the port 28 value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control357() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 48552, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Port 28 FieldValue td: whitespace, the numeric box, whitespace, the check link and
    ''' whitespace, appended in that order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control353() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As HtmlTableCell
        Dim __control1 As HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__control1, IAttributeAccessor).SetAttribute("class", "FieldValue")
        __ctrl = __control1
        Dim __parser As IParserAccessor = __control1
        __parser.AddParsedSubObject(__BuildControl__control354())
        __parser.AddParsedSubObject(__BuildControlNumericTextBoxServiceCustomPort28())
        __parser.AddParsedSubObject(__BuildControl__control356())
        __parser.AddParsedSubObject(__BuildControlLinkButtonCheckCustomPort28())
        __parser.AddParsedSubObject(__BuildControl__control357())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47994, 593, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the port 28 name cell and value cell to the row, name cell first.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control349(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim ctrl As HtmlTableCell
        ctrl = __BuildControl__control350()
        __ctrl.Add(ctrl)
        ctrl = __BuildControl__control353()
        __ctrl.Add(ctrl)
    End Sub

    ''' <summary>
    ''' Builds the port 28 row and stores it in TRServiceCustomPort28; like the other two rows, it
    ''' starts with Visible set to False.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTRServiceCustomPort28() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As HtmlTableRow
        Dim __control1 As HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow
        TRServiceCustomPort28 = __control1
        __ctrl = __control1
        __ctrl.ID = "TRServiceCustomPort28"
        __ctrl.Visible = False
        __BuildControl__control349(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47637, 981, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace literal at row indentation, like those built alongside the rows for ports 26 and
    ''' 27.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control358() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 48618, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace literal at cell-content indentation, the same text as the literals that open the
    ''' name and value cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control361() As System.Web.UI.LiteralControl
        Dim __ctrl As LiteralControl
        Dim __control2 As LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        __ctrl = __control2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 48758, 34, True})
        Return __ctrl
    End Function

End Class
End Namespace
