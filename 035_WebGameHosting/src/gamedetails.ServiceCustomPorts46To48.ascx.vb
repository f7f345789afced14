' Builds the server controls for three table rows where a user enters custom ports 46, 47 and 48.
' Each row builder creates a hidden HtmlTableRow, stores it in the class field of the same name,
' and fills its Cells collection through a helper Sub. That helper adds a FieldName cell holding a
' label, then a FieldValue cell holding a numeric text box and a check link button. Cell contents
' are attached through IParserAccessor.AddParsedSubObject in markup order, with whitespace
' literals between them. Every Function here passes its finished control to
' __PageInspector_SetTraceData just before returning it.
Imports Web.GameHosting
Imports System.Web.UI
Imports Telerik.Web.UI
Imports SolneZa.SDK.Web.UI
Namespace Global.ASP
Partial Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Web.GameHosting.GameDetails

#Region " Web Form Designer Generated Code "

    ''' <summary>
    ''' Builds the name cell of the port 46 row: a td whose children are a leading whitespace
    ''' literal, the port 46 label and a trailing literal, in that order. DebuggerNonUserCode makes
    ''' the debugger step over this method by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control530() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        ' The class attribute is written through IAttributeAccessor, so it is emitted exactly as
        ' given on the rendered td; the value cell uses FieldValue instead.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control531()
        Dim __ctrl2 As SolneZa.SDK.Web.UI.Label
        Dim __ctrl3 As System.Web.UI.LiteralControl
        ' Adding children through IParserAccessor treats them the way the page parser does. The
        ' order of the AddParsedSubObject calls below is the order in which the children render.
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlLabelServiceCustomPort46()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control532()
        __parser.AddParsedSubObject(__ctrl3)
        ' Runs only after all three children are attached, so the control handed over is the
        ' complete cell.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 65855, 235, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control534() As System.Web.UI.LiteralControl
        ' Holds only a line break and indentation, rendered verbatim before the text box so the
        ' HTML keeps the markup's layout.
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 66143, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Takes the NumberFormatSettings object that already belongs to the port 46 text box and
    ''' changes it in place, which is why it is a Sub with no return value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control535(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)
        ' With AllowRounding on, the Telerik input rounds an entered value to its configured
        ' decimal digits.
        __ctrl.AllowRounding = True
    End Sub

    ''' <summary>
    ''' Creates the port 46 numeric input and assigns it to NumericTextBoxServiceCustomPort46 before
    ''' any property is set, so the field and the control tree refer to the same instance.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxServiceCustomPort46() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxServiceCustomPort46 = __ctrl
        ' SkinID must be set before ApplyStyleSheetSkin, which looks up the skin by that ID in the
        ' page's stylesheet theme. Values assigned after the call (ID, EmptyMessage, ToolTip,
        ' rounding) take precedence over anything the skin sets.
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxServiceCustomPort46"
        ' EmptyMessage is placeholder text shown while the box is empty. An untouched box displays
        ' 0 but its value stays empty, so code reading it must treat empty and zero as separate
        ' cases.
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        ' Passes this box's own NumberFormat object, so the rounding setting affects this input
        ' only. Ports 47 and 48 each use their own helper with the same body.
        Me.__BuildControl__control535(__ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 66177, 335, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control536() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 66512, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the port 46 check link. Only skin, ID and text are set here, and no Click handler is
    ''' attached in this builder.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonCheckCustomPort46() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonCheckCustomPort46 = __ctrl
        __ctrl.SkinID = "LinkButton"
        ' Same order as the text box: skin first, then ID and Text so they override the skin.
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonCheckCustomPort46"
        __ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 66546, 132, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control537() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 66678, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the value cell of the port 46 row. Its children are whitespace, the text box,
    ''' whitespace, the check link and whitespace, so the box and the link render side by side in
    ''' that order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control533() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control534()
        Dim __ctrl2 As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl3 As System.Web.UI.LiteralControl
        Dim __ctrl4 As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl5 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        ' Each child builder runs just before its own AddParsedSubObject, so controls are created
        ' and attached strictly in render order.
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlNumericTextBoxServiceCustomPort46()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control536()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlLinkButtonCheckCustomPort46()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControl__control537()
        __parser.AddParsedSubObject(__ctrl5)
        ' Recorded only after all five children are in place.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 66120, 593, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the row's Cells collection with the name cell first and the value cell second.
    ''' Swapping the two Add calls would swap the columns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control529(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control530()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control533()
        __ctrl.Add(__ctrl2)
    End Sub

    ''' <summary>
    ''' Entry point for the port 46 row. It creates the row, exposes it as TRServiceCustomPort46 and
    ''' builds both of its cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceCustomPort46() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRServiceCustomPort46 = __ctrl
        __ctrl.ID = "TRServiceCustomPort46"
        ' Rows start hidden. A row with Visible False renders no HTML for itself or its cells, so
        ' the port 46 input appears only after something sets this field's Visible to True. The
        ' child controls are still built, so their fields are assigned either way.
        __ctrl.Visible = False
        ' Cells is an existing collection owned by the row, so it is filled by a Sub instead of
        ' being returned by a Function.
        Me.__BuildControl__control529(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 65763, 981, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the whitespace literal that follows a row. It uses the shallower row-level
    ''' indentation and is built apart from the row itself.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control538() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 66744, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Leading whitespace for the port 47 name cell, at the same deeper indentation as the other
    ''' cell contents.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control541() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 66884, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the port 47 caption and assigns it to LabelServiceCustomPort47 before configuring
    ''' it, following the same skin-then-properties order as the other builders.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceCustomPort47() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        Me.LabelServiceCustomPort47 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelServiceCustomPort47"
        ' With view state off, the fixed caption is not stored in the page's view state. Every
        ' request rebuilds the label with this text, so nothing is lost. Text changed from code
        ' for one request, however, would revert on the next postback.
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 47:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 66918, 144, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control542() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 67062, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Name cell for port 47, built the same way as the port 46 name cell but with its own label.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control540() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control541()
        Dim __ctrl2 As SolneZa.SDK.Web.UI.Label
        Dim __ctrl3 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlLabelServiceCustomPort47()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control542()
        __parser.AddParsedSubObject(__ctrl3)
        ' Records the completed port 47 name cell.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 66862, 235, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control544() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 67150, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Rounding setup for the port 47 box. It is separate from the port 46 helper but does the same
    ''' thing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control545(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    ''' <summary>
    ''' Port 47 numeric input, assigned to its field first and then skinned. Like port 46, it shows
    ''' 0 only as an empty-state message.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxServiceCustomPort47() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxServiceCustomPort47 = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxServiceCustomPort47"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        ' Applies rounding to this box's NumberFormat object only.
        Me.__BuildControl__control545(__ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 67184, 335, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control546() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 67519, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Port 47 check link. The text is set after the skin is applied, so the skin cannot replace
    ''' it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonCheckCustomPort47() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonCheckCustomPort47 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonCheckCustomPort47"
        __ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 67553, 132, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control547() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 67685, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Value cell for port 47. Child order is whitespace, text box, whitespace, link, whitespace,
    ''' which sets the rendered order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control543() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control544()
        Dim __ctrl2 As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl3 As System.Web.UI.LiteralControl
        Dim __ctrl4 As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl5 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlNumericTextBoxServiceCustomPort47()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control546()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlLinkButtonCheckCustomPort47()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControl__control547()
        __parser.AddParsedSubObject(__ctrl5)
        ' Records the completed port 47 value cell.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 67127, 593, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the port 47 name cell, then the value cell. The Add order fixes the column order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control539(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control540()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control543()
        __ctrl.Add(__ctrl2)
    End Sub

    ''' <summary>
    ''' Entry point for the port 47 row. It is assigned to TRServiceCustomPort47 before its cells
    ''' are built.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceCustomPort47() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRServiceCustomPort47 = __ctrl
        __ctrl.ID = "TRServiceCustomPort47"
        ' Hidden by default, just like the port 46 row, so each custom port row can be shown on
        ' its own.
        __ctrl.Visible = False
        Me.__BuildControl__control539(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 66770, 981, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Row-level whitespace literal that follows the port 47 row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control548() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 67751, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Leading whitespace for the port 48 name cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control551() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 67891, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Port 48 caption. It is assigned to LabelServiceCustomPort48 and then given its skin before
    ''' its own properties.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceCustomPort48() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        Me.LabelServiceCustomPort48 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelServiceCustomPort48"
        ' View state is off, so the caption is set again on every request rather than restored.
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 48:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 67925, 144, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control552() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 68069, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Name cell for port 48. It holds whitespace, the label and whitespace, added in that order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control550() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control551()
        Dim __ctrl2 As SolneZa.SDK.Web.UI.Label
        Dim __ctrl3 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlLabelServiceCustomPort48()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control552()
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 67869, 235, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control554() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 68157, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Rounding setup for the port 48 box. The NumberFormat instance it receives belongs to that
    ''' box alone.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control555(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    ''' <summary>
    ''' Port 48 numeric input. It is assigned to its field before the skin is applied, so code using
    ''' the field sees the fully configured instance.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxServiceCustomPort48() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxServiceCustomPort48 = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxServiceCustomPort48"
        ' Placeholder only. An empty port 48 box reads as empty, not as 0.
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__BuildControl__control555(__ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 68191, 335, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control556() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 68526, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Port 48 check link. It carries the same skin and text as the other two, and only its ID and
    ''' field tell it apart.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonCheckCustomPort48() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonCheckCustomPort48 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonCheckCustomPort48"
        __ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 68560, 132, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control557() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 68692, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Value cell for port 48. Attachment order matches render order: whitespace, text box,
    ''' whitespace, link, whitespace.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control553() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control554()
        Dim __ctrl2 As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl3 As System.Web.UI.LiteralControl
        Dim __ctrl4 As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl5 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlNumericTextBoxServiceCustomPort48()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control556()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlLinkButtonCheckCustomPort48()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControl__control557()
        __parser.AddParsedSubObject(__ctrl5)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 68134, 593, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the port 48 name cell before its value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control549(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control550()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control553()
        __ctrl.Add(__ctrl2)
    End Sub

    ''' <summary>
    ''' Entry point for the port 48 row. It follows the same steps as the port 46 and port 47 rows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceCustomPort48() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRServiceCustomPort48 = __ctrl
        __ctrl.ID = "TRServiceCustomPort48"
        ' Starts hidden. Nothing under this row renders until its Visible is set to True.
        __ctrl.Visible = False
        Me.__BuildControl__control549(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 67777, 981, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Row-level whitespace literal that follows the port 48 row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control558() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 68758, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Another whitespace literal at the deeper cell-content indentation. Like every literal here,
    ''' it is built fresh on each call, so one instance is never shared between two parents.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control561() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 68898, 34, True})
        Return __ctrl
    End Function

#End Region

End Class
End Namespace
