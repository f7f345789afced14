' Builds, in code, the table rows for custom ports 17 to 20 of the game-details user control, and
' stores each server control in a field of the class so the GameDetails base can reach it. Each
' row builder creates a hidden HtmlTableRow and passes its Cells collection to a cell-filler,
' which adds a "FieldName" cell (label) and then a "FieldValue" cell (numeric box plus a "[ Check
' ]" link). Each cell builder calls smaller builders in markup order and appends the results
' through IParserAccessor, with whitespace literals between the controls. Every control and field
' is created fresh on each call, so calling a builder twice replaces the field with the newer
' control.
Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    ''' <summary>
    ''' Builds the value cell of the port 17 row: a td holding the numeric port box and its check
    ''' link, with whitespace literals around and between them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control243() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' The attribute is written straight into the rendered td as its CSS class; value cells use
        ' "FieldValue" and label cells use "FieldName", so the two columns can be styled apart.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        
        Dim __ctrl1 As System.Web.UI.LiteralControl
' Children are appended in the order they appear in the markup, and the cell renders them in that
' order: literal, box, literal, link, literal. Reordering these calls reorders the HTML.
__ctrl1 = Me.__BuildControl__control244
__parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As SolneZa.SDK.Web.UI.NumericTextBox
__ctrl2 = Me.__BuildControlNumericTextBoxServiceCustomPort17
__parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As System.Web.UI.LiteralControl
__ctrl3 = Me.__BuildControl__control246
__parser.AddParsedSubObject(__ctrl3)

        Dim __ctrl4 As SolneZa.SDK.Web.UI.LinkButton
__ctrl4 = Me.__BuildControlLinkButtonCheckCustomPort17
__parser.AddParsedSubObject(__ctrl4)

        Dim __ctrl5 As System.Web.UI.LiteralControl
__ctrl5 = Me.__BuildControl__control247
__parser.AddParsedSubObject(__ctrl5)
' The finished cell, now holding all five children, goes to the trace hook just before it is
' returned. The numeric arguments are passed as they stand.
Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 36917, 593, false})
return __ctrl
    End Function

    ''' <summary>
    ''' Fills a row's cell collection for port 17. The name cell from __BuildControl__control240 is
    ''' added first and the value cell second, and that order sets the left-to-right column order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control239(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell
__ctrl1 = Me.__BuildControl__control240
__ctrl.Add(__ctrl1)

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell
__ctrl2 = Me.__BuildControl__control243
__ctrl.Add(__ctrl2)
    End Sub

    ''' <summary>
    ''' Creates the port 17 row, stores it in TRServiceCustomPort17, sets its ID and hidden state,
    ''' and then fills its cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceCustomPort17() As System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow()
        ' The field is set before any property, so the class holds the same instance that ends up
        ' in the control tree.
        Me.TRServiceCustomPort17 = __ctrl

        __ctrl.ID = "TRServiceCustomPort17"
        ' A server control with Visible false renders no HTML at all, so this row and everything
        ' in it stay out of the page until Visible is set to true.
        __ctrl.Visible = false
        ' The row is passed in already created, and the filler adds cells to its Cells collection
        ' directly rather than returning new ones.
        Me.__BuildControl__control239(__ctrl.Cells)
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 36560, 981, false})
return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control248() As System.Web.UI.LiteralControl

        ' Each literal of this kind only reproduces the line break and indentation of the markup.
        ' The width differs by nesting depth, and none of them affects layout.
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 37541, 26, true})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control251() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 37681, 34, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the caption label of the port 18 row and stores it in LabelServiceCustomPort18.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceCustomPort18() As SolneZa.SDK.Web.UI.Label

        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        
        __ctrl = New SolneZa.SDK.Web.UI.Label()
        Me.LabelServiceCustomPort18 = __ctrl

        __ctrl.SkinID = "Label"
        ' SkinID has to be set before ApplyStyleSheetSkin, because the skin is looked up by that
        ' ID. The skin is also applied before ID and Text, so any value set explicitly afterwards
        ' overrides the skin's value.
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelServiceCustomPort18"
        ' With view state off, the label does not carry its text across postbacks. The fixed text
        ' set next is rebuilt on every request, and any change made at run time is lost on the
        ' next postback.
        __ctrl.EnableViewState = false
        __ctrl.Text = "Custom Port 18:"
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 37715, 144, false})
return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control252() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 37859, 30, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the name cell of the port 18 row: a "FieldName" td whose only non-whitespace child is
    ''' LabelServiceCustomPort18.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control250() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        
        Dim __ctrl1 As System.Web.UI.LiteralControl
__ctrl1 = Me.__BuildControl__control251
__parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As SolneZa.SDK.Web.UI.Label
__ctrl2 = Me.__BuildControlLabelServiceCustomPort18
__parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As System.Web.UI.LiteralControl
__ctrl3 = Me.__BuildControl__control252
__parser.AddParsedSubObject(__ctrl3)
Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 37659, 235, false})
return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control254() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 37947, 34, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Receives the number-format settings object that belongs to one box and turns rounding on in
    ''' place. It returns nothing, because it changes the instance it was given.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control255(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = true
    End Sub

    ''' <summary>
    ''' Builds the port 18 input: it stores the box in NumericTextBoxServiceCustomPort18, applies
    ''' the "NumericTextBoxUInt" skin, and then sets the ID, the empty prompt, the tooltip and the
    ''' number format.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxServiceCustomPort18() As SolneZa.SDK.Web.UI.NumericTextBox

        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        
        __ctrl = New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxServiceCustomPort18 = __ctrl

        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxServiceCustomPort18"
        ' "0" is the text shown while the box is empty. It is a prompt and does not set the box's
        ' value, so an empty box still reads as empty, not as zero.
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        
        ' The box's own NumberFormat instance is passed, so the rounding flag applies to this box
        ' only.
        Me.__BuildControl__control255(__ctrl.NumberFormat)

        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 37981, 335, false})
return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control256() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 38316, 34, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the "[ Check ]" link for port 18 and stores it in LinkButtonCheckCustomPort18 so
    ''' handlers in the class can reach it. The skin is applied before ID and Text for the same
    ''' override order as the label.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonCheckCustomPort18() As SolneZa.SDK.Web.UI.LinkButton

        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton
        
        __ctrl = New SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonCheckCustomPort18 = __ctrl

        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonCheckCustomPort18"
        __ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 38350, 132, false})
return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control257() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 38482, 30, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the value cell of the port 18 row. It follows the same five-child order as the port
    ''' 17 cell, using the port 18 box and link.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control253() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        
        Dim __ctrl1 As System.Web.UI.LiteralControl
