' Builds the controls for one block of the game details form, one object per method. The block is
' an HTML table whose rows pair a FieldName cell with a FieldValue cell. It holds checkboxes for
' process options and the log viewer, a text box for log file extensions, the branded-text inputs,
' a numeric stop delay box and a scheduled tasks caption. Literal controls carry raw table markup
' that opens in one method and closes in another, so the HTML is valid only when the fragments are
' added in sequence, interleaved with the control builders. Every builder passes its control to
' __PageInspector_SetTraceData before returning it.
Imports Web.GameHosting
Imports System.Web.UI
Imports SolneZa.SDK.Web.UI

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    ''' <summary>
    ''' Every method here carries DebuggerNonUserCode, so the debugger steps over it. This one
    ''' returns only the line break and indentation that come before the table, which keeps the
    ''' markup's layout in the rendered output.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1222() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
        ' Every literal builder passes True as the last array element, while every server control
        ' builder passes False; keep that pattern when adding a builder.
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 181653, 14, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Opens the table and its first row, a spacer cell spanning both columns. It then opens a
    ''' second row with an empty FieldName cell and leaves the FieldValue cell open, so the checkbox
    ''' built next renders inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1223() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf &
            "                        </td>" & vbCrLf &
            "                    </tr>" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td class=""FieldName"">" & vbCrLf &
            "                        </td>" & vbCrLf &
            "                        <td class=""FieldValue"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 181753, 423, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxAlwaysStartCPU0() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        ' The field is assigned before any property is set, so it refers to this instance from the
        ' start; code elsewhere in the class that reads CheckBoxAlwaysStartCPU0 gets the same
        ' object the page renders.
        CheckBoxAlwaysStartCPU0 = ctrl
        ctrl.SkinID = "CheckBox"
        ' ApplyStyleSheetSkin applies the theme skin named by SkinID, so SkinID must be set first.
        ' Properties assigned after this call override whatever the skin sets for them; moving the
        ' call below them would reverse that.
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxAlwaysStartCPU0"
        ' The caption is the checkbox's own text, which is why the FieldName cell in front of it
        ' stays empty.
        ctrl.Text = "Always start on CPU 0"
        ' ToolTip renders as a title attribute, so this explanation is what users see on hover.
        ctrl.ToolTip = "Enable if you want the game server to be started using CPU 0. The game server is set to use all CPUs after a few seconds. This can fix a problem with CPU affinity on Halflife games."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 182176, 306, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Closes the previous FieldValue cell and row, then opens a row with an empty FieldName cell
    ''' and an open FieldValue cell. The identical fragment recurs before each checkbox that sits in
    ''' a row without a caption.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1224() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                    </tr>" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td class=""FieldName"">" & vbCrLf &
            "                        </td>" & vbCrLf &
            "                        <td class=""FieldValue"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 182482, 242, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxEnableInteractDesktop() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        ' Follows the same order as the CPU 0 checkbox: field, skin, ID, caption, tooltip. No
        ' Checked value is set, so the box starts unchecked, which is the CheckBox default.
        CheckBoxEnableInteractDesktop = ctrl
        ctrl.SkinID = "CheckBox"
        ' Skinning happens before the caption and tooltip, so these two values win over anything
        ' the skin defines.
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxEnableInteractDesktop"
        ctrl.Text = "Enable interact with desktop"
        ctrl.ToolTip = "Enable if you want to be able to view the game server's console in remote desktop. You must be logged in to the server's desktop console."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 182724, 275, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1225() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                    </tr>" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td class=""FieldName"">" & vbCrLf &
            "                        </td>" & vbCrLf &
            "                        <td class=""FieldValue"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 182999, 242, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxEnableConfigFilesIcon() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        ' Same pattern again. Only the ID, caption and tooltip differ, so a new option checkbox
        ' can be added by copying this builder and its preceding row literal.
        CheckBoxEnableConfigFilesIcon = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxEnableConfigFilesIcon"
        ctrl.Text = "Enable the configuration files icon"
        ctrl.ToolTip = "Enable if you want the user to be able to view a list of the game server's configuration files."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 183241, 240, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1226() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                    </tr>" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td class=""FieldName"">" & vbCrLf &
            "                        </td>" & vbCrLf &
            "                        <td class=""FieldValue"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 183481, 242, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxEnableLogViewer() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        ' Pairs with the log file extensions text box two rows below, which the tooltip describes
        ' as the source of the listed files.
        CheckBoxEnableLogViewer = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxEnableLogViewer"
        ctrl.Text = "Enable the log viewer"
        ctrl.ToolTip = "Enable if you want the user to be able to view a list of the game server's log files and download or view them from the server."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 183723, 252, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1227() As LiteralControl
        ' Closes the log viewer row and opens a row whose FieldName cell stays open, because this
        ' row shows a label caption instead of an empty left cell.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                    </tr>" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td class=""FieldName"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 183975, 162, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelLogExtensions() As Label
        Dim ctrl As Label = New Label()
        LabelLogExtensions = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelLogExtensions"
        ' View state is off because the caption is fixed text set on every build, so a postback
        ' has nothing to restore.
        ctrl.EnableViewState = False
        ctrl.Text = "Log Files:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 184137, 133, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1228() As LiteralControl
        ' Closes the FieldName cell around the label and opens the FieldValue cell for the text
        ' box that follows.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                        <td class=""FieldValue"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 184270, 110, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxLogExtensions() As TextBox
        Dim ctrl As TextBox = New TextBox()
        TextBoxLogExtensions = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxLogExtensions"
        ' MaxLength renders as the input's maxlength attribute, which caps typed text at 255
        ' characters in the browser. It does not by itself reject a longer posted value.
        ctrl.MaxLength = 255
        ' The tooltip documents the format, semicolon-separated patterns such as *.log;*.txt.
        ' Nothing in this builder checks that format.
        ctrl.ToolTip = "Enter the extensions of the game server's log files. You can specify more than one extension by separating with ';'. For example *.log;*.txt"
        ' This is the value shown on first render. On postback the text box restores the posted
        ' text, which replaces it.
        ctrl.Text = "*.log"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 184380, 271, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1229() As LiteralControl
        ' Closes the log extensions row and opens the branded text row with its FieldName cell
        ' left open for the caption.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                    </tr>" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td class=""FieldName"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 184651, 162, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelBrandedText() As Label
        Dim ctrl As Label = New Label()
        LabelBrandedText = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelBrandedText"
        ' View state is off here for the same reason as the other captions: the text is fixed.
        ctrl.EnableViewState = False
        ctrl.Text = "Branded Text:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 184813, 134, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1230() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                        <td class=""FieldValue"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 184947, 110, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxBrandedText() As TextBox
        Dim ctrl As TextBox = New TextBox()
        ' Unlike the log extensions box, no initial Text is set, so the branded text field starts
        ' empty.
        TextBoxBrandedText = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxBrandedText"
        ' The same 255-character browser cap applies as for the other text boxes here.
        ctrl.MaxLength = 255
        ctrl.ToolTip = "Enter the text that is added to the game server's hostname if branding is enabled."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 185057, 206, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1231() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                    </tr>" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td class=""FieldName"">" & vbCrLf &
            "                        </td>" & vbCrLf &
            "                        <td class=""FieldValue"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 185263, 242, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSpaceBrandedText() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        ' This option and the one that follows both shape how the branded text is joined to the
        ' hostname. They sit in separate rows, so each renders with its own empty caption cell.
        CheckBoxSpaceBrandedText = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxSpaceBrandedText"
        ctrl.Text = "Add a space between brand and hostname"
        ctrl.ToolTip = "Enable if a space should be added between the game server's hostname and brand."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 185505, 222, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1232() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                    </tr>" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td class=""FieldName"">" & vbCrLf &
            "                        </td>" & vbCrLf &
            "                        <td class=""FieldValue"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 185727, 242, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxBrandedTextAtEnd() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        ' Starts unchecked like every other checkbox here, since none of the builders sets
        ' Checked.
        CheckBoxBrandedTextAtEnd = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxBrandedTextAtEnd"
        ctrl.Text = "Place branded text at the end"
        ctrl.ToolTip = "Enable if the brand should be placed at the end of the hostname."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 185969, 198, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1233() As LiteralControl
        ' Opens the row for the brand pattern, with a FieldName cell for its caption.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                    </tr>" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td class=""FieldName"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 186167, 162, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelBrandedTextRegularExpression() As Label
        Dim ctrl As Label = New Label()
        LabelBrandedTextRegularExpression = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelBrandedTextRegularExpression"
        ' View state is off for this caption as well, since the text never changes.
        ctrl.EnableViewState = False
        ctrl.Text = "Brand Regular Exp:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 186329, 156, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1234() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                        <td class=""FieldValue"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 186485, 110, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxBrandedTextRegularExpression() As TextBox
        Dim ctrl As TextBox = New TextBox()
        ' Starts empty, like the branded text box, and shares the same skin and the 255-character
        ' cap.
        TextBoxBrandedTextRegularExpression = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxBrandedTextRegularExpression"
        ctrl.MaxLength = 255
        ' The tooltip states the empty-field behaviour for users. This builder only shows the text
        ' and does not enforce it.
        ctrl.ToolTip = "Enter a regular expression used to check if the hostname has the specified branding. If no regular expression is specified a text search will be used."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 186595, 291, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1235() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                    </tr>" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td class=""FieldName"">" & vbCrLf &
            "                        </td>" & vbCrLf &
            "                        <td class=""FieldValue"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 186886, 242, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxBrandedTextRegularExpressionCaseInsensitive() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        ' Sits directly under the pattern box it qualifies, in a row with an empty caption cell.
        CheckBoxBrandedTextRegularExpressionCaseInsensitive = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxBrandedTextRegularExpressionCaseInsensitive"
        ctrl.Text = "Regular expression is case insensitive"
        ctrl.ToolTip = "Enable if you want the regular expression to be case insensitive."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 187128, 235, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1236() As LiteralControl
        ' Closes the case-sensitivity row and opens the stop delay row with its caption cell left
        ' open.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                    </tr>" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td class=""FieldName"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 187363, 162, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelStopDelay() As Label
        Dim ctrl As Label = New Label()
        LabelStopDelay = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelStopDelay"
        ' View state is off because this caption is also fixed.
        ctrl.EnableViewState = False
        ctrl.Text = "Stop Delay:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 187525, 130, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1237() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                        <td class=""FieldValue"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 187655, 110, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxStopDelay() As NumericTextBox
        Dim ctrl As NumericTextBox = New NumericTextBox()
        ' This is the only control here built from NumericTextBox, which comes from the imported
        ' SolneZa.SDK.Web.UI namespace.
        NumericTextBoxStopDelay = ctrl
        ' Uses the NumericTextBoxUInt skin rather than the plain TextBox skin, so its appearance
        ' comes from a separate skin entry.
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxStopDelay"
        ' EmptyMessage is set to the string "2", which matches the two-second recommendation in
        ' the tooltip. It is text, not a numeric value, and no Text is assigned.
        ctrl.EmptyMessage = "2"
        ' The tooltip states the unit as seconds, so any label or validation change should keep
        ' that unit.
        ctrl.ToolTip = "The number of seconds SolneZa will wait after stopping a game server. Sometimes the server needs time to release the port and resources. 2 seconds or more is recommended."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 187765, 355, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1238() As LiteralControl
        ' Closes the stop delay row and opens the scheduled tasks limit row with its caption cell
        ' left open.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                    </tr>" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td class=""FieldName"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 188120, 162, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelScheduledTasksLimit() As Label
        Dim ctrl As Label = New Label()
        LabelScheduledTasksLimit = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelScheduledTasksLimit"
        ' View state is off because this caption is also fixed.
        ctrl.EnableViewState = False
        ctrl.Text = "Scheduled Tasks Limit:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 188282, 151, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1239() As LiteralControl
        ' Closes the caption cell and leaves a FieldValue cell open with no closing tags. Whatever
        ' the parent adds next renders inside it, and the row and table are still open after this
        ' fragment.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                        <td class=""FieldValue"">" & vbCrLf &
            "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 188433, 110, True})
        Return ctrl
    End Function

End Class
End Namespace
