Option Strict On
Option Explicit On

Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxScheduledTasksLimit() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxScheduledTasksLimit = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxScheduledTasksLimit"
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "Specify the number of scheduled tasks that are allowed. Set to 0 to have no limit. Enable task types in the Feature Permissions tab."
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 188543
        traceData(3) = 327
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1240() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 188870
        traceData(3) = 162
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelScheduledTasksIntervalLimit() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelScheduledTasksIntervalLimit = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelScheduledTasksIntervalLimit"
        ctrl.EnableViewState = False
        ctrl.Text = "Scheduled Tasks Interval Limit:"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 189032
        traceData(3) = 168
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1241() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 189200
        traceData(3) = 110
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxScheduledTasksIntervalLimit() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxScheduledTasksIntervalLimit = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxScheduledTasksIntervalLimit"
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "Specify the minimum repeat interval for a task that is allowed. Value is in minutes. Set to 0 to have no limit."
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 189310
        traceData(3) = 314
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1242() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 189624
        traceData(3) = 242
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxForceConfigEditorCreation() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxForceConfigEditorCreation = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxForceConfigEditorCreation"
        ctrl.Text = "Force creating with config editor"
        ctrl.ToolTip = "Disables default values and uses the config editor when creating and reinstalling."
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 189866
        traceData(3) = 229
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1243() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 190095
        traceData(3) = 242
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCollapseModGroups() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxCollapseModGroups = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxCollapseModGroups"
        ctrl.Text = "Collapse mod groups"
        ctrl.ToolTip = "Mod groups are collapsed by default in the mod manager."
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 190337
        traceData(3) = 180
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1244() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 190517
        traceData(3) = 242
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxReuseKeySameIp() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxReuseKeySameIp = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxReuseKeySameIp"
        ctrl.Text = "Reuse key on the same IP"
        ctrl.ToolTip = "If enabled, the same key will be reused when creating a new game server on the same IP."
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 190759
        traceData(3) = 214
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1245() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 190973
        traceData(3) = 255
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewGeneralSettings() As Global.Telerik.Web.UI.RadPageView
        Dim pageView As New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewGeneralSettings = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewGeneralSettings"
        Dim literal1223 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1223()
        Dim parser As Global.System.Web.UI.IParserAccessor = pageView
        parser.AddParsedSubObject(literal1223)
        Dim alwaysStartCpu0 As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxAlwaysStartCPU0()
        parser.AddParsedSubObject(alwaysStartCpu0)
        Dim literal1224 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1224()
        parser.AddParsedSubObject(literal1224)
        Dim enableInteractDesktop As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxEnableInteractDesktop()
        parser.AddParsedSubObject(enableInteractDesktop)
        Dim literal1225 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1225()
        parser.AddParsedSubObject(literal1225)
        Dim enableConfigFilesIcon As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxEnableConfigFilesIcon()
        parser.AddParsedSubObject(enableConfigFilesIcon)
        Dim literal1226 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1226()
        parser.AddParsedSubObject(literal1226)
        Dim enableLogViewer As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxEnableLogViewer()
        parser.AddParsedSubObject(enableLogViewer)
        Dim literal1227 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1227()
        parser.AddParsedSubObject(literal1227)
        Dim logExtensionsLabel As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelLogExtensions()
        parser.AddParsedSubObject(logExtensionsLabel)
        Dim literal1228 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1228()
        parser.AddParsedSubObject(literal1228)
        Dim logExtensionsBox As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxLogExtensions()
        parser.AddParsedSubObject(logExtensionsBox)
        Dim literal1229 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1229()
        parser.AddParsedSubObject(literal1229)
        Dim brandedTextLabel As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelBrandedText()
        parser.AddParsedSubObject(brandedTextLabel)
        Dim literal1230 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1230()
        parser.AddParsedSubObject(literal1230)
        Dim brandedTextBox As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxBrandedText()
        parser.AddParsedSubObject(brandedTextBox)
        Dim literal1231 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1231()
        parser.AddParsedSubObject(literal1231)
        Dim spaceBrandedText As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxSpaceBrandedText()
        parser.AddParsedSubObject(spaceBrandedText)
        Dim literal1232 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1232()
        parser.AddParsedSubObject(literal1232)
        Dim brandedTextAtEnd As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxBrandedTextAtEnd()
        parser.AddParsedSubObject(brandedTextAtEnd)
        Dim literal1233 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1233()
        parser.AddParsedSubObject(literal1233)
        Dim brandedRegexLabel As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelBrandedTextRegularExpression()
        parser.AddParsedSubObject(brandedRegexLabel)
        Dim literal1234 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1234()
        parser.AddParsedSubObject(literal1234)
        Dim brandedRegexBox As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxBrandedTextRegularExpression()
        parser.AddParsedSubObject(brandedRegexBox)
        Dim literal1235 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1235()
        parser.AddParsedSubObject(literal1235)
        Dim brandedRegexCaseInsensitive As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxBrandedTextRegularExpressionCaseInsensitive()
        parser.AddParsedSubObject(brandedRegexCaseInsensitive)
        Dim literal1236 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1236()
        parser.AddParsedSubObject(literal1236)
        Dim stopDelayLabel As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelStopDelay()
        parser.AddParsedSubObject(stopDelayLabel)
        Dim literal1237 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1237()
        parser.AddParsedSubObject(literal1237)
        Dim stopDelayBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxStopDelay()
        parser.AddParsedSubObject(stopDelayBox)
        Dim literal1238 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1238()
        parser.AddParsedSubObject(literal1238)
        Dim tasksLimitLabel As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelScheduledTasksLimit()
        parser.AddParsedSubObject(tasksLimitLabel)
        Dim literal1239 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1239()
        parser.AddParsedSubObject(literal1239)
        Dim tasksLimitBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxScheduledTasksLimit()
        parser.AddParsedSubObject(tasksLimitBox)
        Dim literal1240 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1240()
        parser.AddParsedSubObject(literal1240)
        Dim tasksIntervalLabel As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelScheduledTasksIntervalLimit()
        parser.AddParsedSubObject(tasksIntervalLabel)
        Dim literal1241 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1241()
        parser.AddParsedSubObject(literal1241)
        Dim tasksIntervalBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxScheduledTasksIntervalLimit()
        parser.AddParsedSubObject(tasksIntervalBox)
        Dim literal1242 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1242()
        parser.AddParsedSubObject(literal1242)
        Dim forceConfigEditor As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxForceConfigEditorCreation()
        parser.AddParsedSubObject(forceConfigEditor)
        Dim literal1243 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1243()
        parser.AddParsedSubObject(literal1243)
        Dim collapseModGroups As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxCollapseModGroups()
        parser.AddParsedSubObject(collapseModGroups)
        Dim literal1244 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1244()
        parser.AddParsedSubObject(literal1244)
        Dim reuseKeySameIp As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxReuseKeySameIp()
        parser.AddParsedSubObject(reuseKeySameIp)
        Dim literal1245 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1245()
        parser.AddParsedSubObject(literal1245)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = pageView
        traceData(1) = Nothing
        traceData(2) = 181667
        traceData(3) = 9583
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return pageView
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1246() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 191250
        traceData(3) = 14
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1247() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 191343
        traceData(3) = 343
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCmdLineVariables() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCmdLineVariables = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCmdLineVariables"
        ctrl.EnableViewState = False
        ctrl.Text = "Variables:"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 191686
        traceData(3) = 136
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1248() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 191822
        traceData(3) = 110
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCmdLineVariables() As Global.ASP.interface_gamehosting_usercontrols_objectselection_variables_ascx
        Dim ctrl As New Global.ASP.interface_gamehosting_usercontrols_objectselection_variables_ascx()
        Me.CmdLineVariables = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "CmdLineVariables"
        ctrl.ToolTip = "Variables that can be used to create the commandlines. Choose a variable and click on Insert. The variable will be inserted into the selected field."
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 191932
        traceData(3) = 213
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1249() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl("[ Insert ]")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 192274
        traceData(3) = 10
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkInsertCommandLines() As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.HyperLink()
        Me.HyperLinkInsertCommandLines = ctrl
        ctrl.SkinID = "HyperLinkCommand"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "HyperLinkInsertCommandLines"
        Dim literal1249 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control1249()
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal1249)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 192145
        traceData(3) = 162
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1250() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 192307
        traceData(3) = 162
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDefaultCmdLine() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDefaultCmdLine = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDefaultCmdLine"
        ctrl.EnableViewState = False
        ctrl.Text = "Default Commandline:"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 192469
        traceData(3) = 144
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1251() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 192613
        traceData(3) = 110
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxDefaultCmdLine() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxDefaultCmdLine = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxDefaultCmdLine"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "window.SelectedCommandLineField=this.id")
        ctrl.ToolTip = "The default commandline used for this game. You may use default and custom variables."
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 192723
        traceData(3) = 246
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1252() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 192969
        traceData(3) = 162
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelPrivateCmdLine() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelPrivateCmdLine = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelPrivateCmdLine"
        ctrl.EnableViewState = False
        ctrl.Text = "Private Commandline:"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 193131
        traceData(3) = 144
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1253() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 193275
        traceData(3) = 110
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

End Class
End Namespace