__ctrl1 = Me.__BuildControl__control254
__parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As SolneZa.SDK.Web.UI.NumericTextBox
__ctrl2 = Me.__BuildControlNumericTextBoxServiceCustomPort18
__parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As System.Web.UI.LiteralControl
__ctrl3 = Me.__BuildControl__control256
__parser.AddParsedSubObject(__ctrl3)

        Dim __ctrl4 As SolneZa.SDK.Web.UI.LinkButton
__ctrl4 = Me.__BuildControlLinkButtonCheckCustomPort18
__parser.AddParsedSubObject(__ctrl4)

        Dim __ctrl5 As System.Web.UI.LiteralControl
__ctrl5 = Me.__BuildControl__control257
__parser.AddParsedSubObject(__ctrl5)
Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 37924, 593, false})
return __ctrl
    End Function

    ''' <summary>
    ''' Fills the port 18 row with the name cell from __BuildControl__control250 and then the value
    ''' cell from __BuildControl__control253.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control249(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell
__ctrl1 = Me.__BuildControl__control250
__ctrl.Add(__ctrl1)

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell
__ctrl2 = Me.__BuildControl__control253
__ctrl.Add(__ctrl2)
    End Sub

    ''' <summary>
    ''' Creates the port 18 row. For example, calling it sets TRServiceCustomPort18 and then runs
    ''' __BuildControl__control249. That adds a "FieldName" cell with the "Custom Port 18:" label
    ''' and a "FieldValue" cell containing literal, NumericTextBoxServiceCustomPort18, literal,
    ''' LinkButtonCheckCustomPort18, literal, in that order. The row stays invisible after this.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceCustomPort18() As System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRServiceCustomPort18 = __ctrl

        __ctrl.ID = "TRServiceCustomPort18"
        ' Like the other custom-port rows, this one starts hidden and renders nothing until
        ' Visible is set to true.
        __ctrl.Visible = false
        Me.__BuildControl__control249(__ctrl.Cells)
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 37567, 981, false})
return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control258() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 38548, 26, true})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control261() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 38688, 34, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 19 caption label. Its skin order and disabled view state match the port 18
    ''' label, so its text is fixed at "Custom Port 19:" on every request.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceCustomPort19() As SolneZa.SDK.Web.UI.Label

        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        
        __ctrl = New SolneZa.SDK.Web.UI.Label()
        Me.LabelServiceCustomPort19 = __ctrl

        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelServiceCustomPort19"
        __ctrl.EnableViewState = false
        __ctrl.Text = "Custom Port 19:"
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 38722, 144, false})
return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control262() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 38866, 30, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 19 name cell: literal, LabelServiceCustomPort19, literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control260() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        
        Dim __ctrl1 As System.Web.UI.LiteralControl
__ctrl1 = Me.__BuildControl__control261
__parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As SolneZa.SDK.Web.UI.Label
__ctrl2 = Me.__BuildControlLabelServiceCustomPort19
__parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As System.Web.UI.LiteralControl
__ctrl3 = Me.__BuildControl__control262
__parser.AddParsedSubObject(__ctrl3)
Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 38666, 235, false})
return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control264() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 38954, 34, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Turns rounding on for the number format of the port 19 box only.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control265(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = true
    End Sub

    ''' <summary>
    ''' Builds the port 19 input with the unsigned-integer skin, the "0" empty prompt and the shared
    ''' tooltip, and stores it in NumericTextBoxServiceCustomPort19.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxServiceCustomPort19() As SolneZa.SDK.Web.UI.NumericTextBox

        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        
        __ctrl = New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxServiceCustomPort19 = __ctrl

        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxServiceCustomPort19"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        
        Me.__BuildControl__control265(__ctrl.NumberFormat)

        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 38988, 335, false})
