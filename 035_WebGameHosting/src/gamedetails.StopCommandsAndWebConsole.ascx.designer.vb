Option Strict Off
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxStopCommands() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxStopCommands = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxStopCommands"
        ctrl.MaxLength = 255
        ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.ToolTip = "Enter one or more console commands to execute when the service is stopped. On Windows, General Settings > Interact with Desktop is required. On Linux, 'Control Console's Input' is required. Some games are not compatible with this option.<p>Use the TCAWAIT:number to wait the specified amount of milliseconds. For example TCAWAIT:5000 will wait 5 seconds before executing the next command.</p>"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1337() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelStopCommandsWaitSeconds() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelStopCommandsWaitSeconds = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelStopCommandsWaitSeconds"
        ctrl.EnableViewState = False
        ctrl.Text = "Wait for Exit:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1338() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxStopCommandsWaitSeconds() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxStopCommandsWaitSeconds = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxStopCommandsWaitSeconds"
        ctrl.ToolTip = "The number of seconds to wait for the process to exit after the stop commands have been executed. If it takes longer the process will be killed."
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1339() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewTextConsole() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewTextConsole = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageViewTextConsole"
        Dim literal1333 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1333()
        Dim labelStopWait As Global.SolneZa.SDK.Web.UI.Label
        Dim literal1338 As Global.System.Web.UI.LiteralControl
        Dim numericStopWait As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim literal1339 As Global.System.Web.UI.LiteralControl
        Dim checkBoxInput As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim literal1334 As Global.System.Web.UI.LiteralControl
        Dim checkBoxOutput As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim literal1335 As Global.System.Web.UI.LiteralControl
        Dim labelStopCommands As Global.SolneZa.SDK.Web.UI.Label
        Dim literal1336 As Global.System.Web.UI.LiteralControl
        Dim textBoxStop As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literal1337 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal1333)
        checkBoxInput = Me.__BuildControlCheckBoxControlConsoleInput()
        parser.AddParsedSubObject(checkBoxInput)
        literal1334 = Me.__BuildControl__control1334()
        parser.AddParsedSubObject(literal1334)
        checkBoxOutput = Me.__BuildControlCheckBoxControlConsoleOutput()
        parser.AddParsedSubObject(checkBoxOutput)
        literal1335 = Me.__BuildControl__control1335()
        parser.AddParsedSubObject(literal1335)
        labelStopCommands = Me.__BuildControlLabelStopCommands()
        parser.AddParsedSubObject(labelStopCommands)
        literal1336 = Me.__BuildControl__control1336()
        parser.AddParsedSubObject(literal1336)
        textBoxStop = Me.__BuildControlTextBoxStopCommands()
        parser.AddParsedSubObject(textBoxStop)
        literal1337 = Me.__BuildControl__control1337()
        parser.AddParsedSubObject(literal1337)
        labelStopWait = Me.__BuildControlLabelStopCommandsWaitSeconds()
        parser.AddParsedSubObject(labelStopWait)
        literal1338 = Me.__BuildControl__control1338()
        parser.AddParsedSubObject(literal1338)
        numericStopWait = Me.__BuildControlNumericTextBoxStopCommandsWaitSeconds()
        parser.AddParsedSubObject(numericStopWait)
        literal1339 = Me.__BuildControl__control1339()
        parser.AddParsedSubObject(literal1339)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1340() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1341() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1342() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxEnableWebConsole() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxEnableWebConsole = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxEnableWebConsole"
        ctrl.Text = "Enable web console"
        ctrl.ToolTip = "The web console simulates the game server's console and allows the user to manage it remotely."
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1343() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelConsoleOutputSource() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelConsoleOutputSource = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.EnableViewState = False
        ctrl.ID = "LabelConsoleOutputSource"
        ctrl.Text = "Web Console Output Source:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1344() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonConsoleOutputLogFile() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonConsoleOutputLogFile = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonConsoleOutputLogFile"
        ctrl.Text = "Log file"
        ctrl.GroupName = "ConsoleOutputSource"
        ctrl.ToolTip = "If the game server writes the console to a log file specify the relative path."
        ctrl.Checked = True
        ctrl.AutoPostBack = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1345() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonConsoleOutputConsole() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonConsoleOutputConsole = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonConsoleOutputConsole"
        ctrl.Text = "Console output"
        ctrl.GroupName = "ConsoleOutputSource"
        ctrl.ToolTip = "Use the saved console output. Text Console > Control Console's Output is required. This feature supports console colors on Linux. Some games are not compatible with this option."
        ctrl.AutoPostBack = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1346() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonConsoleOutputWrapper() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonConsoleOutputWrapper = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonConsoleOutputWrapper"
        ctrl.Text = "Console Wrapper"
        ctrl.GroupName = "ConsoleOutputSource"
        ctrl.ToolTip = "Use the SolneZa console wrapper to capture the console's output (Windows only). This feature supports console colors. Some games are not compatible with this option."
        ctrl.AutoPostBack = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1347() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1350() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelConsoleOutputLogFile() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelConsoleOutputLogFile = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.EnableViewState = False
        ctrl.ID = "LabelConsoleOutputLogFile"
        ctrl.Text = "Log File:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1351() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1349() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal1350 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1350()
        Dim labelLogFile As Global.SolneZa.SDK.Web.UI.Label
        Dim literal1351 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal1350)
        labelLogFile = Me.__BuildControlLabelConsoleOutputLogFile()
        parser.AddParsedSubObject(labelLogFile)
        literal1351 = Me.__BuildControl__control1351()
        parser.AddParsedSubObject(literal1351)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1353() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxConsoleOutputLogFile() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxConsoleOutputLogFile = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxConsoleOutputLogFile"
        ctrl.MaxLength = 255
        ctrl.ToolTip = "The relative path to the console log. Specify more than one file seperated by ';'. Wild cards are supported. If more than one file is found it will use the one that was updated most recently."
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1354() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1352() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal1353 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1353()
        Dim textBoxLogFile As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literal1354 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal1353)
        textBoxLogFile = Me.__BuildControlTextBoxConsoleOutputLogFile()
        parser.AddParsedSubObject(textBoxLogFile)
        literal1354 = Me.__BuildControl__control1354()
        parser.AddParsedSubObject(literal1354)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control1348(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control1349()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control1352()
        __ctrl.Add(valueCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRWebConsoleOutputLogfile() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRWebConsoleOutputLogfile = ctrl
        ctrl.ID = "TRWebConsoleOutputLogfile"
        Me.__BuildControl__control1348(ctrl.Cells)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1355() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelConsoleInputSource() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelConsoleInputSource = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.EnableViewState = False
        ctrl.ID = "LabelConsoleInputSource"
        ctrl.Text = "Web Console Input Source:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1356() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Return ctrl
    End Function

End Class
End Namespace
