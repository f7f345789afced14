' Builds part of the server-control tree for a game-details user control: the full custom-port
' rows 3, 4 and 5, plus the label and whitespace for a sixth. Each row builder creates a hidden
' HtmlTableRow and stores it in a member. It then fills the row's Cells through a helper that adds
' a FieldName cell holding a label, followed by a FieldValue cell holding a numeric text box and a
' Check link button. Cell builders call the smaller builders and add each result through
' IParserAccessor.AddParsedSubObject, with whitespace LiteralControl objects between controls, so
' call order becomes render order. Every Function builder passes its new object to
' __PageInspector_SetTraceData before returning it, and named controls are assigned to their
' members as soon as they are created.
Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    ''' <summary>
    ''' Creates the custom port 3 numeric text box and assigns it to
    ''' NumericTextBoxServiceCustomPort3 before configuring it, so the member already refers to this
    ''' instance while its properties are set. The result is returned to __BuildControl__control103,
    ''' which adds it as the second child of the value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxServiceCustomPort3() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim result As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxServiceCustomPort3 = ctrl
        ' SkinID has to be set before ApplyStyleSheetSkin, which copies the matching skin's values
        ' onto the control. Properties assigned after the call, such as EmptyMessage and ToolTip
        ' here, are applied later and so override whatever the skin set.
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxServiceCustomPort3"
        ' EmptyMessage is display text that the box shows while it has no value. The string "0" is
        ' what the user sees in an empty box and does not assign a number.
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        ' Number-format settings go to __BuildControl__control105, which receives the box's own
        ' NumberFormat object rather than a new one, so anything it sets applies to this box.
        __BuildControl__control105(ctrl.NumberFormat)
        ' Dim traceData(4) gives indices 0 through 4, which is five slots, because a VB array
        ' declaration names the upper bound, not the length. The slots hold the control, Nothing,
        ' two integers, and a flag that is False for named controls and cells and True for the
        ' whitespace literals.
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 22908
        traceData(3) = 334
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Returns the whitespace literal, a line break plus 32 spaces, that sits between the port 3
    ''' text box and its Check link. LiteralControl text is written out verbatim, so changing it
    ''' alters only the HTML layout.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control106() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 23242
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Builds the port 3 Check link and assigns it to LinkButtonCheckCustomPort3. No click handler
    ''' is attached in this builder.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonCheckCustomPort3() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim result As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonCheckCustomPort3 = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonCheckCustomPort3"
        ' The bracketed text is set after ApplyStyleSheetSkin, so a Text value in the LinkButton
        ' skin cannot replace it.
        ctrl.Text = "[ Check ]"
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 23276
        traceData(3) = 131
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Trailing whitespace that closes the port 3 value cell. It uses 28 spaces, one level
    ''' shallower than the 32-space literals inside the cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control107() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 23407
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Assembles the port 3 FieldValue cell from five children: leading literal, numeric text box,
    ''' literal, Check link, trailing literal. AddParsedSubObject appends to the cell's Controls
    ''' collection in call order, so reordering these calls reorders the rendered HTML.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control103() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        ' The class attribute is written through IAttributeAccessor straight into the cell's
        ' attribute collection. FieldValue pairs with the FieldName class on the label cells.
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        ' The leading literal is built before the other locals are declared. It still ends up as
        ' the first child, because nothing is added to the cell until the AddParsedSubObject calls
        ' below.
        Dim leadingLiteral As LiteralControl = __BuildControl__control104()
        Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim middleLiteral As LiteralControl
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As LiteralControl
        ' One IParserAccessor reference to the cell serves for all five additions.
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        numericTextBox = __BuildControlNumericTextBoxServiceCustomPort3()
        parser.AddParsedSubObject(numericTextBox)
        middleLiteral = __BuildControl__control106()
        parser.AddParsedSubObject(middleLiteral)
        linkButton = __BuildControlLinkButtonCheckCustomPort3()
        parser.AddParsedSubObject(linkButton)
        trailingLiteral = __BuildControl__control107()
        parser.AddParsedSubObject(trailingLiteral)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 22851
        traceData(3) = 591
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Fills a row's cell collection with exactly two cells: the name cell from
    ''' __BuildControl__control100 first, then the value cell. The Add order fixes the column order,
    ''' so swapping the calls would place the input left of its label.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control99(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control100()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control103()
        __ctrl.Add(valueCell)
    End Sub

    ''' <summary>
    ''' Builds the table row for custom port 3 and assigns it to TRServiceCustomPort3.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceCustomPort3() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRServiceCustomPort3 = row
        row.ID = "TRServiceCustomPort3"
        ' Visible starts as False, so the row and all its children are not rendered until
        ' something sets it to True. The children are still created and assigned to their members,
        ' so code can read or change them while the row is hidden.
        row.Visible = False
        ' Passing row.Cells lets the helper add directly into the row's own collection instead of
        ' returning a list to copy.
        __BuildControl__control99(row.Cells)
        Dim traceData(4) As Object
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 22497
        traceData(3) = 976
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = row
        Return result
    End Function

    ''' <summary>
    ''' Whitespace literal with 24 spaces, shallower than the 28 and 32 used inside the cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control108() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 23473
        traceData(3) = 26
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Leading whitespace inside the port 4 name cell, placed before the label.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control111() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 23612
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Builds the caption label for custom port 4 and assigns it to LabelServiceCustomPort4.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceCustomPort4() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelServiceCustomPort4 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelServiceCustomPort4"
        ' With view state off, a Text value set at run time is not saved across postbacks. Each
        ' request rebuilds the label with "Custom Port 4:" unless code sets it again.
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 4:"
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 23646
        traceData(3) = 142
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Trailing whitespace for the port 4 name cell, at 28 spaces like the value cell's closing
    ''' literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control112() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 23788
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Assembles the port 4 FieldName cell as literal, label, literal: three children, against five
    ''' in a value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control110() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = __BuildControl__control111()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelServiceCustomPort4()
        parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control112()
        parser.AddParsedSubObject(trailingLiteral)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 23590
        traceData(3) = 233
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Leading whitespace of the port 4 value cell, added before the numeric text box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control114() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 23876
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Turns on AllowRounding in the Telerik NumberFormatSettings of the port 4 box. The same
    ''' single setting is applied to port 5 through __BuildControl__control125.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control115(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    ''' <summary>
    ''' Same pattern as the port 3 box, but assigned to NumericTextBoxServiceCustomPort4. The SkinID
    ''' NumericTextBoxUInt is shared by ports 3, 4 and 5, so editing that skin changes all three
    ''' boxes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxServiceCustomPort4() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim result As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxServiceCustomPort4 = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxServiceCustomPort4"
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        ' The NumberFormat object is configured after ApplyStyleSheetSkin, so AllowRounding here
        ' overrides a skin value for the same setting.
        __BuildControl__control115(ctrl.NumberFormat)
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 23910
        traceData(3) = 334
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Whitespace between the port 4 text box and its Check link.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control116() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 24244
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Builds the port 4 Check link and assigns it to LinkButtonCheckCustomPort4. Ports 3, 4 and 5
    ''' each get a link with the same text, so only the ID and member tell them apart, and each ID
    ''' must stay unique within the naming container.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonCheckCustomPort4() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim result As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonCheckCustomPort4 = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonCheckCustomPort4"
        ctrl.Text = "[ Check ]"
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 24278
        traceData(3) = 131
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Trailing whitespace closing the port 4 value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control117() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 24409
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Assembles the port 4 FieldValue cell in the same five-child order as port 3's cell, so the
    ''' text box again renders before its Check link.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control113() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = __BuildControl__control114()
        Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim middleLiteral As LiteralControl
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        numericTextBox = __BuildControlNumericTextBoxServiceCustomPort4()
        parser.AddParsedSubObject(numericTextBox)
        middleLiteral = __BuildControl__control116()
        parser.AddParsedSubObject(middleLiteral)
        linkButton = __BuildControlLinkButtonCheckCustomPort4()
        parser.AddParsedSubObject(linkButton)
        trailingLiteral = __BuildControl__control117()
        parser.AddParsedSubObject(trailingLiteral)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 23853
        traceData(3) = 591
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Same two-cell layout as __BuildControl__control99, using the port 4 name cell and then the
    ''' value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control109(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control110()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control113()
        __ctrl.Add(valueCell)
    End Sub

    ''' <summary>
    ''' Builds the port 4 row, assigns it to TRServiceCustomPort4 and hides it. Like port 3, it
    ''' renders only after Visible is set to True.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceCustomPort4() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRServiceCustomPort4 = row
        row.ID = "TRServiceCustomPort4"
        row.Visible = False
        ' The cells are added after Visible is set. Visibility does not stop children from being
        ' created, so all port 4 members are assigned even while the row is hidden.
        __BuildControl__control109(row.Cells)
        Dim traceData(4) As Object
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 23499
        traceData(3) = 976
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = row
        Return result
    End Function

    ''' <summary>
    ''' 24-space whitespace literal, the same text as __BuildControl__control108 but a separate
    ''' instance. A control can have only one parent, so each placement needs its own literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control118() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 24475
        traceData(3) = 26
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Leading whitespace inside the port 5 name cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control121() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 24614
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Builds the port 5 caption label and assigns it to LabelServiceCustomPort5. View state is
    ''' off, as for port 4.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceCustomPort5() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelServiceCustomPort5 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelServiceCustomPort5"
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 5:"
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 24648
        traceData(3) = 142
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Trailing whitespace for the port 5 name cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control122() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 24790
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Assembles the port 5 FieldName cell: whitespace, label, whitespace, styled with class
    ''' FieldName.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control120() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = __BuildControl__control121()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelServiceCustomPort5()
        parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control122()
        parser.AddParsedSubObject(trailingLiteral)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 24592
        traceData(3) = 233
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Leading whitespace of the port 5 value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control124() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 24878
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Enables rounding in the port 5 box's number format, receiving the box's own NumberFormat
    ''' object.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control125(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    ''' <summary>
    ''' Creates the port 5 numeric text box and assigns it to NumericTextBoxServiceCustomPort5. The
    ''' skin is applied first, then the ID, empty-box text, tooltip and number format.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxServiceCustomPort5() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim result As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxServiceCustomPort5 = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxServiceCustomPort5"
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        __BuildControl__control125(ctrl.NumberFormat)
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 24912
        traceData(3) = 334
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Whitespace between the port 5 text box and its Check link.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control126() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 25246
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Builds the port 5 Check link and assigns it to LinkButtonCheckCustomPort5, with the same
    ''' skin and text as the port 3 and 4 links.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonCheckCustomPort5() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim result As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonCheckCustomPort5 = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonCheckCustomPort5"
        ctrl.Text = "[ Check ]"
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 25280
        traceData(3) = 131
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Trailing whitespace closing the port 5 value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control127() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 25411
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Assembles the port 5 FieldValue cell. The AddParsedSubObject order fixes the render order:
    ''' text box, then Check link.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control123() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = __BuildControl__control124()
        Dim numericTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim middleLiteral As LiteralControl
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        numericTextBox = __BuildControlNumericTextBoxServiceCustomPort5()
        parser.AddParsedSubObject(numericTextBox)
        middleLiteral = __BuildControl__control126()
        parser.AddParsedSubObject(middleLiteral)
        linkButton = __BuildControlLinkButtonCheckCustomPort5()
        parser.AddParsedSubObject(linkButton)
        trailingLiteral = __BuildControl__control127()
        parser.AddParsedSubObject(trailingLiteral)
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 24855
        traceData(3) = 591
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Adds the port 5 name cell and then its value cell to the row, giving the same two columns as
    ''' ports 3 and 4.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control119(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control120()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control123()
        __ctrl.Add(valueCell)
    End Sub

    ''' <summary>
    ''' Builds the hidden port 5 row and assigns it to TRServiceCustomPort5 before filling its
    ''' cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceCustomPort5() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRServiceCustomPort5 = row
        row.ID = "TRServiceCustomPort5"
        row.Visible = False
        __BuildControl__control119(row.Cells)
        Dim traceData(4) As Object
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 24501
        traceData(3) = 976
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = row
        Return result
    End Function

    ''' <summary>
    ''' 24-space whitespace literal, another separate instance of the text used by
    ''' __BuildControl__control108 and __BuildControl__control118.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control128() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 25477
        traceData(3) = 26
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Leading whitespace for a custom port 6 name cell, in the same 32-space style as the other
    ''' name cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control131() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 25616
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    ''' <summary>
    ''' Builds the port 6 caption label and assigns it to LabelServiceCustomPort6. It uses the same
    ''' Label skin and has view state off, so its Text comes back as "Custom Port 6:" on each
    ''' request.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceCustomPort6() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelServiceCustomPort6 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelServiceCustomPort6"
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 6:"
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 25650
        traceData(3) = 142
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Trailing 28-space whitespace that follows the port 6 label, matching the closing literal of
    ''' the other name cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control132() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 25792
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

End Class
End Namespace
