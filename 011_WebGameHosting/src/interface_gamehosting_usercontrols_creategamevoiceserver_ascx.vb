' Builds the control tree for the creation form's option rows. Each row function creates an
' HtmlTableRow, assigns it to the inherited field, and fills its cells through a helper that adds
' a name cell and then a value cell. Each cell adds its children through IParserAccessor in markup
' order, placing the labelled control between whitespace literals. Each control function sets
' SkinID and applies the page's stylesheet skin before its own properties, stores the control in
' the inherited WithEvents field, and reports to __PageInspector_SetTraceData before returning.
' Other literal functions hold raw table markup for the start-after-creation row and for a spacer
' row.
Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_creategamevoiceserver_ascx
    Inherits Global.Web.GameHosting.CreateGameVoiceServer1

    ''' <summary>
    ''' Whitespace literal that keeps the markup indentation inside the empty name cell of the
    ''' branded row, where it is the cell's only child.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control174() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                            ")
        ' __PageInspector_SetTraceData receives the control, Nothing, two numbers and a flag; in
        ' this file the flag is True for every literal and False for every other control.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19778, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the branded row's name cell, whose only child is the whitespace literal, so the left
    ''' column stays blank.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control173() As HtmlTableCell
        Dim __ctrl As New HtmlTableCell("td")
        ' Setting the attribute through IAttributeAccessor writes class="FieldName" unchanged on
        ' the rendered td.
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __literal As LiteralControl = Me.__BuildControl__control174()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(__literal)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19756, 57, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control176() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19866, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the branded check box and stores it in the inherited field before it joins the tree,
    ''' so any WithEvents handlers are attached by then. The skin is applied right after SkinID and
    ''' before ID and Text, so these later values override any that the CheckBox skin sets.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxGameServerBranded() As SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxGameServerBranded = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxGameServerBranded"
        __ctrl.Text = "Branded"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19900, 139, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control177() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20039, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Value cell of the branded row. Children are added in the order leading literal, check box,
    ''' trailing literal, and that is their render order, so moving a call moves the output.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control175() As HtmlTableCell
        Dim __ctrl As New HtmlTableCell("td")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __literalBefore As LiteralControl = Me.__BuildControl__control176()
        Dim __checkBox As SolneZa.SDK.Web.UI.CheckBox
        Dim __literalAfter As LiteralControl
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(__literalBefore)
        __checkBox = Me.__BuildControlCheckBoxGameServerBranded()
        __parser.AddParsedSubObject(__checkBox)
        __literalAfter = Me.__BuildControl__control177()
        __parser.AddParsedSubObject(__literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19843, 231, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills a row's cell collection with the name cell first and the value cell second; swapping
    ''' the two Add calls would swap the table's columns.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control172(ByVal __ctrl As HtmlTableCellCollection)
        Dim __nameCell As HtmlTableCell = Me.__BuildControl__control173()
        __ctrl.Add(__nameCell)
        Dim __valueCell As HtmlTableCell = Me.__BuildControl__control175()
        __ctrl.Add(__valueCell)
    End Sub

    ''' <summary>
    ''' Builds the branded row with Visible set to False, so neither the row nor its check box
    ''' renders until other code makes the row visible. The cells are still created, so the check
    ''' box field is set after building.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTRGameServerBranded() As HtmlTableRow
        Dim __ctrl As New HtmlTableRow()
        Me.TRGameServerBranded = __ctrl
        __ctrl.ID = "TRGameServerBranded"
        __ctrl.Visible = False
        Me.__BuildControl__control172(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19666, 439, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Raw markup literal that opens a plain table row, writes an empty FieldName cell and starts a
    ''' FieldValue cell. Control179 closes both, so the start-after-creation check box must be added
    ''' between these two literals to land inside that cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control178() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20105, 204, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Start-after-creation check box, checked by default so an untouched form posts it as checked.
    ''' Checked is set after ApplyStyleSheetSkin, so the skin cannot clear it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxStartGameServerAfterCreation() As SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxStartGameServerAfterCreation = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxStartGameServerAfterCreation"
        __ctrl.Text = "Start the game server after creation"
        __ctrl.Checked = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20309, 194, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes the cell and row opened by control178 and restores the indentation for the following
    ''' markup.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control179() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20503, 92, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control182() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20693, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Billing id caption. EnableViewState is off, so its text is set again on every request, and
    ''' any runtime change to it lasts only for that request.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelGameServerBillingId() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        Me.LabelGameServerBillingId = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelGameServerBillingId"
        __ctrl.Text = "Billing Id:"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20727, 177, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control183() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20904, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Name cell of the billing row, holding the caption label between two whitespace literals.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control181() As HtmlTableCell
        Dim __ctrl As New HtmlTableCell("td")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __literalBefore As LiteralControl = Me.__BuildControl__control182()
        Dim __label As SolneZa.SDK.Web.UI.Label
        Dim __literalAfter As LiteralControl
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(__literalBefore)
        __label = Me.__BuildControlLabelGameServerBillingId()
        __parser.AddParsedSubObject(__label)
        __literalAfter = Me.__BuildControl__control183()
        __parser.AddParsedSubObject(__literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20671, 268, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control185() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20992, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Billing id input. MaxLength 200 is rendered as the maxlength attribute, so the browser
    ''' limits typing to 200 characters. The tooltip text renders as the element's title.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxGameServerBillingId() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxGameServerBillingId = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxGameServerBillingId"
        __ctrl.MaxLength = 200
        __ctrl.ToolTip = "The game server's id in your billing software."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 21026, 215, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control186() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 21241, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Value cell of the billing row, laid out like the branded value cell with the text box in the
    ''' middle.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control184() As HtmlTableCell
        Dim __ctrl As New HtmlTableCell("td")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __literalBefore As LiteralControl = Me.__BuildControl__control185()
        Dim __textBox As SolneZa.SDK.Web.UI.TextBox
        Dim __literalAfter As LiteralControl
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(__literalBefore)
        __textBox = Me.__BuildControlTextBoxGameServerBillingId()
        __parser.AddParsedSubObject(__textBox)
        __literalAfter = Me.__BuildControl__control186()
        __parser.AddParsedSubObject(__literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20969, 307, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control180(ByVal __ctrl As HtmlTableCellCollection)
        Dim __nameCell As HtmlTableCell = Me.__BuildControl__control181()
        __ctrl.Add(__nameCell)
        Dim __valueCell As HtmlTableCell = Me.__BuildControl__control184()
        __ctrl.Add(__valueCell)
    End Sub

    ''' <summary>
    ''' Billing row, visible by default, unlike the branded row; its field lets the class hide the
    ''' caption and the text box together.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTRGameServerBillingId() As HtmlTableRow
        Dim __ctrl As New HtmlTableRow()
        Me.TRGameServerBillingId = __ctrl
        __ctrl.ID = "TRGameServerBillingId"
        Me.__BuildControl__control180(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20595, 712, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control189() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 21433, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Create-using caption, built the same way as the billing caption, with view state off.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCreateGameServerUsing() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        Me.LabelCreateGameServerUsing = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCreateGameServerUsing"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Create Using:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 21467, 181, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control190() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 21648, 30, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control188() As HtmlTableCell
        Dim __ctrl As New HtmlTableCell("td")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __literalBefore As LiteralControl = Me.__BuildControl__control189()
        Dim __label As SolneZa.SDK.Web.UI.Label
        Dim __literalAfter As LiteralControl
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(__literalBefore)
        __label = Me.__BuildControlLabelCreateGameServerUsing()
        __parser.AddParsedSubObject(__label)
        __literalAfter = Me.__BuildControl__control190()
        __parser.AddParsedSubObject(__literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 21411, 272, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control192() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 21736, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Default-values option. It is checked at build time and shares the CreateGameServerUsing
    ''' group with the configuration-editor option, so the browser allows only one of the two to be
    ''' selected. AutoPostBack makes a change submit the form at once, but Enabled is False here, so
    ''' the pair stays locked until other code enables it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonGameServerDefaultValues() As SolneZa.SDK.Web.UI.RadioButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonGameServerDefaultValues = __ctrl
        __ctrl.SkinID = "RadioButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadioButtonGameServerDefaultValues"
        __ctrl.AutoPostBack = True
        __ctrl.Checked = True
        __ctrl.GroupName = "CreateGameServerUsing"
        __ctrl.Text = "Default values"
        __ctrl.Enabled = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 21770, 283, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Configuration-editor option, unchecked at build time. It must keep the same GroupName as the
    ''' default-values option, or both could be selected at once.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonGameServerConfigEditor() As SolneZa.SDK.Web.UI.RadioButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonGameServerConfigEditor = __ctrl
        __ctrl.SkinID = "RadioButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadioButtonGameServerConfigEditor"
        __ctrl.AutoPostBack = True
        __ctrl.GroupName = "CreateGameServerUsing"
        __ctrl.Text = "Configuration editor"
        __ctrl.Enabled = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 22053, 281, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control193() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 22334, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Value cell of the create-using row. The two radio buttons are added back to back with no
    ''' literal between them, so they render next to each other with default values first.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control191() As HtmlTableCell
        Dim __ctrl As New HtmlTableCell("td")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __literalBefore As LiteralControl = Me.__BuildControl__control192()
        Dim __defaultValues, __configEditor As SolneZa.SDK.Web.UI.RadioButton
        Dim __literalAfter As LiteralControl
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(__literalBefore)
        __defaultValues = Me.__BuildControlRadioButtonGameServerDefaultValues()
        __parser.AddParsedSubObject(__defaultValues)
        __configEditor = Me.__BuildControlRadioButtonGameServerConfigEditor()
        __parser.AddParsedSubObject(__configEditor)
        __literalAfter = Me.__BuildControl__control193()
        __parser.AddParsedSubObject(__literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 21713, 656, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Uses the same name-then-value order as the other rows' cell helpers.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control187(ByVal __ctrl As HtmlTableCellCollection)
        Dim __nameCell As HtmlTableCell = Me.__BuildControl__control188()
        __ctrl.Add(__nameCell)
        Dim __valueCell As HtmlTableCell = Me.__BuildControl__control191()
        __ctrl.Add(__valueCell)
    End Sub

    ''' <summary>
    ''' Create-using row, visible by default; its field lets the class hide the caption and both
    ''' radio buttons together.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTRCreateGameServerUsing() As HtmlTableRow
        Dim __ctrl As New HtmlTableRow()
        Me.TRCreateGameServerUsing = __ctrl
        __ctrl.ID = "TRCreateGameServerUsing"
        Me.__BuildControl__control187(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 21333, 1067, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Empty placeholder for server settings controls. With EnableViewState off, controls placed
    ''' under it save no view state, so they have to be rebuilt and refilled on every request.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderCreateGameServerSettings() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As New SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderCreateGameServerSettings = __ctrl
        __ctrl.ID = "PlaceHolderCreateGameServerSettings"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 22426, 106, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Markup literal for a spacer row whose single cell spans both columns, which keeps the
    ''' table's two-column layout.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control194() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 22532, 195, True})
        Return __ctrl
    End Function

End Class
End Namespace
