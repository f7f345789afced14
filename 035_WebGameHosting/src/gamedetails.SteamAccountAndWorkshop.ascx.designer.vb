Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxSteamGameType() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxSteamGameType = ctrl

        Me.TextBoxSteamGameType.SkinID = "TextBox"
        Me.TextBoxSteamGameType.ApplyStyleSheetSkin(Page)
        Me.TextBoxSteamGameType.ID = "TextBoxSteamGameType"
        Me.TextBoxSteamGameType.MaxLength = 255
        Me.TextBoxSteamGameType.ToolTip = "The steam game name (hldsupdatetool) or appid (steamcmd). Additional parameters "& _ 
            "can be added like -beta <betaname>. Variables are supported."
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 198982, 266, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1269() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & _
            "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 199248, 162, True)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelSteamStoreId() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label
        ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelSteamStoreId = ctrl

        Me.LabelSteamStoreId.SkinID = "Label"
        Me.LabelSteamStoreId.ApplyStyleSheetSkin(Page)
        Me.LabelSteamStoreId.ID = "LabelSteamStoreId"
        Me.LabelSteamStoreId.EnableViewState = False
        Me.LabelSteamStoreId.Text = "Store Id (for Steam API):"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 199410, 147, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1270() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & _
            "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 199557, 110, True)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlNumericTextBoxSteamStoreId() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox
        Me.NumericTextBoxSteamStoreId = ctrl

        Me.NumericTextBoxSteamStoreId.SkinID = "NumericTextBoxMaxInt"
        Me.NumericTextBoxSteamStoreId.ApplyStyleSheetSkin(Page)
        Me.NumericTextBoxSteamStoreId.ID = "NumericTextBoxSteamStoreId"
        Me.NumericTextBoxSteamStoreId.ToolTip = "The id of this game in the Steam Store. Get the id from the game's URL. For examp"& _ 
            "le if the URL to the game is <span style='white-space: nowrap'>http://store.steam"& _ 
            "powered.com/app/<b>4000</b>/</span> set this value to 4000. Setting this value e"& _ 
            "nables update notifications in the game server's home page. Not all games support"& _ 
            " this feature."
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 199667, 510, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1271() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & _
            "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 200177, 162, True)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelSteamExtraOptions() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label
        ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelSteamExtraOptions = ctrl

        Me.LabelSteamExtraOptions.SkinID = "Label"
        Me.LabelSteamExtraOptions.ApplyStyleSheetSkin(Page)
        Me.LabelSteamExtraOptions.ID = "LabelSteamExtraOptions"
        Me.LabelSteamExtraOptions.EnableViewState = False
        Me.LabelSteamExtraOptions.Text = "Extra Command Line Options:"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 200339, 154, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1272() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & _
            "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 200493, 110, True)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxSteamExtraOptions() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxSteamExtraOptions = ctrl

        Me.TextBoxSteamExtraOptions.SkinID = "TextBox"
        Me.TextBoxSteamExtraOptions.ApplyStyleSheetSkin(Page)
        Me.TextBoxSteamExtraOptions.ID = "TextBoxSteamExtraOptions"
        Me.TextBoxSteamExtraOptions.ToolTip = "Added before +app_update. Valid options for specific games can be found at <a hr"& _ 
            "ef='https://developer.valvesoftware.com/wiki/SteamCMD#Supported_Servers' target="& _ 
            "'_blank'>Valve's SteamCMD documentation</a>."
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 200603, 318, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1273() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & _
            "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 200921, 162, True)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelSteamAccount() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label
        ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelSteamAccount = ctrl

        Me.LabelSteamAccount.SkinID = "Label"
        Me.LabelSteamAccount.ApplyStyleSheetSkin(Page)
        Me.LabelSteamAccount.ID = "LabelSteamAccount"
        Me.LabelSteamAccount.Text = "Steam Account:"
        Me.LabelSteamAccount.EnableViewState = False
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 201083, 136, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1274() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & _
            "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 201219, 110, True)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxSteamAccount() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxSteamAccount = ctrl

        Me.TextBoxSteamAccount.SkinID = "TextBox"
        Me.TextBoxSteamAccount.ApplyStyleSheetSkin(Page)
        Me.TextBoxSteamAccount.ID = "TextBoxSteamAccount"
        Me.TextBoxSteamAccount.MaxLength = 255
        Me.TextBoxSteamAccount.ToolTip = "The steam account used by SteamCmd. Leave blank to use the default steam account"& _ 
            "."
        Me.TextBoxSteamAccount.Attributes.Add("autocomplete", "off")
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 201329, 225, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1275() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & _
            "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 201554, 162, True)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelSteamPassword() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label
        ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelSteamPassword = ctrl

        Me.LabelSteamPassword.SkinID = "Label"
        Me.LabelSteamPassword.ApplyStyleSheetSkin(Page)
        Me.LabelSteamPassword.ID = "LabelSteamPassword"
        Me.LabelSteamPassword.Text = "Steam Password:"
        Me.LabelSteamPassword.EnableViewState = False
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 201716, 138, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1276() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & _
            "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 201854, 110, True)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxSteamPassword() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxSteamPassword = ctrl

        Me.TextBoxSteamPassword.SkinID = "TextBox"
        Me.TextBoxSteamPassword.ApplyStyleSheetSkin(Page)
        Me.TextBoxSteamPassword.ID = "TextBoxSteamPassword"
        Me.TextBoxSteamPassword.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.Password
        Me.TextBoxSteamPassword.Attributes.Add("autocomplete", "off")
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 201964, 138, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1277() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & _
            "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 202102, 162, True)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelSteamDownloadRetries() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label
        ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelSteamDownloadRetries = ctrl

        Me.LabelSteamDownloadRetries.SkinID = "Label"
        Me.LabelSteamDownloadRetries.ApplyStyleSheetSkin(Page)
        Me.LabelSteamDownloadRetries.ID = "LabelSteamDownloadRetries"
        Me.LabelSteamDownloadRetries.EnableViewState = False
        Me.LabelSteamDownloadRetries.Text = "Steam Download Retries:"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 202264, 153, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1278() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & _
            "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 202417, 110, True)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlNumericTextBoxSteamDownloadRetries() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox
        Me.NumericTextBoxSteamDownloadRetries = ctrl

        Me.NumericTextBoxSteamDownloadRetries.SkinID = "NumericTextBoxUInt"
        Me.NumericTextBoxSteamDownloadRetries.ApplyStyleSheetSkin(Page)
        Me.NumericTextBoxSteamDownloadRetries.ID = "NumericTextBoxSteamDownloadRetries"
        Me.NumericTextBoxSteamDownloadRetries.ToolTip = "The number of times to retry a Steam game or Workshop download if it fails."
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 202527, 254, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1279() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & _
            "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & _
            "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 202781, 242, True)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxSteamValidate() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxSteamValidate = ctrl

        Me.CheckBoxSteamValidate.SkinID = "CheckBox"
        Me.CheckBoxSteamValidate.ApplyStyleSheetSkin(Page)
        Me.CheckBoxSteamValidate.ID = "CheckBoxSteamValidate"
        Me.CheckBoxSteamValidate.Text = "Verify/Validate"
        Me.CheckBoxSteamValidate.ToolTip = "Adds -verify_all/validate to the steam update command."
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 203023, 171, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1280() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & _
            "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & _
            "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 203194, 242, True)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxSteamUpdateAfterCreate() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxSteamUpdateAfterCreate = ctrl

        Me.CheckBoxSteamUpdateAfterCreate.SkinID = "CheckBox"
        Me.CheckBoxSteamUpdateAfterCreate.ApplyStyleSheetSkin(Page)
        Me.CheckBoxSteamUpdateAfterCreate.ID = "CheckBoxSteamUpdateAfterCreate"
        Me.CheckBoxSteamUpdateAfterCreate.Text = "Update after created/reinstalled"
        Me.CheckBoxSteamUpdateAfterCreate.ToolTip = "Executes the steam update after the service is created or reinstalled."
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 203436, 213, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1281() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & _
            "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & _
            "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 203649, 242, True)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxSteamUpdateAsServiceUser() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxSteamUpdateAsServiceUser = ctrl

        Me.CheckBoxSteamUpdateAsServiceUser.SkinID = "CheckBox"
        Me.CheckBoxSteamUpdateAsServiceUser.ApplyStyleSheetSkin(Page)
        Me.CheckBoxSteamUpdateAsServiceUser.ID = "CheckBoxSteamUpdateAsServiceUser"
        Me.CheckBoxSteamUpdateAsServiceUser.Text = "Execute as the service's user"
        Me.CheckBoxSteamUpdateAsServiceUser.ToolTip = "Execute the steam update process as the same user that executes the game server."& _ 
            ""
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 203891, 222, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1282() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & _
            "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & _
            "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 204113, 242, True)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxWorkshopEnable() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxWorkshopEnable = ctrl

        Me.CheckBoxWorkshopEnable.SkinID = "CheckBox"
        Me.CheckBoxWorkshopEnable.ApplyStyleSheetSkin(Page)
        Me.CheckBoxWorkshopEnable.ID = "CheckBoxWorkshopEnable"
        Me.CheckBoxWorkshopEnable.Text = "Enable the Workshop browser"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 204355, 119, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1283() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & _
            "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & _
            "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 204474, 242, True)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxWorkshopCollectionsEnable() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxWorkshopCollectionsEnable = ctrl

        Me.CheckBoxWorkshopCollectionsEnable.SkinID = "CheckBox"
        Me.CheckBoxWorkshopCollectionsEnable.ApplyStyleSheetSkin(Page)
        Me.CheckBoxWorkshopCollectionsEnable.ID = "CheckBoxWorkshopCollectionsEnable"
        Me.CheckBoxWorkshopCollectionsEnable.Text = "Enable support for Workshop collections"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 204716, 142, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1284() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & _
            "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & _
            "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 204858, 242, True)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxWorkshopInstalledIcon() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxWorkshopInstalledIcon = ctrl

        Me.CheckBoxWorkshopInstalledIcon.SkinID = "CheckBox"
        Me.CheckBoxWorkshopInstalledIcon.ApplyStyleSheetSkin(Page)
        Me.CheckBoxWorkshopInstalledIcon.ID = "CheckBoxWorkshopInstalledIcon"
        Me.CheckBoxWorkshopInstalledIcon.Text = "Show icon for installed Workshop mods"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 205100, 136, False)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control1285() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & _
            "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & _
            "                        <td class=""FieldValue"">" & vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 205236, 242, True)
        Return ctrl
    End Function

End Class
End Namespace
