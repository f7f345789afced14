Option Strict On
Option Explicit On

Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPageViewSteamSettings() As Global.Telerik.Web.UI.RadPageView
        Dim pageView As Global.Telerik.Web.UI.RadPageView = New Global.Telerik.Web.UI.RadPageView()
        PageViewSteamSettings = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewSteamSettings"
        Dim literal1263 As Global.System.Web.UI.LiteralControl = __BuildControl__control1263()
        Dim parser As Global.System.Web.UI.IParserAccessor = pageView
        parser.AddParsedSubObject(literal1263)
        Dim updateEnabledLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelSteamUpdateEnabled()
        parser.AddParsedSubObject(updateEnabledLabel)
        Dim literal1264 As Global.System.Web.UI.LiteralControl = __BuildControl__control1264()
        parser.AddParsedSubObject(literal1264)
        Dim disabledRadio As Global.SolneZa.SDK.Web.UI.RadioButton = __BuildControlRadioButtonSteamUpdateDisabled()
        parser.AddParsedSubObject(disabledRadio)
        Dim literal1265 As Global.System.Web.UI.LiteralControl = __BuildControl__control1265()
        parser.AddParsedSubObject(literal1265)
        Dim hldsRadio As Global.SolneZa.SDK.Web.UI.RadioButton = __BuildControlRadioButtonSteamUpdateHldsUpdateTool()
        parser.AddParsedSubObject(hldsRadio)
        Dim literal1266 As Global.System.Web.UI.LiteralControl = __BuildControl__control1266()
        parser.AddParsedSubObject(literal1266)
        Dim steamCmdRadio As Global.SolneZa.SDK.Web.UI.RadioButton = __BuildControlRadioButtonSteamUpdateSteamCmd()
        parser.AddParsedSubObject(steamCmdRadio)
        Dim literal1267 As Global.System.Web.UI.LiteralControl = __BuildControl__control1267()
        parser.AddParsedSubObject(literal1267)
        Dim gameTypeLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelSteamGameType()
        parser.AddParsedSubObject(gameTypeLabel)
        Dim literal1268 As Global.System.Web.UI.LiteralControl = __BuildControl__control1268()
        parser.AddParsedSubObject(literal1268)
        Dim gameTypeTextBox As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxSteamGameType()
        parser.AddParsedSubObject(gameTypeTextBox)
        Dim literal1269 As Global.System.Web.UI.LiteralControl = __BuildControl__control1269()
        parser.AddParsedSubObject(literal1269)
        Dim storeIdLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelSteamStoreId()
        parser.AddParsedSubObject(storeIdLabel)
        Dim literal1270 As Global.System.Web.UI.LiteralControl = __BuildControl__control1270()
        parser.AddParsedSubObject(literal1270)
        Dim storeIdTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = __BuildControlNumericTextBoxSteamStoreId()
        parser.AddParsedSubObject(storeIdTextBox)
        Dim literal1271 As Global.System.Web.UI.LiteralControl = __BuildControl__control1271()
        parser.AddParsedSubObject(literal1271)
        Dim extraOptionsLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelSteamExtraOptions()
        parser.AddParsedSubObject(extraOptionsLabel)
        Dim literal1272 As Global.System.Web.UI.LiteralControl = __BuildControl__control1272()
        parser.AddParsedSubObject(literal1272)
        Dim extraOptionsTextBox As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxSteamExtraOptions()
        parser.AddParsedSubObject(extraOptionsTextBox)
        Dim literal1273 As Global.System.Web.UI.LiteralControl = __BuildControl__control1273()
        parser.AddParsedSubObject(literal1273)
        Dim accountLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelSteamAccount()
        parser.AddParsedSubObject(accountLabel)
        Dim literal1274 As Global.System.Web.UI.LiteralControl = __BuildControl__control1274()
        parser.AddParsedSubObject(literal1274)
        Dim accountTextBox As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxSteamAccount()
        parser.AddParsedSubObject(accountTextBox)
        Dim literal1275 As Global.System.Web.UI.LiteralControl = __BuildControl__control1275()
        parser.AddParsedSubObject(literal1275)
        Dim passwordLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelSteamPassword()
        parser.AddParsedSubObject(passwordLabel)
        Dim literal1276 As Global.System.Web.UI.LiteralControl = __BuildControl__control1276()
        parser.AddParsedSubObject(literal1276)
        Dim passwordTextBox As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxSteamPassword()
        parser.AddParsedSubObject(passwordTextBox)
        Dim literal1277 As Global.System.Web.UI.LiteralControl = __BuildControl__control1277()
        parser.AddParsedSubObject(literal1277)
        Dim retriesLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelSteamDownloadRetries()
        parser.AddParsedSubObject(retriesLabel)
        Dim literal1278 As Global.System.Web.UI.LiteralControl = __BuildControl__control1278()
        parser.AddParsedSubObject(literal1278)
        Dim retriesTextBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = __BuildControlNumericTextBoxSteamDownloadRetries()
        parser.AddParsedSubObject(retriesTextBox)
        Dim literal1279 As Global.System.Web.UI.LiteralControl = __BuildControl__control1279()
        parser.AddParsedSubObject(literal1279)
        Dim validateCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxSteamValidate()
        parser.AddParsedSubObject(validateCheckBox)
        Dim literal1280 As Global.System.Web.UI.LiteralControl = __BuildControl__control1280()
        parser.AddParsedSubObject(literal1280)
        Dim updateAfterCreateCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxSteamUpdateAfterCreate()
        parser.AddParsedSubObject(updateAfterCreateCheckBox)
        Dim literal1281 As Global.System.Web.UI.LiteralControl = __BuildControl__control1281()
        parser.AddParsedSubObject(literal1281)
        Dim asServiceUserCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxSteamUpdateAsServiceUser()
        parser.AddParsedSubObject(asServiceUserCheckBox)
        Dim literal1282 As Global.System.Web.UI.LiteralControl = __BuildControl__control1282()
        parser.AddParsedSubObject(literal1282)
        Dim workshopEnableCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxWorkshopEnable()
        parser.AddParsedSubObject(workshopEnableCheckBox)
        Dim literal1283 As Global.System.Web.UI.LiteralControl = __BuildControl__control1283()
        parser.AddParsedSubObject(literal1283)
        Dim collectionsCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxWorkshopCollectionsEnable()
        parser.AddParsedSubObject(collectionsCheckBox)
        Dim literal1284 As Global.System.Web.UI.LiteralControl = __BuildControl__control1284()
        parser.AddParsedSubObject(literal1284)
        Dim installedIconCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxWorkshopInstalledIcon()
        parser.AddParsedSubObject(installedIconCheckBox)
        Dim literal1285 As Global.System.Web.UI.LiteralControl = __BuildControl__control1285()
        parser.AddParsedSubObject(literal1285)
        Dim updatableIconCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxWorkshopUpdatableIcon()
        parser.AddParsedSubObject(updatableIconCheckBox)
        Dim literal1286 As Global.System.Web.UI.LiteralControl = __BuildControl__control1286()
        parser.AddParsedSubObject(literal1286)
        Dim stopServiceCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxWorkshopStopService()
        parser.AddParsedSubObject(stopServiceCheckBox)
        Dim literal1287 As Global.System.Web.UI.LiteralControl = __BuildControl__control1287()
        parser.AddParsedSubObject(literal1287)
        Dim deleteSteamAppsCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxDeleteSteamAppsOnError()
        parser.AddParsedSubObject(deleteSteamAppsCheckBox)
        Dim literal1288 As Global.System.Web.UI.LiteralControl = __BuildControl__control1288()
        parser.AddParsedSubObject(literal1288)
        Dim skipDownloadCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxWorkshopSkipDownload()
        parser.AddParsedSubObject(skipDownloadCheckBox)
        Dim literal1289 As Global.System.Web.UI.LiteralControl = __BuildControl__control1289()
        parser.AddParsedSubObject(literal1289)
        Dim unlistedSearchCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxAllowUnlistedSearch()
        parser.AddParsedSubObject(unlistedSearchCheckBox)
        Dim literal1290 As Global.System.Web.UI.LiteralControl = __BuildControl__control1290()
        parser.AddParsedSubObject(literal1290)
        Dim fileIdFormatLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelWorkshopFileIdFormat()
        parser.AddParsedSubObject(fileIdFormatLabel)
        Dim literal1291 As Global.System.Web.UI.LiteralControl = __BuildControl__control1291()
        parser.AddParsedSubObject(literal1291)
        Dim fileIdFormatTextBox As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxWorkshopFileIdFormat()
        parser.AddParsedSubObject(fileIdFormatTextBox)
        Dim literal1292 As Global.System.Web.UI.LiteralControl = __BuildControl__control1292()
        parser.AddParsedSubObject(literal1292)
        Dim fileIdSeparatorLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelWorkshopFileIdSeparator()
        parser.AddParsedSubObject(fileIdSeparatorLabel)
        Dim literal1293 As Global.System.Web.UI.LiteralControl = __BuildControl__control1293()
        parser.AddParsedSubObject(literal1293)
        Dim fileIdSeparatorTextBox As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxWorkshopFileIdSeparator()
        parser.AddParsedSubObject(fileIdSeparatorTextBox)
        Dim literal1294 As Global.System.Web.UI.LiteralControl = __BuildControl__control1294()
        parser.AddParsedSubObject(literal1294)
        Dim workshopAccountLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelWorkshopAccount()
        parser.AddParsedSubObject(workshopAccountLabel)
        Dim literal1295 As Global.System.Web.UI.LiteralControl = __BuildControl__control1295()
        parser.AddParsedSubObject(literal1295)
        Dim workshopAccountTextBox As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxWorkshopAccount()
        parser.AddParsedSubObject(workshopAccountTextBox)
        Dim literal1296 As Global.System.Web.UI.LiteralControl = __BuildControl__control1296()
        parser.AddParsedSubObject(literal1296)
        Dim workshopPasswordLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelWorkshopPassword()
        parser.AddParsedSubObject(workshopPasswordLabel)
        Dim literal1297 As Global.System.Web.UI.LiteralControl = __BuildControl__control1297()
        parser.AddParsedSubObject(literal1297)
        Dim workshopPasswordTextBox As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxWorkshopPassword()
        parser.AddParsedSubObject(workshopPasswordTextBox)
        Dim literal1298 As Global.System.Web.UI.LiteralControl = __BuildControl__control1298()
        parser.AddParsedSubObject(literal1298)
        Dim storeBackgroundsRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = __BuildControlTRUseStoreBackgrounds()
        parser.AddParsedSubObject(storeBackgroundsRow)
        Dim literal1305 As Global.System.Web.UI.LiteralControl = __BuildControl__control1305()
        parser.AddParsedSubObject(literal1305)
        Me.__PageInspector_SetTraceData(New Object() {pageView, Nothing, 197223, 13406, False})
        Return pageView
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control1306() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 210629, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control1307() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl( _
            vbCrLf & "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & _
            vbCrLf & "                    <tr>" & _
            vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & _
            vbCrLf & "                        </td>" & _
            vbCrLf & "                    </tr>" & _
            vbCrLf & "                    <tr>" & _
            vbCrLf & "                        <td class=""FieldName"">" & _
            vbCrLf & "                        </td>" & _
            vbCrLf & "                        <td class=""FieldValue"">" & _
            vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 210732, 423, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxPunkbusterUpdateEnabled() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxPunkbusterUpdateEnabled = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxPunkbusterUpdateEnabled"
        checkBox.Text = "Enable Punkbuster update"
        checkBox.ToolTip = "Enables the Punkbuster update feature."
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 211155, 174, False})
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control1308() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl( _
            vbCrLf & "                        </td>" & _
            vbCrLf & "                    </tr>" & _
            vbCrLf & "                    <tr>" & _
            vbCrLf & "                        <td class=""FieldName"">" & _
            vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 211329, 162, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelRelativePBPath() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelRelativePBPath = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelRelativePBPath"
        label.EnableViewState = False
        label.Text = "Relative PB Path:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 211491, 141, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control1309() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl( _
            vbCrLf & "                        </td>" & _
            vbCrLf & "                        <td class=""FieldValue"">" & _
            vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 211632, 110, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxRelativePBPath() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxRelativePBPath = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxRelativePBPath"
        textBox.MaxLength = 255
        textBox.ToolTip = "The relative path to the game server's Punkbuster folder."
        textBox.Text = "pb"
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 211742, 186, False})
        Return textBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control1310() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl( _
            vbCrLf & "                        </td>" & _
            vbCrLf & "                    </tr>" & _
            vbCrLf & "                    <tr>" & _
            vbCrLf & "                        <td class=""FieldName"">" & _
            vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 211928, 162, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelPBDownloadUrl() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelPBDownloadUrl = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelPBDownloadUrl"
        label.EnableViewState = False
        label.Text = "PB Download Url:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 212090, 139, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control1311() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl( _
            vbCrLf & "                        </td>" & _
            vbCrLf & "                        <td class=""FieldValue"">" & _
            vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 212229, 110, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxPBDownloadUrl() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxPBDownloadUrl = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxPBDownloadUrl"
        textBox.MaxLength = 255
        textBox.ToolTip = "The url to the game's download page. To find the url for a specific game visit http://www.punkbuster.com."
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 212339, 231, False})
        Return textBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control1312() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl( _
            vbCrLf & "                        </td>" & _
            vbCrLf & "                    </tr>" & _
            vbCrLf & "                    <tr>" & _
            vbCrLf & "                        <td class=""FieldName"">" & _
            vbCrLf & "                        </td>" & _
            vbCrLf & "                        <td class=""FieldValue"">" & _
            vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 212570, 242, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxPBUpdateAfterCreate() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxPBUpdateAfterCreate = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxPBUpdateAfterCreate"
        checkBox.Text = "Update after created/reinstalled"
        checkBox.ToolTip = "Executes the Punkbuster update after the service is created or reinstalled."
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 212812, 215, False})
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control1313() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl( _
            vbCrLf & "                        </td>" & _
            vbCrLf & "                    </tr>" & _
            vbCrLf & "                    <tr>" & _
            vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & _
            vbCrLf & "                        </td>" & _
            vbCrLf & "                    </tr>" & _
            vbCrLf & "                </table>" & _
            vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 213027, 255, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPageViewPunkbusterSettings() As Global.Telerik.Web.UI.RadPageView
        Dim pageView As Global.Telerik.Web.UI.RadPageView = New Global.Telerik.Web.UI.RadPageView()
        PageViewPunkbusterSettings = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewPunkbusterSettings"
        Dim literal1307 As Global.System.Web.UI.LiteralControl = __BuildControl__control1307()
        Dim parser As Global.System.Web.UI.IParserAccessor = pageView
        parser.AddParsedSubObject(literal1307)
        Dim updateEnabledCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxPunkbusterUpdateEnabled()
        parser.AddParsedSubObject(updateEnabledCheckBox)
        Dim literal1308 As Global.System.Web.UI.LiteralControl = __BuildControl__control1308()
        parser.AddParsedSubObject(literal1308)
        Dim relativePathLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelRelativePBPath()
        parser.AddParsedSubObject(relativePathLabel)
        Dim literal1309 As Global.System.Web.UI.LiteralControl = __BuildControl__control1309()
        parser.AddParsedSubObject(literal1309)
        Dim relativePathTextBox As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxRelativePBPath()
        parser.AddParsedSubObject(relativePathTextBox)
        Dim literal1310 As Global.System.Web.UI.LiteralControl = __BuildControl__control1310()
        parser.AddParsedSubObject(literal1310)
        Dim downloadUrlLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelPBDownloadUrl()
        parser.AddParsedSubObject(downloadUrlLabel)
        Dim literal1311 As Global.System.Web.UI.LiteralControl = __BuildControl__control1311()
        parser.AddParsedSubObject(literal1311)
        Dim downloadUrlTextBox As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxPBDownloadUrl()
        parser.AddParsedSubObject(downloadUrlTextBox)
        Dim literal1312 As Global.System.Web.UI.LiteralControl = __BuildControl__control1312()
        parser.AddParsedSubObject(literal1312)
        Dim updateAfterCreateCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxPBUpdateAfterCreate()
        parser.AddParsedSubObject(updateAfterCreateCheckBox)
        Dim literal1313 As Global.System.Web.UI.LiteralControl = __BuildControl__control1313()
        parser.AddParsedSubObject(literal1313)
        Me.__PageInspector_SetTraceData(New Object() {pageView, Nothing, 210643, 2661, False})
        Return pageView
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control1314() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 213304, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control1315() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 213400, 18, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlFileManagerSettings1() As interface_base_usercontrols_filemanager_filemanagersettings_ascx
        Dim settingsControl As interface_base_usercontrols_filemanager_filemanagersettings_ascx = New interface_base_usercontrols_filemanager_filemanagersettings_ascx()
        FileManagerSettings1 = CType(settingsControl, Global.Web.Base.FileManagerSettings)
        settingsControl.InitializeAsUserControl(Me.Page)
        settingsControl.ID = "FileManagerSettings1"
        Me.__PageInspector_SetTraceData(New Object() {settingsControl, Nothing, 213418, 68, False})
        Return settingsControl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control1316() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 213486, 14, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPageViewFileManager() As Global.Telerik.Web.UI.RadPageView
        Dim pageView As Global.Telerik.Web.UI.RadPageView = New Global.Telerik.Web.UI.RadPageView()
        PageViewFileManager = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewFileManager"
        Dim literal1315 As Global.System.Web.UI.LiteralControl = __BuildControl__control1315()
        Dim parser As Global.System.Web.UI.IParserAccessor = pageView
        parser.AddParsedSubObject(literal1315)
        Dim settingsControl As interface_base_usercontrols_filemanager_filemanagersettings_ascx = __BuildControlFileManagerSettings1()
        parser.AddParsedSubObject(settingsControl)
        Dim literal1316 As Global.System.Web.UI.LiteralControl = __BuildControl__control1316()
        parser.AddParsedSubObject(literal1316)
        Me.__PageInspector_SetTraceData(New Object() {pageView, Nothing, 213318, 204, False})
        Return pageView
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control1317() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 213522, 14, True})
        Return literal
    End Function
End Class
End Namespace
