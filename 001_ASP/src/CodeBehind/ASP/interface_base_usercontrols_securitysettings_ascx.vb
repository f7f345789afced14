Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/SecuritySettings.ascx (absent from the source),
    ''' built from its markup (093): the tab strip and tool bar, the security settings (passwords, SSL,
    ''' captcha, password rules, allowed IPs, bans, login notifications, two-step verification,
    ''' maintenance mode) and the DDoS protection.
    ''' </summary>
    Public Class interface_base_usercontrols_securitysettings_ascx
        Inherits Global.Web.Base.SecuritySettings1

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/SecuritySettings.ascx"
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Dim panelContainer As New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = "PanelContainer", .SkinID = "Panel", .IsHeaderContainer = True}
            Dim radTabStripSecurity As New Global.Telerik.Web.UI.RadTabStrip() With {.ID = "RadTabStripSecurity", .SkinID = "RadTabStrip", .MultiPageID = "RadMultiPageSecurity", .SelectedIndex = 0}
            Dim tabSecuritySettings As New Global.Telerik.Web.UI.RadTab() With {.ID = "TabSecuritySettings", .Selected = True, .PageViewID = "PageViewSecuritySettings", .Text = "Security Settings"}
            radTabStripSecurity.Tabs.Add(tabSecuritySettings)
            Dim radTabDDoSProtection As New Global.Telerik.Web.UI.RadTab() With {.ID = "RadTabDDoSProtection", .PageViewID = "PageViewDDoSProtection", .Text = "Control Panel DDoS Protection"}
            radTabStripSecurity.Tabs.Add(radTabDDoSProtection)
            TabToolBar1 = New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1.InitializeAsUserControl(Me.Page)
            TabToolBar1.ID = "TabToolBar1"
            Dim radMultiPageSecurity As New Global.Telerik.Web.UI.RadMultiPage() With {.ID = "RadMultiPageSecurity", .SkinID = "RadMultiPage", .SelectedIndex = 0}
            Dim pageViewSecuritySettings As New Global.Telerik.Web.UI.RadPageView() With {.ID = "PageViewSecuritySettings", .SkinID = "RadPageView", .Selected = True}
            Dim panelPageviewContainer As New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = "PanelPageviewContainer"}
            CheckBoxDecryptablePasswords = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxDecryptablePasswords", .SkinID = "CheckBox", .Text = "Enable decryptable passwords", .ToolTip = "If disabled, only a salted hash of the password is saved."}
            CheckBoxInvalidPasswordBan = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxInvalidPasswordBan", .SkinID = "CheckBox", .Text = "Ban IP after too many login attempts", .ToolTip = "The IP is banned for 5 minutes after 5 invalid logins ."}
            Dim labelSslAccess As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelSslAccess", .SkinID = "Label", .Text = "SSL Access:", .EnableViewState = False}
            RadioButtonSslNone = New Global.SolneZa.SDK.Web.UI.RadioButton() With {.ID = "RadioButtonSslNone", .SkinID = "RadioButton", .GroupName = "SslAccess", .Text = "Disabled"}
            RadioButtonSslLogins = New Global.SolneZa.SDK.Web.UI.RadioButton() With {.ID = "RadioButtonSslLogins", .SkinID = "RadioButton", .GroupName = "SslAccess", .Text = "Secure logins", .ToolTip = "Forces users to login securely. On Linux this will work only if you uncommented the secure web port in solneza-config."}
            RadioButtonSslFull = New Global.SolneZa.SDK.Web.UI.RadioButton() With {.ID = "RadioButtonSslFull", .SkinID = "RadioButton", .GroupName = "SslAccess", .Text = "All pages", .ToolTip = "Forces users to view all pages securely. On Linux this will work only if you uncommented the secure web port in solneza-config."}
            Dim labelCaptcha As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelCaptcha", .SkinID = "Label", .Text = "Captcha:", .EnableViewState = False}
            RadioButtonDisabled = New Global.SolneZa.SDK.Web.UI.RadioButton() With {.ID = "RadioButtonDisabled", .SkinID = "RadioButton", .Text = "Disabled", .ToolTip = "Disable captcha at login and password recovery.", .GroupName = "Captcha", .Checked = True, .AutoPostBack = True}
            RadioButtonEnableBuiltInCaptcha = New Global.SolneZa.SDK.Web.UI.RadioButton() With {.ID = "RadioButtonEnableBuiltInCaptcha", .SkinID = "RadioButton", .Text = "Built-in captcha", .ToolTip = "Enable the default captcha at login and password recovery. on Linux the msttcorefonts package is required.", .GroupName = "Captcha", .AutoPostBack = True}
            RadioButtonEnableReCaptcha = New Global.SolneZa.SDK.Web.UI.RadioButton() With {.ID = "RadioButtonEnableReCaptcha", .SkinID = "RadioButton", .Text = "ReCaptcha", .ToolTip = "Enable recaptcha at login and password recovery.", .GroupName = "Captcha", .AutoPostBack = True}
            PlaceHolderReCaptcha = New Global.SolneZa.SDK.Web.UI.PlaceHolder() With {.ID = "PlaceHolderReCaptcha", .Visible = False}
            Dim labelReCaptchaPublicKey As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelReCaptchaPublicKey", .SkinID = "Label", .Text = "Site Key:", .EnableViewState = False}
            TextBoxReCaptchaPublicKey = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxReCaptchaPublicKey", .SkinID = "TextBox", .MaxLength = 50}
            Dim labelReCaptchaPrivateKey As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelReCaptchaPrivateKey", .SkinID = "Label", .Text = "Private Key:", .EnableViewState = False}
            TextBoxReCaptchaPrivateKey = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxReCaptchaPrivateKey", .SkinID = "TextBox", .MaxLength = 50}
            Dim reCaptchaReminder As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div") With {.ID = "ReCaptchaReminder"}
            reCaptchaReminder.Attributes("class") = "StaticValidator"
            Dim labelTeamSpeak3Reminder As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelTeamSpeak3Reminder", .EnableViewState = False, .HtmlEncode = False}
            Dim labelMinPasswordLength As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelMinPasswordLength", .SkinID = "Label", .Text = "Min Password Length:", .EnableViewState = False}
            NumericTextBoxMinPasswordLength = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxMinPasswordLength", .SkinID = "NumericTextBoxUInt", .Value = 1}
            Dim labelRequiredCharacters As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelRequiredCharacters", .SkinID = "Label", .EnableViewState = False, .Text = "Required Characters"}
            Dim labelUpperCaseChars As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelUpperCaseChars", .SkinID = "Label", .Text = "Uppercase:", .EnableViewState = False}
            NumericTextBoxUpperCaseChars = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxUpperCaseChars", .SkinID = "NumericTextBoxUInt", .Value = 0}
            Dim labelNumericChars As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelNumericChars", .SkinID = "Label", .Text = "Numeric:", .EnableViewState = False}
            NumericTextBoxNumericChars = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxNumericChars", .SkinID = "NumericTextBoxUInt", .Value = 0}
            Dim labelNonAlphaNumericChars As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelNonAlphaNumericChars", .SkinID = "Label", .Text = "Non-Alphanumeric:", .EnableViewState = False}
            NumericTextBoxNonAlphaNumericChars = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxNonAlphaNumericChars", .SkinID = "NumericTextBoxUInt", .Value = 0}
            CheckBoxEnforcePasswordRulesAdmins = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnforcePasswordRulesAdmins", .SkinID = "CheckBox", .Text = "Enforce password rules on administrators and sub administrators"}
            CheckBoxEnforcePasswordRulesUsers = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnforcePasswordRulesUsers", .SkinID = "CheckBox", .Text = "Enforce password rules on users"}
            Dim labelAllowedIps As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelAllowedIps", .SkinID = "Label", .Text = "Allowed IPs and Hostnames:", .EnableViewState = False}
            TextBoxAllowedIps = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxAllowedIps", .SkinID = "TextArea", .TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine, .ToolTip = "Enter one IP or hostname per line. If you are locked out you can log in using the master server's browser or enter the command 'reset-allowed-ips' in the monitor console. Wildcards are supported. For example: 1.2.3.*"}
            CheckBoxEnforceAllowedIpsAdmins = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnforceAllowedIpsAdmins", .SkinID = "CheckBox", .Text = "Enforce IPs on administrators"}
            CheckBoxEnforceAllowedIpsSubAdmins = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnforceAllowedIpsSubAdmins", .SkinID = "CheckBox", .Text = "Enforce IPs on sub administrators"}
            Dim placeHolderBans As New Global.SolneZa.SDK.Web.UI.PlaceHolder() With {.ID = "PlaceHolderBans", .Visible = False}
            Dim labelBans As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelBans", .SkinID = "Label", .EnableViewState = False, .Text = "Bans"}
            Dim labelMaxLogins As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelMaxLogins", .SkinID = "Label", .Text = "Max Logins:", .EnableViewState = False}
            Dim numericTextBoxMaxLogins As New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxMaxLogins", .SkinID = "NumericTextBoxUInt", .Value = 0, .ToolTip = "The maximum login attempts before the IP is banned. Set to 0 to disable bans."}
            Dim labelBanTime As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelBanTime", .SkinID = "Label", .Text = "Ban Time:", .EnableViewState = False}
            Dim numericTextBoxBanTime As New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxBanTime", .SkinID = "NumericTextBoxUInt", .Value = 0, .ToolTip = "The ban time in minutes. Set to 0 for a permanent ban."}
            CheckBoxNeverBanAllowedIps = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxNeverBanAllowedIps", .SkinID = "CheckBox", .Text = "Never ban allowed IPs"}
            Dim checkBoxShowLoginAttempts As New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxShowLoginAttempts", .SkinID = "CheckBox", .Text = "Show login attempts message"}
            Dim labelLoginNotifications As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelLoginNotifications", .SkinID = "Label", .EnableViewState = False, .Text = "Login Notifications"}
            CheckBoxLoginNotificationAdmins = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxLoginNotificationAdmins", .SkinID = "CheckBox", .Text = "Send login notifications to admins", .ToolTip = "Send an email notification to admins when login IP is different than the previous."}
            CheckBoxLoginNotificationSubAdmins = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxLoginNotificationSubAdmins", .SkinID = "CheckBox", .Text = "Send login notifications to sub admins", .ToolTip = "Send an email notification to admins when login IP is different than the previous."}
            Dim labelTwoStep As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelTwoStep", .SkinID = "Label", .EnableViewState = False, .Text = "Two-Step Verification"}
            CheckBoxEnforceTwoStepAdmin = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnforceTwoStepAdmin", .SkinID = "CheckBox", .Text = "Enforce two-step verification on administrators"}
            CheckBoxEnforceTwoStepSubAdmin = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnforceTwoStepSubAdmin", .SkinID = "CheckBox", .Text = "Enforce two-step verification on sub administrators"}
            CheckBoxEnforceTwoStepUser = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnforceTwoStepUser", .SkinID = "CheckBox", .Text = "Enforce two-step verification on users"}
            Dim label1 As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "Label1", .SkinID = "Label", .EnableViewState = False, .Text = "Maintenance Mode"}
            CheckBoxMaintenanceModeWeb = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxMaintenanceModeWeb", .SkinID = "CheckBox", .Text = "Enable maintenance mode (web)", .ToolTip = "Prevents users from logging in to the control panel and logs out existing users."}
            CheckBoxMaintenanceModeFtp = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxMaintenanceModeFtp", .SkinID = "CheckBox", .Text = "Enable maintenance mode (FTP)", .ToolTip = "Prevents users from logging in to FTP on all servers."}
            Dim labelMaintenanceMessage As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelMaintenanceMessage", .SkinID = "Label", .Text = "Message:", .EnableViewState = False}
            TextBoxMaintenanceMessage = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxMaintenanceMessage", .SkinID = "TextBox", .ToolTip = "The message shown to the user when the control panel is in maintenance mode."}
            Dim labelMaintenanceRedirectUrl As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelMaintenanceRedirectUrl", .SkinID = "Label", .Text = "Redirect URL:", .EnableViewState = False}
            TextBoxMaintenanceRedirectUrl = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxMaintenanceRedirectUrl", .SkinID = "TextBox", .ToolTip = "The URL where the user is redirected when maintenance mode is enabled."}
            Dim regularExpressionValidatorMaintenanceRedirectUrl As New Global.SolneZa.SDK.Web.UI.RegularExpressionValidator() With {.ID = "RegularExpressionValidatorMaintenanceRedirectUrl", .ControlToValidate = "TextBoxMaintenanceRedirectUrl", .Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic, .ValidationExpression = "(http|https):\/\/(\w+:{0,1}\w*@)?(\S+)(:[0-9]+)?(\/|\/([\w#!:.?+=&%@!\-\/]))?", .ValidationGroup = "Security", .ErrorMessage = "The redirect url is not valid."}
            Dim pageViewDDoSProtection As New Global.Telerik.Web.UI.RadPageView() With {.ID = "PageViewDDoSProtection", .SkinID = "RadPageView"}
            Dim panelDDoSProtection As New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = "PanelDDoSProtection"}
            CheckBoxEnableDDoSProtection = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnableDDoSProtection", .SkinID = "CheckBox", .Text = "Enable DDoS protection", .ToolTip = "Enable basic DDoS protection for the control panel website. Windows firewall/iptables must be enabled."}
            Dim labelMaxAnonRequests As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelMaxAnonRequests", .SkinID = "Label", .Text = "Ban IP After:", .EnableViewState = False}
            NumericTextBoxMaxAnonRequests = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxMaxAnonRequests", .SkinID = "NumericTextBoxUInt", .Value = 30}
            Dim labelEvery As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelEvery", .SkinID = "Label", .Text = " anonymous requests in ", .EnableViewState = False}
            NumericTextBoxMaxAnonRequestsMinutes = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxMaxAnonRequestsMinutes", .SkinID = "NumericTextBoxUInt", .Value = 2}
            Dim label3 As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "Label3", .SkinID = "Label", .Text = " minutes", .EnableViewState = False}
            Dim labelUnderAttack As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelUnderAttack", .SkinID = "Label", .EnableViewState = False, .Text = "Under Attack Mode"}
            Dim labelEnableUnderAttackMode As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelEnableUnderAttackMode", .SkinID = "Label", .Text = "Enable after:", .EnableViewState = False}
            NumericTextBoxEnableUnderAttackMode = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxEnableUnderAttackMode", .SkinID = "NumericTextBoxUInt", .Value = 50, .ToolTip = "Under attack mode is enabled when the total number of anonymous requests per second reaches this value."}
            Dim labelTotalAnonRequests As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelTotalAnonRequests", .SkinID = "Label", .Text = " total anonymous requests per second", .EnableViewState = False}
            Dim labelMaxAnonRequestsAttackMode As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelMaxAnonRequestsAttackMode", .SkinID = "Label", .Text = "Block IP After:", .EnableViewState = False}
            NumericTextBoxMaxAnonRequestsAttackMode = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxMaxAnonRequestsAttackMode", .SkinID = "NumericTextBoxUInt", .Value = 10, .ToolTip = "When under attack mode is enabled the IP is  blocked in firewall after this many anonymous requests."}
            Dim labelTotalAnonRequestsAttackMode As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelTotalAnonRequestsAttackMode", .SkinID = "Label", .Text = " anonymous requests per second", .EnableViewState = False}
            CheckBoxPermaBanAttackMode = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxPermaBanAttackMode", .SkinID = "CheckBox", .Text = "Block the IP permanently", .ToolTip = "If checked the IP is blocked with the firewall permanently. If unchecked the IPs are removed from the firewall 30 minutes after the attack has stopped."}
            Dim labelFirewallHelp As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelFirewallHelp", .EnableViewState = False, .HtmlEncode = False, .Text = "Windows Firewall, Iptables (Ubuntu) or FirewallD (CentOS) should be enabled on your master server.<br/>On Ubuntu the package iptables-persistent is required."}
            AddParsed(Me, panelContainer)
            AddParsed(panelContainer, " <div> ", radTabStripSecurity, TabToolBar1, " </div> <div style=""display:block;""> ", radMultiPageSecurity, " </div> ")
            AddParsed(radTabStripSecurity, " <Tabs> ", " </Tabs> ")
            AddParsed(radMultiPageSecurity, pageViewSecuritySettings, pageViewDDoSProtection)
            AddParsed(pageViewSecuritySettings, panelPageviewContainer)
            AddParsed(panelPageviewContainer,
                " <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table""> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ",
                CheckBoxDecryptablePasswords, " </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ", CheckBoxInvalidPasswordBan,
                " </td> </tr> <tr> <td class=""FieldName"">", labelSslAccess, "</td> <td class=""FieldValue""> ", RadioButtonSslNone, RadioButtonSslLogins,
                RadioButtonSslFull, " </td> </tr> <tr> <td class=""FieldName""> ", labelCaptcha, " </td> <td class=""FieldValue""> ", RadioButtonDisabled,
                RadioButtonEnableBuiltInCaptcha, RadioButtonEnableReCaptcha, " </td> </tr> ", PlaceHolderReCaptcha, " <tr> <td class=""FieldName""> ",
                labelMinPasswordLength, " </td> <td class=""FieldValue""> ", NumericTextBoxMinPasswordLength,
                " </td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td colspan=""2"" align=""center""> ",
                labelRequiredCharacters, " </td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td class=""FieldName""> ",
                labelUpperCaseChars, " </td> <td class=""FieldValue""> ", NumericTextBoxUpperCaseChars, " </td> </tr> <tr> <td class=""FieldName""> ",
                labelNumericChars, " </td> <td class=""FieldValue""> ", NumericTextBoxNumericChars, " </td> </tr> <tr> <td class=""FieldName""> ",
                labelNonAlphaNumericChars, " </td> <td class=""FieldValue""> ", NumericTextBoxNonAlphaNumericChars,
                " </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ", CheckBoxEnforcePasswordRulesAdmins,
                " </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ", CheckBoxEnforcePasswordRulesUsers,
                " </td> </tr> <tr> <td class=""FieldName Top""> ", labelAllowedIps, " </td> <td class=""FieldValue""> ", TextBoxAllowedIps,
                " </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ", CheckBoxEnforceAllowedIpsAdmins,
                " </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ", CheckBoxEnforceAllowedIpsSubAdmins, " </td> </tr> ", placeHolderBans,
                " <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td colspan=""2"" align=""center""> ", labelLoginNotifications,
                " </td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ",
                CheckBoxLoginNotificationAdmins, " </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ", CheckBoxLoginNotificationSubAdmins,
                " </td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td colspan=""2"" align=""center""> ", labelTwoStep,
                " </td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ",
                CheckBoxEnforceTwoStepAdmin, " </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ", CheckBoxEnforceTwoStepSubAdmin,
                " </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ", CheckBoxEnforceTwoStepUser,
                " </td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td colspan=""2"" align=""center""> ", label1,
                " </td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ",
                CheckBoxMaintenanceModeWeb, " </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ", CheckBoxMaintenanceModeFtp,
                " </td> </tr> <tr> <td class=""FieldName"">", labelMaintenanceMessage, "</td> <td class=""FieldValue"">", TextBoxMaintenanceMessage,
                "</td> </tr> <tr> <td class=""FieldName"">", labelMaintenanceRedirectUrl, "</td> <td class=""FieldValue"">", TextBoxMaintenanceRedirectUrl,
                "<div class=""Validator"">", regularExpressionValidatorMaintenanceRedirectUrl,
                "</div></td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> </table> ")
            AddParsed(PlaceHolderReCaptcha, " <tr> <td class=""FieldName""> ", labelReCaptchaPublicKey, " </td> <td class=""FieldValue""> ",
                TextBoxReCaptchaPublicKey, " </td> </tr> <tr> <td class=""FieldName"" valign=""top""> ", labelReCaptchaPrivateKey,
                " </td> <td class=""FieldValue""> ", TextBoxReCaptchaPrivateKey, reCaptchaReminder,
                " </td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> ")
            AddParsed(reCaptchaReminder, labelTeamSpeak3Reminder)
            AddParsed(labelTeamSpeak3Reminder,
                "Register your website at <a href='https://www.google.com/recaptcha' target='_blank'>https://www.google.com/recaptcha</a>")
            AddParsed(placeHolderBans, " <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td colspan=""2"" align=""center""> ", labelBans,
                " </td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td class=""FieldName""> ", labelMaxLogins,
                " </td> <td class=""FieldValue""> ", numericTextBoxMaxLogins, " </td> </tr> <tr> <td class=""FieldName""> ", labelBanTime,
                " </td> <td class=""FieldValue""> ", numericTextBoxBanTime, " </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ",
                CheckBoxNeverBanAllowedIps, " </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ", checkBoxShowLoginAttempts, " </td> </tr> ")
            AddParsed(pageViewDDoSProtection, panelDDoSProtection)
            AddParsed(panelDDoSProtection,
                " <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table""> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ",
                CheckBoxEnableDDoSProtection, " </td> </tr> <tr> <td class=""FieldName""> ", labelMaxAnonRequests, " </td> <td class=""FieldValue""> ",
                NumericTextBoxMaxAnonRequests, labelEvery, NumericTextBoxMaxAnonRequestsMinutes, label3,
                " </td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td colspan=""2"" align=""center""> ", labelUnderAttack,
                " </td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td class=""FieldName""> ", labelEnableUnderAttackMode,
                " </td> <td class=""FieldValue""> ", NumericTextBoxEnableUnderAttackMode, labelTotalAnonRequests, " </td> </tr> <tr> <td class=""FieldName""> ",
                labelMaxAnonRequestsAttackMode, " </td> <td class=""FieldValue""> ", NumericTextBoxMaxAnonRequestsAttackMode, labelTotalAnonRequestsAttackMode,
                " </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""> ", CheckBoxPermaBanAttackMode,
                " </td> </tr> <tr> <td></td> <td> <div class=""StaticValidator"" style=""padding-top:5px;"">", labelFirewallHelp,
                "</div> </td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> </table> ")
        End Sub

    End Class
End Namespace
