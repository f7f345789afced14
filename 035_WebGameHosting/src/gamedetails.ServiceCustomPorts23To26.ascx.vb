' Builds the server-side controls for the custom-port rows 23 to 25 of the game details control,
' plus the label and trailing whitespace of row 26. Each row is an HtmlTableRow that starts hidden
' and has two cells. The FieldName cell holds a Label. The FieldValue cell holds a NumericTextBox
' and a "[ Check ]" LinkButton, with LiteralControl whitespace between them. Construction runs
' bottom-up: a row builder fills its Cells through a helper that adds the name cell and then the
' value cell, and each cell builder calls the leaf builders in the order they render. Leaf
' builders store their control in a class field before returning it, so other members of the class
' can read the inputs once the tree exists.
Imports Web.GameHosting
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Web

Imports System.Web.UI

Namespace Global.ASP
Partial Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Web.GameHosting.GameDetails

    ''' <summary>
    ''' Creates the port 23 input box and sets it up. It is called once, from
    ''' __BuildControl__control303, so the field below holds the box that is actually in the tree.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxServiceCustomPort23() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox

        __ctrl = New SolneZa.SDK.Web.UI.NumericTextBox
        ' The field is assigned before any property is set, so it points at this exact instance.
        ' Building a second box here would leave the field pointing at a control that never
        ' renders.
        NumericTextBoxServiceCustomPort23 = __ctrl
        ' SkinID must be set before ApplyStyleSheetSkin. The stylesheet theme is looked up by this
        ' ID. Reversing the two lines would apply the default skin instead of
        ' "NumericTextBoxUInt".
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        ' ID, EmptyMessage and ToolTip are set after the skin is applied. Values set here win over
        ' any the skin supplies.
        __ctrl.ID = "NumericTextBoxServiceCustomPort23"
        ' EmptyMessage is the placeholder shown while the box is empty. A blank box therefore
        ' displays "0" while its value stays empty. Code that reads the value must handle the
        ' empty case itself.
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        ' Passes the box's own NumberFormat settings object to __BuildControl__control305, which
        ' changes it in place. The helper needs the NumberFormat instance, not a copy taken
        ' earlier, or its changes would be lost.
        Me.__BuildControl__control305(__ctrl.NumberFormat)
        ' Called after configuration, with the finished control and the fixed arguments shown.
        ' Each leaf and container builder in this class ends the same way.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43016, 335, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Returns the whitespace that follows the port 23 input. Its text is CrLf plus 32 spaces, so
    ''' the rendered markup keeps the indentation of the value cell's children.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control306() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43351, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the "[ Check ]" link for port 23 and stores it in LinkButtonCheckCustomPort23. Other
    ''' members of the class rely on that field to find this link.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonCheckCustomPort23() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton

        __ctrl = New SolneZa.SDK.Web.UI.LinkButton
        LinkButtonCheckCustomPort23 = __ctrl
        __ctrl.SkinID = "LinkButton"
        ' Themed the same way as the input box: SkinID is set first, then the page's stylesheet
        ' skin is applied, then the ID.
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonCheckCustomPort23"
        __ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43385, 132, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace before the value cell's closing tag: CrLf plus 28 spaces, one indent level less
    ''' than the children.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control307() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43517, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the FieldValue cell for port 23. The order of the AddParsedSubObject calls is the
    ''' render order: the leading result of __BuildControl__control304, the input, spacing, the
    ''' link, then the closing whitespace. Reordering these calls moves the elements on the page.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control303() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        ' Goes through IAttributeAccessor so the class attribute is written as raw markup. The CSS
        ' rules for FieldValue then style the cell.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        __parser = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control304())
        __parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxServiceCustomPort23())
        __parser.AddParsedSubObject(Me.__BuildControl__control306())
        __parser.AddParsedSubObject(Me.__BuildControlLinkButtonCheckCustomPort23())
        __parser.AddParsedSubObject(Me.__BuildControl__control307())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 42959, 593, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills a row's cell collection in column order. The cell returned by
    ''' __BuildControl__control300 comes first, then the value cell. Swapping the two Add calls
    ''' would swap the columns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control299(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        __ctrl.Add(Me.__BuildControl__control300())
        __ctrl.Add(Me.__BuildControl__control303())
    End Sub

    ''' <summary>
    ''' Builds the port 23 row and keeps it in TRServiceCustomPort23. Code that needs to show or
    ''' hide the row uses that field.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTRServiceCustomPort23() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
        TRServiceCustomPort23 = __ctrl
        __ctrl.ID = "TRServiceCustomPort23"
        ' The row starts hidden. A control with Visible False renders nothing, and neither do its
        ' children. The label, input and link are still created and referenced by their fields, so
        ' the row appears only once something sets Visible to True.
        __ctrl.Visible = False
        ' The cells are added after ID and Visible are set. All children therefore sit under a row
        ' whose settings are already final.
        Me.__BuildControl__control299(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 42602, 981, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace between table rows: CrLf plus 24 spaces, the indent of the row tags.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control308() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43583, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Leading whitespace inside the port 24 name cell: CrLf plus 32 spaces.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control311() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43723, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the "Custom Port 24:" label and stores it in LabelServiceCustomPort24.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelServiceCustomPort24() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label

        __ctrl = New SolneZa.SDK.Web.UI.Label
        LabelServiceCustomPort24 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelServiceCustomPort24"
        ' With view state off, any Text set at run time is not kept across postbacks. The label
        ' comes back as "Custom Port 24:" on every request unless code sets it again.
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 24:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43757, 144, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control312() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43901, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 24 FieldName cell: whitespace, the label, then whitespace, in that render
    ''' order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control310() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        __parser = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control311())
        __parser.AddParsedSubObject(Me.__BuildControlLabelServiceCustomPort24())
        __parser.AddParsedSubObject(Me.__BuildControl__control312())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43701, 235, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Leading whitespace inside the port 24 value cell, before the input box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control314() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43989, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Edits the NumberFormat object passed in rather than a new one, so the change takes effect on
    ''' the caller's text box. AllowRounding lets Telerik round an entered number to the format's
    ''' decimal digits instead of keeping the extra digits.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control315(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    ''' <summary>
    ''' Same setup as the port 23 box, but stored in NumericTextBoxServiceCustomPort24. Its number
    ''' format goes through its own helper, __BuildControl__control315, so changing one port's
    ''' format leaves the others alone.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxServiceCustomPort24() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox

        __ctrl = New SolneZa.SDK.Web.UI.NumericTextBox
        NumericTextBoxServiceCustomPort24 = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxServiceCustomPort24"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__BuildControl__control315(__ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44023, 335, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Spacing between the port 24 input and its check link.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control316() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44358, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the port 24 check link and stores it in LinkButtonCheckCustomPort24. The text "[
    ''' Check ]" is the same on every row, so only the ID and the field tell the rows apart.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonCheckCustomPort24() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton

        __ctrl = New SolneZa.SDK.Web.UI.LinkButton
        LinkButtonCheckCustomPort24 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonCheckCustomPort24"
        __ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44392, 132, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Closing whitespace for the port 24 value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control317() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44524, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 24 FieldValue cell with the same child order as port 23: whitespace, input,
    ''' whitespace, link, whitespace.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control313() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        __parser = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control314())
        __parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxServiceCustomPort24())
        __parser.AddParsedSubObject(Me.__BuildControl__control316())
        __parser.AddParsedSubObject(Me.__BuildControlLinkButtonCheckCustomPort24())
        __parser.AddParsedSubObject(Me.__BuildControl__control317())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43966, 593, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the port 24 name cell and then the value cell, so the label column comes first.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control309(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        __ctrl.Add(Me.__BuildControl__control310())
        __ctrl.Add(Me.__BuildControl__control313())
    End Sub

    ''' <summary>
    ''' Builds the port 24 row and keeps it in TRServiceCustomPort24. It starts hidden like row 23
    ''' and depends on the same Visible switch to appear.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTRServiceCustomPort24() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
        TRServiceCustomPort24 = __ctrl
        __ctrl.ID = "TRServiceCustomPort24"
        __ctrl.Visible = False
        Me.__BuildControl__control309(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 43609, 981, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace between the port 24 and port 25 rows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control318() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44590, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Leading whitespace inside the port 25 name cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control321() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44730, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the "Custom Port 25:" label and stores it in LabelServiceCustomPort25. View state is
    ''' off, so only the text set here survives a postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelServiceCustomPort25() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label

        __ctrl = New SolneZa.SDK.Web.UI.Label
        LabelServiceCustomPort25 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelServiceCustomPort25"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Custom Port 25:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44764, 144, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Trailing whitespace inside the port 25 name cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control322() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44908, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 25 FieldName cell: the literal from __BuildControl__control321, the label,
    ''' then the literal from __BuildControl__control322.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control320() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        __parser = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control321())
        __parser.AddParsedSubObject(Me.__BuildControlLabelServiceCustomPort25())
        __parser.AddParsedSubObject(Me.__BuildControl__control322())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44708, 235, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Leading whitespace inside the port 25 value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control324() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44996, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Turns on rounding for the port 25 box only, in place on the object the caller passes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control325(ByVal __ctrl As Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    ''' <summary>
    ''' Creates the port 25 input and stores it in NumericTextBoxServiceCustomPort25. As with the
    ''' other ports, the "0" empty message is display text, not a value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxServiceCustomPort25() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox

        __ctrl = New SolneZa.SDK.Web.UI.NumericTextBox
        NumericTextBoxServiceCustomPort25 = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxServiceCustomPort25"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__BuildControl__control325(__ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45030, 335, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Spacing between the port 25 input and its check link.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control326() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45365, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the port 25 check link and stores it in LinkButtonCheckCustomPort25.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonCheckCustomPort25() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As SolneZa.SDK.Web.UI.LinkButton

        __ctrl = New SolneZa.SDK.Web.UI.LinkButton
        LinkButtonCheckCustomPort25 = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonCheckCustomPort25"
        __ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45399, 132, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Closing whitespace for the port 25 value cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control327() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45531, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the port 25 FieldValue cell. The class attribute and child order match rows 23 and
    ''' 24, so all three rows line up in the same columns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control323() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        __parser = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control324())
        __parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxServiceCustomPort25())
        __parser.AddParsedSubObject(Me.__BuildControl__control326())
        __parser.AddParsedSubObject(Me.__BuildControlLinkButtonCheckCustomPort25())
        __parser.AddParsedSubObject(Me.__BuildControl__control327())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44973, 593, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the port 25 name cell and then the value cell, in column order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control319(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        __ctrl.Add(Me.__BuildControl__control320())
        __ctrl.Add(Me.__BuildControl__control323())
    End Sub

    ''' <summary>
    ''' Builds the port 25 row and keeps it in TRServiceCustomPort25.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTRServiceCustomPort25() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
        TRServiceCustomPort25 = __ctrl
        __ctrl.ID = "TRServiceCustomPort25"
        ' Hidden at construction, like rows 23 and 24.
        __ctrl.Visible = False
        Me.__BuildControl__control319(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44616, 981, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace after the port 25 row: CrLf plus 24 spaces at row indent.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control328() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45597, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Leading whitespace inside the port 26 name cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control331() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45737, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the port 26 label and stores it in LabelServiceCustomPort26. Theme, ID and
    ''' view-state setup follow the same order as the other labels.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelServiceCustomPort26() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label

        __ctrl = New SolneZa.SDK.Web.UI.Label
        LabelServiceCustomPort26 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelServiceCustomPort26"
        __ctrl.EnableViewState = False
        ' Only the number in the text differs from the other labels, so a typo here would show the
        ' wrong port number on the page.
        __ctrl.Text = "Custom Port 26:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45771, 144, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Trailing whitespace inside the port 26 name cell: CrLf plus 28 spaces, before the cell
    ''' closes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control332() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl

        __ctrl = New System.Web.UI.LiteralControl(ControlChars.CrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45915, 30, True})
        Return __ctrl
    End Function

End Class
End Namespace
