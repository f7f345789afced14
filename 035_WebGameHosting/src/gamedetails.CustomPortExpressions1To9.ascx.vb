' Builds the server controls for a two-column form table with one row per custom port expression,
' numbered 1 to 9. Each row takes four builders in a fixed order: a literal that closes the
' previous row and opens a FieldName cell, a skinned Label caption, a literal that closes that
' cell and opens a FieldValue cell, and a TextBox for the expression. Rows 1 to 8 get all four;
' the last builder opens the ninth row's value cell and leaves it open. The Label and TextBox
' builders store their control in a class member before configuring it. Because the literals hold
' unbalanced HTML fragments, the returned controls must be added in this order or the table markup
' falls apart.
Imports Web.GameHosting
Imports Microsoft.VisualBasic
Imports System.Web
Imports System.Web.Mail
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls


Imports SolneZa.Web.UI.WebControls
Imports SolneZa.GameHosting.SDK
Imports SolneZa.SDK
Imports SolneZa.SDK.Misc
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web
Imports SolneZa.SDK.Web.UI
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx

        Inherits Web.GameHosting.GameDetails

#Region " Methods "

        ''' <summary>
        ''' Returns a new LiteralControl of raw HTML that ends the previous row's value cell and
        ''' row, starts a new row and opens its FieldName cell; the trailing spaces only keep the
        ''' rendered indentation. The fragment is unbalanced, so it is valid only right after a
        ''' value cell's content and right before the label that fills the new cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1201() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
            ' Hands the control to __PageInspector_SetTraceData with the values of this array
            ' passed as they stand; every builder here uses the same shape, with True on the
            ' literal builders and False on the Label and TextBox builders.
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 174383, 162, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the caption for port 1. The LabelCustomPort1Expression member is assigned before
        ''' any property is set, so it already refers to this instance while it is being configured.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomPort1Expression() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            LabelCustomPort1Expression = ctrl
            ' SkinID must be set before ApplyStyleSheetSkin, which applies the "Label" skin from
            ' the page's stylesheet theme; properties assigned afterwards, such as ID,
            ' EnableViewState and Text, override whatever that skin sets.
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            CType(ctrl, System.Web.UI.Control).ID = "LabelCustomPort1Expression"
            ' With view state off, a Text value assigned at runtime is not kept across a postback;
            ' the caption returns to "Custom Port 1 Expression:" each time this builder runs,
            ' unless code sets it again on that request.
            CType(ctrl, System.Web.UI.Control).EnableViewState = False
            ctrl.Text = "Custom Port 1 Expression:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 174545, 156, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the FieldName cell and opens the FieldValue cell of the same row, leaving the tr
        ''' open; it belongs between the row's label and its text box.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1202() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 174701, 110, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the input for port 1's expression and stores it in TextBoxCustomPort1Expression,
        ''' the member through which the posted value can be read after a postback.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCustomPort1Expression() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxCustomPort1Expression = ctrl
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "TextBox"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            ' The server ID must stay unique among its siblings, since ASP.NET derives the posted
            ' field name from it and uses that name to load the submitted text back into this box.
            CType(ctrl, System.Web.UI.Control).ID = "TextBoxCustomPort1Expression"
            ' MaxLength 255 is rendered as the input's maxlength attribute, so the browser stops
            ' typing at 255 characters; the Text read on the server is not cut to that length.
            CType(ctrl, System.Web.UI.WebControls.TextBox).MaxLength = 255
            ' Written as a raw HTML attribute, so on focus the browser stores the element's client
            ' id in window.SelectedExpressionField. That rendered id can carry a naming-container
            ' prefix and differ from "TextBoxCustomPort1Expression". Every text box built here
            ' writes the same global, so it holds only the box focused last.
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "window.SelectedExpressionField=this.id")
            ' Rendered as the title attribute; every text box built here shows this same hint.
            CType(ctrl, System.Web.UI.WebControls.WebControl).ToolTip = "Use the custom port expressions for any additional ports that require a special formula."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 174811, 271, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Same fragment as the first literal builder; here it ends port 1's row and opens the name
        ''' cell for port 2.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1203() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 175082, 162, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Port 2's caption, set up like port 1's: member assigned first, "Label" skin applied
        ''' before the explicit ID and Text so those win, and view state off.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomPort2Expression() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            LabelCustomPort2Expression = ctrl
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            CType(ctrl, System.Web.UI.Control).ID = "LabelCustomPort2Expression"
            CType(ctrl, System.Web.UI.Control).EnableViewState = False
            ctrl.Text = "Custom Port 2 Expression:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 175244, 156, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Opens port 2's value cell; it must follow the port 2 label, or the caption would end up
        ''' in the wrong cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1204() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 175400, 110, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Port 2's expression box, configured like port 1's: a 255-character maxlength on the
        ''' input, the onfocus hook that records its client id in window.SelectedExpressionField,
        ''' and the shared tooltip.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCustomPort2Expression() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxCustomPort2Expression = ctrl
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "TextBox"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            ' A distinct ID per port keeps posted values apart; reusing a port 1 ID here would
            ' make two inputs share one form field name.
            CType(ctrl, System.Web.UI.Control).ID = "TextBoxCustomPort2Expression"
            CType(ctrl, System.Web.UI.WebControls.TextBox).MaxLength = 255
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "window.SelectedExpressionField=this.id")
            CType(ctrl, System.Web.UI.WebControls.WebControl).ToolTip = "Use the custom port expressions for any additional ports that require a special formula."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 175510, 271, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Ends port 2's row and opens the FieldName cell of port 3's row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1205() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 175781, 162, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption for port 3; it is assigned to LabelCustomPort3Expression before skinning, and
        ''' its Text is set after the skin so the fixed caption is what renders.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomPort3Expression() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            LabelCustomPort3Expression = ctrl
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            CType(ctrl, System.Web.UI.Control).ID = "LabelCustomPort3Expression"
            CType(ctrl, System.Web.UI.Control).EnableViewState = False
            ctrl.Text = "Custom Port 3 Expression:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 175943, 156, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Moves from port 3's name cell into its value cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1206() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 176099, 110, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Expression input for port 3, held in TextBoxCustomPort3Expression; the same maxlength,
        ''' onfocus hook and tooltip as the boxes above.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCustomPort3Expression() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxCustomPort3Expression = ctrl
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "TextBox"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            CType(ctrl, System.Web.UI.Control).ID = "TextBoxCustomPort3Expression"
            CType(ctrl, System.Web.UI.WebControls.TextBox).MaxLength = 255
            ' Focusing this box replaces whatever id an earlier box left in
            ' window.SelectedExpressionField.
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "window.SelectedExpressionField=this.id")
            CType(ctrl, System.Web.UI.WebControls.WebControl).ToolTip = "Use the custom port expressions for any additional ports that require a special formula."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 176209, 271, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Ends port 3's row and starts port 4's, opening its FieldName cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1207() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 176480, 162, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption for port 4. The skin is applied before the ID is set, so the skin can style the
        ''' control but cannot change its ID or its Text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomPort4Expression() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            LabelCustomPort4Expression = ctrl
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            CType(ctrl, System.Web.UI.Control).ID = "LabelCustomPort4Expression"
            CType(ctrl, System.Web.UI.Control).EnableViewState = False
            ctrl.Text = "Custom Port 4 Expression:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 176642, 156, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes port 4's name cell and opens its value cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1208() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 176798, 110, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Expression input for port 4, stored in TextBoxCustomPort4Expression before its
        ''' properties are set, so other members of the class that read the field see this instance.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCustomPort4Expression() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxCustomPort4Expression = ctrl
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "TextBox"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            CType(ctrl, System.Web.UI.Control).ID = "TextBoxCustomPort4Expression"
            ' The 255 limit holds in the browser only; a value posted from outside the form can
            ' still be longer when read from Text.
            CType(ctrl, System.Web.UI.WebControls.TextBox).MaxLength = 255
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "window.SelectedExpressionField=this.id")
            CType(ctrl, System.Web.UI.WebControls.WebControl).ToolTip = "Use the custom port expressions for any additional ports that require a special formula."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 176908, 271, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Ends port 4's row and opens the name cell for port 5.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1209() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 177179, 162, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption for port 5; its view state is off like the other captions, so runtime changes to
        ''' it do not survive a postback.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomPort5Expression() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            LabelCustomPort5Expression = ctrl
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            CType(ctrl, System.Web.UI.Control).ID = "LabelCustomPort5Expression"
            CType(ctrl, System.Web.UI.Control).EnableViewState = False
            ctrl.Text = "Custom Port 5 Expression:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 177341, 156, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Opens port 5's value cell after its caption.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1210() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 177497, 110, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Expression input for port 5, kept in TextBoxCustomPort5Expression; view state is left at
        ''' its default here, unlike the captions.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCustomPort5Expression() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxCustomPort5Expression = ctrl
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "TextBox"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            CType(ctrl, System.Web.UI.Control).ID = "TextBoxCustomPort5Expression"
            CType(ctrl, System.Web.UI.WebControls.TextBox).MaxLength = 255
            ' The handler text is emitted as written, with this.id resolving in the browser to the
            ' rendered id of this input.
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "window.SelectedExpressionField=this.id")
            CType(ctrl, System.Web.UI.WebControls.WebControl).ToolTip = "Use the custom port expressions for any additional ports that require a special formula."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 177607, 271, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Ends port 5's row and opens port 6's FieldName cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1211() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 177878, 162, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption for port 6, following the same order: member, skin ID, skin applied, then ID,
        ''' view state and text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomPort6Expression() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            LabelCustomPort6Expression = ctrl
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            CType(ctrl, System.Web.UI.Control).ID = "LabelCustomPort6Expression"
            CType(ctrl, System.Web.UI.Control).EnableViewState = False
            ctrl.Text = "Custom Port 6 Expression:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 178040, 156, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Switches from port 6's name cell to its value cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1212() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 178196, 110, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Expression input for port 6, stored in TextBoxCustomPort6Expression, with the same skin,
        ''' length limit, focus hook and tooltip as the others.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCustomPort6Expression() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxCustomPort6Expression = ctrl
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "TextBox"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            ' The number in the ID matches the caption above it; the row's label and box are tied
            ' only by the order in which they are added.
            CType(ctrl, System.Web.UI.Control).ID = "TextBoxCustomPort6Expression"
            CType(ctrl, System.Web.UI.WebControls.TextBox).MaxLength = 255
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "window.SelectedExpressionField=this.id")
            CType(ctrl, System.Web.UI.WebControls.WebControl).ToolTip = "Use the custom port expressions for any additional ports that require a special formula."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 178306, 271, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Ends port 6's row and begins port 7's with an open FieldName cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1213() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 178577, 162, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption for port 7; the "Label" SkinID is applied with the page's stylesheet theme, so
        ''' the look comes from the theme and not from this code.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomPort7Expression() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            LabelCustomPort7Expression = ctrl
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            CType(ctrl, System.Web.UI.Control).ID = "LabelCustomPort7Expression"
            CType(ctrl, System.Web.UI.Control).EnableViewState = False
            ctrl.Text = "Custom Port 7 Expression:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 178739, 156, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Opens the value cell for port 7.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1214() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 178895, 110, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Expression input for port 7, in TextBoxCustomPort7Expression; the onfocus hook lets
        ''' client script tell that this box was the last one focused.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCustomPort7Expression() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxCustomPort7Expression = ctrl
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "TextBox"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            CType(ctrl, System.Web.UI.Control).ID = "TextBoxCustomPort7Expression"
            CType(ctrl, System.Web.UI.WebControls.TextBox).MaxLength = 255
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "window.SelectedExpressionField=this.id")
            CType(ctrl, System.Web.UI.WebControls.WebControl).ToolTip = "Use the custom port expressions for any additional ports that require a special formula."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 179005, 271, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Ends port 7's row and starts port 8's, opening its FieldName cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1215() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 179276, 162, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption for port 8, configured like the other captions, with its member assigned first.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomPort8Expression() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            LabelCustomPort8Expression = ctrl
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            CType(ctrl, System.Web.UI.Control).ID = "LabelCustomPort8Expression"
            CType(ctrl, System.Web.UI.Control).EnableViewState = False
            ctrl.Text = "Custom Port 8 Expression:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 179438, 156, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes port 8's name cell and opens its value cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1216() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 179594, 110, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Expression input for port 8 and the last text box these builders create; it carries the
        ''' same settings as boxes 1 to 7.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCustomPort8Expression() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxCustomPort8Expression = ctrl
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "TextBox"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            CType(ctrl, System.Web.UI.Control).ID = "TextBoxCustomPort8Expression"
            CType(ctrl, System.Web.UI.WebControls.TextBox).MaxLength = 255
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "window.SelectedExpressionField=this.id")
            CType(ctrl, System.Web.UI.WebControls.WebControl).ToolTip = "Use the custom port expressions for any additional ports that require a special formula."
            ' The returned box must be added right after the value-cell literal for port 8, so
            ' that it renders inside that cell.
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 179704, 271, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Ends port 8's row and opens the FieldName cell of the ninth row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1217() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 179975, 162, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption for port 9, stored in LabelCustomPort9Expression and set up like the other
        ''' captions.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomPort9Expression() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
            LabelCustomPort9Expression = ctrl
            CType(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
            CType(ctrl, System.Web.UI.Control).ID = "LabelCustomPort9Expression"
            CType(ctrl, System.Web.UI.Control).EnableViewState = False
            ctrl.Text = "Custom Port 9 Expression:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 180137, 156, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Opens port 9's value cell and returns with that td still open; the markup stays well
        ''' formed only if the controls added after it supply the cell's content and its closing
        ''' tags.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1218() As System.Web.UI.LiteralControl
            Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 180293, 110, True})
            Return ctrl
        End Function

#End Region
End Class
End Namespace