return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control266() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 39323, 34, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 19 check link and stores it in LinkButtonCheckCustomPort19.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonCheckCustomPort19() As SolneZa.SDK.Web.UI.LinkButton

        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton
        
        __ctrl = New SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonCheckCustomPort19 = __ctrl

        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonCheckCustomPort19"
        __ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 39357, 132, false})
return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control267() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 39489, 30, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 19 value cell: literal, NumericTextBoxServiceCustomPort19, literal,
    ''' LinkButtonCheckCustomPort19, literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control263() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        
        Dim __ctrl1 As System.Web.UI.LiteralControl
__ctrl1 = Me.__BuildControl__control264
__parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As SolneZa.SDK.Web.UI.NumericTextBox
__ctrl2 = Me.__BuildControlNumericTextBoxServiceCustomPort19
__parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As System.Web.UI.LiteralControl
__ctrl3 = Me.__BuildControl__control266
__parser.AddParsedSubObject(__ctrl3)

        Dim __ctrl4 As SolneZa.SDK.Web.UI.LinkButton
__ctrl4 = Me.__BuildControlLinkButtonCheckCustomPort19
__parser.AddParsedSubObject(__ctrl4)

        Dim __ctrl5 As System.Web.UI.LiteralControl
__ctrl5 = Me.__BuildControl__control267
__parser.AddParsedSubObject(__ctrl5)
Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 38931, 593, false})
return __ctrl
    End Function

    ''' <summary>
    ''' Adds the port 19 name cell and then the port 19 value cell to the given collection.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control259(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell
__ctrl1 = Me.__BuildControl__control260
__ctrl.Add(__ctrl1)

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell
__ctrl2 = Me.__BuildControl__control263
__ctrl.Add(__ctrl2)
    End Sub

    ''' <summary>
    ''' Creates the hidden port 19 row, stores it in TRServiceCustomPort19, and fills it through
    ''' __BuildControl__control259.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceCustomPort19() As System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRServiceCustomPort19 = __ctrl

        __ctrl.ID = "TRServiceCustomPort19"
        __ctrl.Visible = false
        Me.__BuildControl__control259(__ctrl.Cells)
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 38574, 981, false})
return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control268() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 39555, 26, true})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control271() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 39695, 34, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 20 caption label, stored in LabelServiceCustomPort20, with view state off
    ''' like the other captions.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceCustomPort20() As SolneZa.SDK.Web.UI.Label

        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        
        __ctrl = New SolneZa.SDK.Web.UI.Label()
        Me.LabelServiceCustomPort20 = __ctrl

        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelServiceCustomPort20"
        __ctrl.EnableViewState = false
        __ctrl.Text = "Custom Port 20:"
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 39729, 144, false})
return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control272() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 39873, 30, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 20 name cell: a "FieldName" td with LabelServiceCustomPort20 between two
    ''' whitespace literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control270() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        
        Dim __ctrl1 As System.Web.UI.LiteralControl
__ctrl1 = Me.__BuildControl__control271
__parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As SolneZa.SDK.Web.UI.Label
__ctrl2 = Me.__BuildControlLabelServiceCustomPort20
__parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As System.Web.UI.LiteralControl
__ctrl3 = Me.__BuildControl__control272
__parser.AddParsedSubObject(__ctrl3)
Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 39673, 235, false})
return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control274() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 39961, 34, true})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Turns rounding on in the number format of the port 20 box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control275(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = true
    End Sub

    ''' <summary>
    ''' Builds the port 20 input and stores it in NumericTextBoxServiceCustomPort20 before the skin
    ''' and properties are set. The number-format step runs last, after the ID, prompt and tooltip
    ''' are set.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxServiceCustomPort20() As SolneZa.SDK.Web.UI.NumericTextBox

        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox
        
        __ctrl = New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxServiceCustomPort20 = __ctrl

        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxServiceCustomPort20"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        
        ' Only this box's own NumberFormat object is changed; the other port boxes each get their
        ' own call.
        Me.__BuildControl__control275(__ctrl.NumberFormat)

        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 39995, 335, false})
return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace literal that follows the port 20 box in markup order. It carries no content of
    ''' its own.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control276() As System.Web.UI.LiteralControl

        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData( New Object() {__ctrl, Nothing, 40330, 34, true})
        Return __ctrl
    End Function

End Class
End Namespace
