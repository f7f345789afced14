' Builds the server control tree for the web console settings tab of the game details control,
' plus the first rows of the install template table. Each leaf builder creates one control, stores
' it in the matching field of this class, applies its theme skin, sets fixed text and options, and
' passes it to the page inspector trace hook. Container builders call the leaf builders in markup
' order and attach each result with AddParsedSubObject. LiteralControl fragments are placed
' between them and carry the surrounding HTML table tags. Because the call order is the rendered
' order, moving a call moves its HTML and can unbalance the table tags.
Imports Web.GameHosting
Namespace Global.ASP
    Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
        Inherits Global.Web.GameHosting.GameDetails

        ''' <summary>
        ''' Builds the first of three radio buttons in the ConsoleInputSource group. It is the only
        ''' one of the three built with Checked set, so RCon protocol is the selection a freshly
        ''' built tree starts with.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadioButtonConsoleInputRCon() As SolneZa.SDK.Web.UI.RadioButton
            Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton = New SolneZa.SDK.Web.UI.RadioButton()
            ' Assigning the field before any property is set lets the rest of the class reach this
            ' instance by name. Each builder returns a new control, so the field always points at
            ' the most recent build.
            Me.RadioButtonConsoleInputRCon = __ctrl
            ' SkinID must be set before ApplyStyleSheetSkin so that the named skin is the one
            ' applied. Properties assigned after that call override whatever the skin set, which
            ' is why ID, Text and the other options follow it.
            __ctrl.SkinID = "RadioButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadioButtonConsoleInputRCon"
            __ctrl.Text = "RCon protocol"
            ' All three input radio buttons share this GroupName, so the browser lets only one be
            ' checked. Changing the name in one builder would split that button out of the group.
            __ctrl.GroupName = "ConsoleInputSource"
            __ctrl.ToolTip = "Use the game's rcon protocol to send commands to the console."
            __ctrl.Checked = True
            ' With AutoPostBack, choosing a different input source submits the page at once
            ' instead of waiting for a save.
            __ctrl.AutoPostBack = True
            ' Hands the finished control, together with a fixed array of values, to the page
            ' inspector trace hook before returning it. Each builder function in this class ends
            ' the same way.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 224478, 254, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Whitespace-only literal that keeps the indentation of the source markup between the RCon
        ''' and Console radio buttons.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1357() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 224732, 34, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Second input source option. It is built without Checked, so it starts unselected and
        ''' only becomes selected through the shared group.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadioButtonConsoleInputConsole() As SolneZa.SDK.Web.UI.RadioButton
            Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton = New SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonConsoleInputConsole = __ctrl
            __ctrl.SkinID = "RadioButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadioButtonConsoleInputConsole"
            __ctrl.Text = "Console commands"
            __ctrl.GroupName = "ConsoleInputSource"
            __ctrl.ToolTip = "Write the commands directly to the console. On Linux, Text Console > Control Console's Input is required. Some games are not compatible with this option."
            __ctrl.AutoPostBack = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 224766, 337, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1358() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 225103, 34, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Third option in the ConsoleInputSource group. Selecting it clears the other two, because
        ''' all three share the group.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadioButtonConsoleInputNone() As SolneZa.SDK.Web.UI.RadioButton
            Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton = New SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonConsoleInputNone = __ctrl
            __ctrl.SkinID = "RadioButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadioButtonConsoleInputNone"
            __ctrl.Text = "None"
            __ctrl.GroupName = "ConsoleInputSource"
            __ctrl.ToolTip = "Disable web console's input."
            __ctrl.AutoPostBack = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 225137, 197, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' This literal closes the value cell and the row holding the input source buttons. It then
        ''' opens a new row and its FieldName cell for the output filters label, so the tags only
        ''' balance when it is added right after the None radio button.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1359() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 225334, 182, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the caption for the output filters row. It uses the same skin-then-properties
        ''' order as the other controls.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelOutputFilters() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            Me.LabelOutputFilters = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            ' The caption is constant and is set again each time the tree is built, so it is not
            ' stored in view state. Any text assigned to it later in server code would therefore
            ' be lost on postback unless it is set again.
            __ctrl.EnableViewState = False
            __ctrl.ID = "LabelOutputFilters"
            __ctrl.Text = "Output Filters:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 225516, 138, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Closes the FieldName cell and opens the FieldValue cell in the same row, so the caption
        ''' and the filter box render as left and right columns.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1360() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>                        " & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 225654, 146, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the output filters text box with no initial Text, so it starts empty. It keeps
        ''' default view state, so a user's entry survives postbacks.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxOutputFilters() As SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As SolneZa.SDK.Web.UI.TextBox = New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxOutputFilters = __ctrl
            __ctrl.SkinID = "TextBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxOutputFilters"
            ' The tooltip describes a comma-separated list. For example, "join,leave" would hide
            ' any line containing either word. No parsing happens here; this builder only sets the
            ' hint.
            __ctrl.ToolTip = "Enter filters separated by ','. Lines containing the specified values will not be shown in the console output. This filter is also applied to log viewer and steam update output."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 225800, 287, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Closes the filters cell and row, leaving indentation before the print rcon response row
        ''' that follows in the panel.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1361() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 226087, 92, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Whitespace-only content for the empty FieldName cell of the print rcon response row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1364() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 226285, 30, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the left cell of the print rcon response row. It holds only whitespace, so the
        ''' checkbox lines up under the value column of the rows above.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1363() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ' HtmlTableCell has no CssClass property, so the class is written as a raw attribute
            ' through IAttributeAccessor and renders as class="FieldName".
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control1364()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 226263, 57, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1366() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 226373, 34, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' The checkbox is built unchecked and without AutoPostBack, so toggling it only takes
        ''' effect when the page is next submitted by other means.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxPrintRConResponse() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox = New SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxPrintRConResponse = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxPrintRConResponse"
            __ctrl.Text = "Print rcon response"
            __ctrl.ToolTip = "If the rcon response is not saved or printed on the console enable this option so it is added to the output."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 226407, 233, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1367() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 226640, 30, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the right cell of the row. Its content is whitespace, then the checkbox, then
        ''' whitespace, added in that order so the checkbox sits between its indentation literals.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1365() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control1366()
            Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl3 As System.Web.UI.LiteralControl
            ' Children are attached through IParserAccessor, which is the same path the panel
            ' uses, so each child becomes part of the cell's Controls collection in the order it
            ' is added.
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControlCheckBoxPrintRConResponse()
            __parser.AddParsedSubObject(__ctrl2)
            __ctrl3 = Me.__BuildControl__control1367()
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 226350, 325, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Fills a row's cell collection with the name cell first and the value cell second.
        ''' Swapping the two Add calls would swap the columns. Unlike the other builders, it returns
        ''' nothing and does not call the trace hook.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control1362(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control1363()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control1365()
            __ctrl.Add(__ctrl2)
        End Sub

        ''' <summary>
        ''' Builds the print rcon response row as a server-side HtmlTableRow with an ID and a field.
        ''' This lets the whole row, both the blank label cell and the checkbox, be addressed as one
        ''' unit from server code.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTRWebConsolePrintRConResponse() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
            Me.TRWebConsolePrintRConResponse = __ctrl
            __ctrl.ID = "TRWebConsolePrintRConResponse"
            ' The cells are added through the row's Cells collection, not AddParsedSubObject. The
            ' fill method receives that collection directly.
            Me.__BuildControl__control1362(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 226179, 527, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Closes the settings table that the panel's opening literal began. This must stay the
        ''' last child of the panel, or the table would close early.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1368() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    </table>" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 226706, 48, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the container panel for every web console setting and assigns each child field
        ''' along the way.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlPanelWebConsoleContainer() As SolneZa.SDK.Web.UI.Panel
            Dim __ctrl As SolneZa.SDK.Web.UI.Panel = New SolneZa.SDK.Web.UI.Panel()
            Me.PanelWebConsoleContainer = __ctrl
            ' No SkinID is set, so ApplyStyleSheetSkin applies the theme's default skin for the
            ' panel type, if the theme defines one.
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PanelWebConsoleContainer"
            ' Only the first literal is built at declaration. The other locals are declared up
            ' front and filled one at a time below, so each builder runs exactly when its child is
            ' attached.
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control1342()
            Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl3 As System.Web.UI.LiteralControl
            Dim __ctrl4 As SolneZa.SDK.Web.UI.Label
            Dim __ctrl5 As System.Web.UI.LiteralControl
            Dim __ctrl6 As SolneZa.SDK.Web.UI.RadioButton
            Dim __ctrl7 As System.Web.UI.LiteralControl
            Dim __ctrl8 As SolneZa.SDK.Web.UI.RadioButton
            Dim __ctrl9 As System.Web.UI.LiteralControl
            Dim __ctrl10 As SolneZa.SDK.Web.UI.RadioButton
            Dim __ctrl11 As System.Web.UI.LiteralControl
            Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl13 As System.Web.UI.LiteralControl
            Dim __ctrl14 As SolneZa.SDK.Web.UI.Label
            Dim __ctrl15 As System.Web.UI.LiteralControl
            Dim __ctrl16 As SolneZa.SDK.Web.UI.RadioButton
            Dim __ctrl17 As System.Web.UI.LiteralControl
            Dim __ctrl18 As SolneZa.SDK.Web.UI.RadioButton
            Dim __ctrl19 As System.Web.UI.LiteralControl
            Dim __ctrl20 As SolneZa.SDK.Web.UI.RadioButton
            Dim __ctrl21 As System.Web.UI.LiteralControl
            Dim __ctrl22 As SolneZa.SDK.Web.UI.Label
            Dim __ctrl23 As System.Web.UI.LiteralControl
            Dim __ctrl24 As SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl25 As System.Web.UI.LiteralControl
            Dim __ctrl26 As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl27 As System.Web.UI.LiteralControl
            ' From here the panel receives 27 children in strict alternation: 14 literals at
            ' positions 1, 3, …, 27 and 13 controls at positions 2, 4, …, 26. Every control is
            ' therefore wrapped by table markup on both sides, and inserting a control means
            ' inserting a matching literal as well.
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControlCheckBoxEnableWebConsole()
            __parser.AddParsedSubObject(__ctrl2)
            __ctrl3 = Me.__BuildControl__control1343()
            __parser.AddParsedSubObject(__ctrl3)
            ' The output source caption is followed by its three radio buttons and then a
            ' server-side row, mirroring the layout used for the input source below.
            __ctrl4 = Me.__BuildControlLabelConsoleOutputSource()
            __parser.AddParsedSubObject(__ctrl4)
            __ctrl5 = Me.__BuildControl__control1344()
            __parser.AddParsedSubObject(__ctrl5)
            __ctrl6 = Me.__BuildControlRadioButtonConsoleOutputLogFile()
            __parser.AddParsedSubObject(__ctrl6)
            __ctrl7 = Me.__BuildControl__control1345()
            __parser.AddParsedSubObject(__ctrl7)
            __ctrl8 = Me.__BuildControlRadioButtonConsoleOutputConsole()
            __parser.AddParsedSubObject(__ctrl8)
            __ctrl9 = Me.__BuildControl__control1346()
            __parser.AddParsedSubObject(__ctrl9)
            __ctrl10 = Me.__BuildControlRadioButtonConsoleOutputWrapper()
            __parser.AddParsedSubObject(__ctrl10)
            __ctrl11 = Me.__BuildControl__control1347()
            __parser.AddParsedSubObject(__ctrl11)
            __ctrl12 = Me.__BuildControlTRWebConsoleOutputLogfile()
            __parser.AddParsedSubObject(__ctrl12)
            __ctrl13 = Me.__BuildControl__control1355()
            __parser.AddParsedSubObject(__ctrl13)
            __ctrl14 = Me.__BuildControlLabelConsoleInputSource()
            __parser.AddParsedSubObject(__ctrl14)
            __ctrl15 = Me.__BuildControl__control1356()
            __parser.AddParsedSubObject(__ctrl15)
            ' The three input radio buttons are attached consecutively, separated only by
            ' whitespace literals, so they render side by side in one value cell.
            __ctrl16 = Me.__BuildControlRadioButtonConsoleInputRCon()
            __parser.AddParsedSubObject(__ctrl16)
            __ctrl17 = Me.__BuildControl__control1357()
            __parser.AddParsedSubObject(__ctrl17)
            __ctrl18 = Me.__BuildControlRadioButtonConsoleInputConsole()
            __parser.AddParsedSubObject(__ctrl18)
            __ctrl19 = Me.__BuildControl__control1358()
            __parser.AddParsedSubObject(__ctrl19)
            __ctrl20 = Me.__BuildControlRadioButtonConsoleInputNone()
            __parser.AddParsedSubObject(__ctrl20)
            __ctrl21 = Me.__BuildControl__control1359()
            __parser.AddParsedSubObject(__ctrl21)
            ' The output filters caption and text box sit between the literals that open and close
            ' their row, giving one label column and one value column.
            __ctrl22 = Me.__BuildControlLabelOutputFilters()
            __parser.AddParsedSubObject(__ctrl22)
            __ctrl23 = Me.__BuildControl__control1360()
            __parser.AddParsedSubObject(__ctrl23)
            __ctrl24 = Me.__BuildControlTextBoxOutputFilters()
            __parser.AddParsedSubObject(__ctrl24)
            __ctrl25 = Me.__BuildControl__control1361()
            __parser.AddParsedSubObject(__ctrl25)
            ' The print rcon response row is a direct child of the panel, placed between literal
            ' table tags. This works because the surrounding literals leave the table open at this
            ' point.
            __ctrl26 = Me.__BuildControlTRWebConsolePrintRConResponse()
            __parser.AddParsedSubObject(__ctrl26)
            __ctrl27 = Me.__BuildControl__control1368()
            __parser.AddParsedSubObject(__ctrl27)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 220932, 5841, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1369() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 226773, 14, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the page view for the web console tab. Building it triggers the whole panel
        ''' subtree, so every console field on this class is assigned once this function returns.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlPageViewWebConsole() As Telerik.Web.UI.RadPageView
            Dim __ctrl As Telerik.Web.UI.RadPageView = New Telerik.Web.UI.RadPageView()
            Me.PageViewWebConsole = __ctrl
            ' The page view uses its own RadPageView skin, applied before the ID is set, in the
            ' same order as the leaf controls.
            __ctrl.SkinID = "RadPageView"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PageViewWebConsole"
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control1341()
            Dim __ctrl2 As SolneZa.SDK.Web.UI.Panel
            Dim __ctrl3 As System.Web.UI.LiteralControl
            ' The page view contains exactly three children: a leading literal, the panel, and a
            ' trailing whitespace literal. The panel is added second so the markup before and
            ' after it stays in place.
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControlPanelWebConsoleContainer()
            __parser.AddParsedSubObject(__ctrl2)
            __ctrl3 = Me.__BuildControl__control1369()
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 220833, 5976, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Whitespace literal that keeps the indentation of the source markup after the console
        ''' page view.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1370() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 226809, 14, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Opens the install template table. First comes a spacer row whose single cell spans both
        ''' columns, then a new row with the FieldName cell that the user template caption goes
        ''' into.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1371() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 226907, 375, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Caption for the user template selector. Like the other captions, it is constant and kept
        ''' out of view state.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelInstallUserTemplate() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            Me.LabelInstallUserTemplate = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.EnableViewState = False
            __ctrl.ID = "LabelInstallUserTemplate"
            __ctrl.Text = "Install User Template:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 227282, 151, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1372() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 227433, 122, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Builds the user template drop-down. Once a data source is bound, each item shows the
        ''' item's Name and posts its UniqueKeyValue. For example, an item named "Default" with key
        ''' 42 renders as an option with text Default and value 42.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlDropDownListInstallUserTemplate() As SolneZa.SDK.Web.UI.DropDownList
            Dim __ctrl As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListInstallUserTemplate = __ctrl
            __ctrl.SkinID = "DropDownList"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "DropDownListInstallUserTemplate"
            __ctrl.DataTextField = "Name"
            __ctrl.DataValueField = "UniqueKeyValue"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 227555, 178, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Closes the user template row and opens the next row's FieldName cell for the admin
        ''' template caption.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1373() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 227733, 182, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Caption for the admin template selector. It uses the same Label skin and the same
        ''' view-state setting as the user template caption.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelInstallAdminTemplate() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            Me.LabelInstallAdminTemplate = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.EnableViewState = False
            __ctrl.ID = "LabelInstallAdminTemplate"
            __ctrl.Text = "Install Admin Template:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 227915, 153, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1374() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 228068, 122, True})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Uses the same DataTextField and DataValueField as the user template list, so both
        ''' drop-downs expect items that expose Name and UniqueKeyValue.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlDropDownListInstallAdminTemplate() As SolneZa.SDK.Web.UI.DropDownList
            Dim __ctrl As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListInstallAdminTemplate = __ctrl
            __ctrl.SkinID = "DropDownList"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "DropDownListInstallAdminTemplate"
            __ctrl.DataTextField = "Name"
            __ctrl.DataValueField = "UniqueKeyValue"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 228190, 179, False})
            Return __ctrl
        End Function

        ''' <summary>
        ''' Closes the admin template row and opens another row with an empty FieldName cell. That
        ''' cell stays open for the next field's caption, so this literal must be followed by
        ''' content that closes it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control1375() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 228369, 182, True})
            Return __ctrl
        End Function

    End Class
End Namespace
