Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/SecuritySettings.ascx (markup in 093): the panel's
    ''' security settings (SecurityConfig), its maintenance mode and DDoS protection, shown and saved
    ''' from the tool bar as the MVC settings module (232 SecurityController) saves them.
    ''' </summary>
    Public Class SecuritySettings1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents CheckBoxDecryptablePasswords, CheckBoxInvalidPasswordBan, CheckBoxEnforcePasswordRulesAdmins, CheckBoxEnforcePasswordRulesUsers,
            CheckBoxEnforceAllowedIpsAdmins, CheckBoxEnforceAllowedIpsSubAdmins, CheckBoxNeverBanAllowedIps, CheckBoxLoginNotificationAdmins,
            CheckBoxLoginNotificationSubAdmins, CheckBoxEnforceTwoStepAdmin, CheckBoxEnforceTwoStepSubAdmin, CheckBoxEnforceTwoStepUser,
            CheckBoxMaintenanceModeWeb, CheckBoxMaintenanceModeFtp, CheckBoxEnableDDoSProtection, CheckBoxPermaBanAttackMode As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents RadioButtonSslNone, RadioButtonSslLogins, RadioButtonSslFull,
            RadioButtonDisabled, RadioButtonEnableBuiltInCaptcha, RadioButtonEnableReCaptcha As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents PlaceHolderReCaptcha As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents TextBoxReCaptchaPublicKey, TextBoxReCaptchaPrivateKey, TextBoxAllowedIps,
            TextBoxMaintenanceMessage, TextBoxMaintenanceRedirectUrl As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents NumericTextBoxMinPasswordLength, NumericTextBoxUpperCaseChars, NumericTextBoxNumericChars, NumericTextBoxNonAlphaNumericChars,
            NumericTextBoxMaxAnonRequests, NumericTextBoxMaxAnonRequestsMinutes, NumericTextBoxEnableUnderAttackMode,
            NumericTextBoxMaxAnonRequestsAttackMode As SolneZa.SDK.Web.UI.NumericTextBox

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBarButtonClick
            TabToolBar1.ButtonDelete.Visible = False
            If Not IsPostBack Then LoadSettings()
        End Sub

        Private Sub CaptchaChanged(sender As Object, e As EventArgs) Handles RadioButtonDisabled.CheckedChanged, RadioButtonEnableBuiltInCaptcha.CheckedChanged, RadioButtonEnableReCaptcha.CheckedChanged
            PlaceHolderReCaptcha.Visible = RadioButtonEnableReCaptcha.Checked
        End Sub

        Private Sub ToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "save" Then Return
            Page.Validate("Security")
            If Not Page.IsValid Then Return
            Try
                SaveSettings()
                TabToolBar1.Message.ShowMessage(GetLocalResourceMessage("Message_Saved"))
            Catch ex As Exception
                TabToolBar1.Message.ShowErrorMessage(ex)
            End Try
        End Sub

        Protected Sub LoadSettings()
            Dim config As New SecurityConfig()
            CheckBoxDecryptablePasswords.Checked = Not config.DisableDecryptablePasswords
            CheckBoxInvalidPasswordBan.Checked = config.EnableInvalidPasswordBan
            RadioButtonSslNone.Checked = config.SecureType = SecureType.None
            RadioButtonSslLogins.Checked = config.SecureType = SecureType.Login
            RadioButtonSslFull.Checked = config.SecureType = SecureType.Full
            RadioButtonDisabled.Checked = config.Captcha = CaptchaType.None
            RadioButtonEnableBuiltInCaptcha.Checked = config.Captcha = CaptchaType.BuiltIn
            RadioButtonEnableReCaptcha.Checked = config.Captcha = CaptchaType.ReCaptcha
            PlaceHolderReCaptcha.Visible = RadioButtonEnableReCaptcha.Checked
            TextBoxReCaptchaPublicKey.Text = config.CaptchaPublicKey
            TextBoxReCaptchaPrivateKey.Text = config.CaptchaPrivateKey
            NumericTextBoxMinPasswordLength.Value = config.MinPasswordLength
            NumericTextBoxUpperCaseChars.Value = config.UpperCaseCharacters
            NumericTextBoxNumericChars.Value = config.NumericCharacters
            NumericTextBoxNonAlphaNumericChars.Value = config.NonAlphaNumericCharacters
            CheckBoxEnforcePasswordRulesAdmins.Checked = config.EnforcePasswordRulesAdmins
            CheckBoxEnforcePasswordRulesUsers.Checked = config.EnforcePasswordRulesUsers
            TextBoxAllowedIps.Text = config.AllowedIps
            CheckBoxEnforceAllowedIpsAdmins.Checked = config.EnforceIpsAdmins
            CheckBoxEnforceAllowedIpsSubAdmins.Checked = config.EnforceIpsSubAdmins
            CheckBoxNeverBanAllowedIps.Checked = config.NeverBanAllowedIps
            CheckBoxLoginNotificationAdmins.Checked = config.SendLoginNotificationAdmins
            CheckBoxLoginNotificationSubAdmins.Checked = config.SendLoginNotificationSubAdmins
            CheckBoxEnforceTwoStepAdmin.Checked = config.EnforceTwoStepAdmins
            CheckBoxEnforceTwoStepSubAdmin.Checked = config.EnforceTwoStepSubAdmins
            CheckBoxEnforceTwoStepUser.Checked = config.EnforceTwoStepUsers
            CheckBoxMaintenanceModeWeb.Checked = Utility.IsWebMaintenanceMode
            CheckBoxMaintenanceModeFtp.Checked = Utility.IsFtpMaintenanceMode
            TextBoxMaintenanceMessage.Text = Utility.MaintenanceMessage
            TextBoxMaintenanceRedirectUrl.Text = Utility.MaintenanceUrl
            CheckBoxEnableDDoSProtection.Checked = config.EnableBasicDDoSProtection
            NumericTextBoxMaxAnonRequests.Value = config.MaxAnonymousRequestsPerIp
            NumericTextBoxMaxAnonRequestsMinutes.Value = config.MaxAnonymousRequestsPerMinute
            NumericTextBoxEnableUnderAttackMode.Value = config.AttackModeActivateAnonymousRequests
            NumericTextBoxMaxAnonRequestsAttackMode.Value = config.AttackModeMaxAnonymousRequestsPerIp
            CheckBoxPermaBanAttackMode.Checked = config.AttackModePermanentBlockInFirewall
        End Sub

        Protected Sub SaveSettings()
            Utility.MaintenanceMessage = TextBoxMaintenanceMessage.Text
            Utility.MaintenanceUrl = TextBoxMaintenanceRedirectUrl.Text.Trim()
            Utility.IsWebMaintenanceMode = CheckBoxMaintenanceModeWeb.Checked
            Utility.IsFtpMaintenanceMode = CheckBoxMaintenanceModeFtp.Checked

            Dim config As New SecurityConfig() With {.RowStatus = RowStatus.DataModified}
            config.DisableDecryptablePasswords = Not CheckBoxDecryptablePasswords.Checked
            config.EnableInvalidPasswordBan = CheckBoxInvalidPasswordBan.Checked
            config.SecureType = If(RadioButtonSslFull.Checked, SecureType.Full, If(RadioButtonSslLogins.Checked, SecureType.Login, SecureType.None))
            config.Captcha = If(RadioButtonEnableReCaptcha.Checked, CaptchaType.ReCaptcha, If(RadioButtonEnableBuiltInCaptcha.Checked, CaptchaType.BuiltIn, CaptchaType.None))
            config.CaptchaPublicKey = TextBoxReCaptchaPublicKey.Text.Trim()
            config.CaptchaPrivateKey = TextBoxReCaptchaPrivateKey.Text.Trim()
            config.MinPasswordLength = IntegerValue(NumericTextBoxMinPasswordLength)
            config.UpperCaseCharacters = IntegerValue(NumericTextBoxUpperCaseChars)
            config.NumericCharacters = IntegerValue(NumericTextBoxNumericChars)
            config.NonAlphaNumericCharacters = IntegerValue(NumericTextBoxNonAlphaNumericChars)
            config.EnforcePasswordRulesAdmins = CheckBoxEnforcePasswordRulesAdmins.Checked
            config.EnforcePasswordRulesUsers = CheckBoxEnforcePasswordRulesUsers.Checked
            config.AllowedIps = TextBoxAllowedIps.Text.Trim()
            config.EnforceIpsAdmins = CheckBoxEnforceAllowedIpsAdmins.Checked
            config.EnforceIpsSubAdmins = CheckBoxEnforceAllowedIpsSubAdmins.Checked
            config.NeverBanAllowedIps = CheckBoxNeverBanAllowedIps.Checked
            config.SendLoginNotificationAdmins = CheckBoxLoginNotificationAdmins.Checked
            config.SendLoginNotificationSubAdmins = CheckBoxLoginNotificationSubAdmins.Checked
            config.EnforceTwoStepAdmins = CheckBoxEnforceTwoStepAdmin.Checked
            config.EnforceTwoStepSubAdmins = CheckBoxEnforceTwoStepSubAdmin.Checked
            config.EnforceTwoStepUsers = CheckBoxEnforceTwoStepUser.Checked
            config.EnableBasicDDoSProtection = CheckBoxEnableDDoSProtection.Checked
            config.MaxAnonymousRequestsPerIp = IntegerValue(NumericTextBoxMaxAnonRequests)
            config.MaxAnonymousRequestsPerMinute = IntegerValue(NumericTextBoxMaxAnonRequestsMinutes)
            config.AttackModeActivateAnonymousRequests = IntegerValue(NumericTextBoxEnableUnderAttackMode)
            config.AttackModeMaxAnonymousRequestsPerIp = IntegerValue(NumericTextBoxMaxAnonRequestsAttackMode)
            config.AttackModePermanentBlockInFirewall = CheckBoxPermaBanAttackMode.Checked
            config.Save()
            SolneZa.SDK.Cache.ClearCache("__SECURITY")
        End Sub

        Private Shared Function IntegerValue(box As SolneZa.SDK.Web.UI.NumericTextBox) As Integer
            Return CInt(box.Value.GetValueOrDefault())
        End Function

    End Class
End Namespace
