<%@ Control Language="VB" AutoEventWireup="false" CodeBehind="SecuritySettings.ascx.vb" Inherits="Web.Base.SecuritySettings1" %>
<%@ Register TagPrefix="solneza" Namespace="SolneZa.SDK.Web.UI" Assembly="SolneZa.SDK.Web" %>
<%@ Register TagPrefix="telerik" Namespace="Telerik.Web.UI" Assembly="Telerik.Web.UI" %>
<%@ Register TagPrefix="solneza" TagName="tabtoolbar" Src="~/Interface/Base/UserControls/TabToolBar.ascx" %><solneza:Panel ID="PanelContainer" runat="server" SkinID="Panel" IsHeaderContainer="true">
<div>
    <telerik:RadTabStrip ID="RadTabStripSecurity" runat="server" SkinID="RadTabStrip" MultiPageID="RadMultiPageSecurity"
        SelectedIndex="0">
        <Tabs>
            <telerik:RadTab ID="TabSecuritySettings" runat="server" Selected="true" PageViewID="PageViewSecuritySettings"
                Text="Security Settings">
            </telerik:RadTab>
            <telerik:RadTab ID="RadTabDDoSProtection" runat="server" PageViewID="PageViewDDoSProtection" Text="Control Panel DDoS Protection">
            </telerik:RadTab>
        </Tabs>
    </telerik:RadTabStrip>
    <solneza:tabtoolbar ID="TabToolBar1" runat="server" />
</div>
<div style="display:block;">
    <telerik:RadMultiPage ID="RadMultiPageSecurity" runat="server" SkinID="RadMultiPage" SelectedIndex="0">
        <telerik:RadPageView ID="PageViewSecuritySettings" runat="server" SkinID="RadPageView" Selected="True">
            <solneza:Panel ID="PanelPageviewContainer" runat="server">
            <table cellspacing="0" cellpadding="0" border="0" class="Table">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"></td>
                    <td class="FieldValue">
                        <solneza:CheckBox ID="CheckBoxDecryptablePasswords" runat="server" SkinID="CheckBox" Text="Enable decryptable passwords" ToolTip="If disabled, only a salted hash of the password is saved." />
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"></td>
                    <td class="FieldValue">
                        <solneza:CheckBox ID="CheckBoxInvalidPasswordBan" runat="server" SkinID="CheckBox" Text="Ban IP after too many login attempts" ToolTip="The IP is banned for 5 minutes after 5 invalid logins ." />
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"><solneza:Label ID="LabelSslAccess" runat="server" SkinID="Label" Text="SSL Access:" EnableViewState="False" /></td>
                    <td class="FieldValue">
                        <solneza:RadioButton ID="RadioButtonSslNone" runat="server" SkinID="RadioButton" GroupName="SslAccess" Text="Disabled" />
                        <solneza:RadioButton ID="RadioButtonSslLogins" runat="server" SkinID="RadioButton" GroupName="SslAccess" Text="Secure logins" ToolTip="Forces users to login securely. On Linux this will work only if you uncommented the secure web port in solneza-config." />
                        <solneza:RadioButton ID="RadioButtonSslFull" runat="server" SkinID="RadioButton" GroupName="SslAccess" Text="All pages" ToolTip="Forces users to view all pages securely. On Linux this will work only if you uncommented the secure web port in solneza-config." />
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <solneza:Label ID="LabelCaptcha" runat="server" SkinID="Label" Text="Captcha:" EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:RadioButton ID="RadioButtonDisabled" runat="server" SkinID="RadioButton" Text="Disabled" ToolTip="Disable captcha at login and password recovery." GroupName="Captcha" Checked="True" AutoPostBack="True" />
                        <solneza:RadioButton ID="RadioButtonEnableBuiltInCaptcha" runat="server" SkinID="RadioButton" Text="Built-in captcha" ToolTip="Enable the default captcha at login and password recovery. on Linux the msttcorefonts package is required." GroupName="Captcha" AutoPostBack="True" />
                        <solneza:RadioButton ID="RadioButtonEnableReCaptcha" runat="server" SkinID="RadioButton" Text="ReCaptcha" ToolTip="Enable recaptcha at login and password recovery." GroupName="Captcha" AutoPostBack="True" />
                    </td>
                </tr>
                <solneza:PlaceHolder ID="PlaceHolderReCaptcha" runat="server" Visible="false">
                <tr>
                    <td class="FieldName">
                        <solneza:Label ID="LabelReCaptchaPublicKey" runat="server" SkinID="Label" Text="Site Key:"
                            EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:TextBox ID="TextBoxReCaptchaPublicKey" SkinID="TextBox" runat="server" MaxLength="50"></solneza:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName" valign="top">
                        <solneza:Label ID="LabelReCaptchaPrivateKey" runat="server" SkinID="Label" Text="Private Key:"
                            EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:TextBox ID="TextBoxReCaptchaPrivateKey" SkinID="TextBox" runat="server" MaxLength="50"></solneza:TextBox><div class="StaticValidator" id="ReCaptchaReminder" runat="server"><solneza:Label ID="LabelTeamSpeak3Reminder" runat="server" EnableViewState="false" HtmlEncode="false">Register your website at <a href='https://www.google.com/recaptcha' target='_blank'>https://www.google.com/recaptcha</a></solneza:Label></div>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                </solneza:PlaceHolder>
                <tr>
                    <td class="FieldName">
                        <solneza:Label ID="LabelMinPasswordLength" runat="server" SkinID="Label" Text="Min Password Length:" EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:NumericTextBox ID="NumericTextBoxMinPasswordLength" runat="server" SkinID="NumericTextBoxUInt" Value="1">
                        </solneza:NumericTextBox>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td colspan="2" align="center">
                        <solneza:Label ID="LabelRequiredCharacters" runat="server" SkinID="Label" EnableViewState="False"
                            Text="Required Characters"></solneza:Label>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <solneza:Label ID="LabelUpperCaseChars" runat="server" SkinID="Label" Text="Uppercase:" EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:NumericTextBox ID="NumericTextBoxUpperCaseChars" runat="server" SkinID="NumericTextBoxUInt" Value="0">
                        </solneza:NumericTextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <solneza:Label ID="LabelNumericChars" runat="server" SkinID="Label" Text="Numeric:" EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:NumericTextBox ID="NumericTextBoxNumericChars" runat="server" SkinID="NumericTextBoxUInt" Value="0">
                        </solneza:NumericTextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <solneza:Label ID="LabelNonAlphaNumericChars" runat="server" SkinID="Label" Text="Non-Alphanumeric:" EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:NumericTextBox ID="NumericTextBoxNonAlphaNumericChars" runat="server" SkinID="NumericTextBoxUInt" Value="0">
                        </solneza:NumericTextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"></td>
                    <td class="FieldValue">
                        <solneza:CheckBox ID="CheckBoxEnforcePasswordRulesAdmins" runat="server" SkinID="CheckBox" Text="Enforce password rules on administrators and sub administrators" />
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"></td>
                    <td class="FieldValue">
                        <solneza:CheckBox ID="CheckBoxEnforcePasswordRulesUsers" runat="server" SkinID="CheckBox" Text="Enforce password rules on users" />
                    </td>
                </tr>
                <tr>
                    <td class="FieldName Top">
                        <solneza:Label ID="LabelAllowedIps" runat="server" SkinID="Label" Text="Allowed IPs and Hostnames:" EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:TextBox ID="TextBoxAllowedIps" runat="server" SkinID="TextArea" TextMode="MultiLine" ToolTip="Enter one IP or hostname per line. If you are locked out you can log in using the master server's browser or enter the command 'reset-allowed-ips' in the monitor console. Wildcards are supported. For example: 1.2.3.*">
                        </solneza:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"></td>
                    <td class="FieldValue">
                        <solneza:CheckBox ID="CheckBoxEnforceAllowedIpsAdmins" runat="server" SkinID="CheckBox" Text="Enforce IPs on administrators" />
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"></td>
                    <td class="FieldValue">
                        <solneza:CheckBox ID="CheckBoxEnforceAllowedIpsSubAdmins" runat="server" SkinID="CheckBox" Text="Enforce IPs on sub administrators" />
                    </td>
                </tr>
<solneza:PlaceHolder ID="PlaceHolderBans" runat="server" Visible="false">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td colspan="2" align="center">
                        <solneza:Label ID="LabelBans" runat="server" SkinID="Label" EnableViewState="False" Text="Bans"></solneza:Label>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <solneza:Label ID="LabelMaxLogins" runat="server" SkinID="Label" Text="Max Logins:" EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:NumericTextBox ID="NumericTextBoxMaxLogins" runat="server" SkinID="NumericTextBoxUInt" Value="0" ToolTip="The maximum login attempts before the IP is banned. Set to 0 to disable bans.">
                        </solneza:NumericTextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <solneza:Label ID="LabelBanTime" runat="server" SkinID="Label" Text="Ban Time:" EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:NumericTextBox ID="NumericTextBoxBanTime" runat="server" SkinID="NumericTextBoxUInt" Value="0" ToolTip="The ban time in minutes. Set to 0 for a permanent ban.">
                        </solneza:NumericTextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"></td>
                    <td class="FieldValue">
                        <solneza:CheckBox ID="CheckBoxNeverBanAllowedIps" runat="server" SkinID="CheckBox" Text="Never ban allowed IPs" />
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"></td>
                    <td class="FieldValue">
                        <solneza:CheckBox ID="CheckBoxShowLoginAttempts" runat="server" SkinID="CheckBox" Text="Show login attempts message" />
                    </td>
                </tr>
</solneza:PlaceHolder>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td colspan="2" align="center">
                        <solneza:Label ID="LabelLoginNotifications" runat="server" SkinID="Label" EnableViewState="False" Text="Login Notifications"></solneza:Label>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"></td>
                    <td class="FieldValue">
                        <solneza:CheckBox ID="CheckBoxLoginNotificationAdmins" runat="server" SkinID="CheckBox" Text="Send login notifications to admins" ToolTip="Send an email notification to admins when login IP is different than the previous."></solneza:CheckBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"></td>
                    <td class="FieldValue">
                        <solneza:CheckBox ID="CheckBoxLoginNotificationSubAdmins" runat="server" SkinID="CheckBox"
                            Text="Send login notifications to sub admins"
                            ToolTip="Send an email notification to admins when login IP is different than the previous.">
                        </solneza:CheckBox>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td colspan="2" align="center">
                        <solneza:Label ID="LabelTwoStep" runat="server" SkinID="Label" EnableViewState="False" Text="Two-Step Verification"></solneza:Label>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"></td>
                    <td class="FieldValue">
                        <solneza:CheckBox ID="CheckBoxEnforceTwoStepAdmin" runat="server" SkinID="CheckBox" Text="Enforce two-step verification on administrators"></solneza:CheckBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"></td>
                    <td class="FieldValue">
                        <solneza:CheckBox ID="CheckBoxEnforceTwoStepSubAdmin" runat="server" SkinID="CheckBox"
                            Text="Enforce two-step verification on sub administrators">
                        </solneza:CheckBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"></td>
                    <td class="FieldValue">
                        <solneza:CheckBox ID="CheckBoxEnforceTwoStepUser" runat="server" SkinID="CheckBox" Text="Enforce two-step verification on users"></solneza:CheckBox>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td colspan="2" align="center">
                        <solneza:Label ID="Label1" runat="server" SkinID="Label" EnableViewState="False" Text="Maintenance Mode"></solneza:Label>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"></td>
                    <td class="FieldValue">
                        <solneza:CheckBox ID="CheckBoxMaintenanceModeWeb" runat="server" SkinID="CheckBox" Text="Enable maintenance mode (web)" ToolTip="Prevents users from logging in to the control panel and logs out existing users." />
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"></td>
                    <td class="FieldValue">
                        <solneza:CheckBox ID="CheckBoxMaintenanceModeFtp" runat="server" SkinID="CheckBox" Text="Enable maintenance mode (FTP)" ToolTip="Prevents users from logging in to FTP on all servers." />
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"><solneza:Label ID="LabelMaintenanceMessage" runat="server" SkinID="Label" Text="Message:"
                            EnableViewState="False">
                        </solneza:Label></td>
                    <td class="FieldValue"><solneza:TextBox ID="TextBoxMaintenanceMessage" runat="server" SkinID="TextBox" ToolTip="The message shown to the user when the control panel is in maintenance mode.">
                         </solneza:TextBox></td>
                </tr>
                <tr>
                    <td class="FieldName"><solneza:Label ID="LabelMaintenanceRedirectUrl" runat="server" SkinID="Label" Text="Redirect URL:"
                            EnableViewState="False">
                        </solneza:Label></td>
                    <td class="FieldValue"><solneza:TextBox ID="TextBoxMaintenanceRedirectUrl" runat="server" SkinID="TextBox" ToolTip="The URL where the user is redirected when maintenance mode is enabled.">
                         </solneza:TextBox><div class="Validator"><solneza:RegularExpressionValidator ID="RegularExpressionValidatorMaintenanceRedirectUrl" runat="server" ControlToValidate="TextBoxMaintenanceRedirectUrl"
                                Display="Dynamic" ValidationExpression="(http|https):\/\/(\w+:{0,1}\w*@)?(\S+)(:[0-9]+)?(\/|\/([\w#!:.?+=&%@!\-\/]))?" ValidationGroup="Security" ErrorMessage="The redirect url is not valid."></solneza:RegularExpressionValidator></div></td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
            </table>
            </solneza:Panel>
        </telerik:RadPageView>
        <telerik:RadPageView ID="PageViewDDoSProtection" runat="server" SkinID="RadPageView">
            <solneza:Panel ID="PanelDDoSProtection" runat="server">
                <table cellspacing="0" cellpadding="0" border="0" class="Table">
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName"></td>
                        <td class="FieldValue">
                            <solneza:CheckBox ID="CheckBoxEnableDDoSProtection" runat="server" SkinID="CheckBox"
                                Text="Enable DDoS protection" 
                                ToolTip="Enable basic DDoS protection for the control panel website. Windows firewall/iptables must be enabled.">
                            </solneza:CheckBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <solneza:Label ID="LabelMaxAnonRequests" runat="server" SkinID="Label" Text="Ban IP After:"
                                EnableViewState="False">
                            </solneza:Label>
                        </td>
                        <td class="FieldValue">
                            <solneza:NumericTextBox ID="NumericTextBoxMaxAnonRequests" runat="server" SkinID="NumericTextBoxUInt" Value="30">
                            </solneza:NumericTextBox><solneza:Label ID="LabelEvery" runat="server" SkinID="Label" Text=" anonymous requests in "
                                EnableViewState="False">
                            </solneza:Label><solneza:NumericTextBox ID="NumericTextBoxMaxAnonRequestsMinutes" runat="server" SkinID="NumericTextBoxUInt" Value="2">
                            </solneza:NumericTextBox><solneza:Label ID="Label3" runat="server" SkinID="Label" Text=" minutes" EnableViewState="False"></solneza:Label>
                        </td>
                    </tr>
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                    <tr>
                        <td colspan="2" align="center">
                            <solneza:Label ID="LabelUnderAttack" runat="server" SkinID="Label" EnableViewState="False"
                                Text="Under Attack Mode"></solneza:Label>
                        </td>
                    </tr>
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <solneza:Label ID="LabelEnableUnderAttackMode" runat="server" SkinID="Label" Text="Enable after:"
                                EnableViewState="False">
                            </solneza:Label>
                        </td>
                        <td class="FieldValue">
                            <solneza:NumericTextBox ID="NumericTextBoxEnableUnderAttackMode" runat="server" SkinID="NumericTextBoxUInt" Value="50"
                                ToolTip="Under attack mode is enabled when the total number of anonymous requests per second reaches this value.">
                            </solneza:NumericTextBox><solneza:Label ID="LabelTotalAnonRequests" runat="server" SkinID="Label" Text=" total anonymous requests per second"
                                EnableViewState="False">
                            </solneza:Label>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <solneza:Label ID="LabelMaxAnonRequestsAttackMode" runat="server" SkinID="Label" Text="Block IP After:"
                                EnableViewState="False">
                            </solneza:Label>
                        </td>
                        <td class="FieldValue">
                            <solneza:NumericTextBox ID="NumericTextBoxMaxAnonRequestsAttackMode" runat="server" SkinID="NumericTextBoxUInt"
                                Value="10" ToolTip="When under attack mode is enabled the IP is  blocked in firewall after this many anonymous requests.">
                            </solneza:NumericTextBox><solneza:Label ID="LabelTotalAnonRequestsAttackMode" runat="server" SkinID="Label" Text=" anonymous requests per second"
                                EnableViewState="False">
                            </solneza:Label>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName"></td>
                        <td class="FieldValue">
                            <solneza:CheckBox ID="CheckBoxPermaBanAttackMode" runat="server" SkinID="CheckBox" Text="Block the IP permanently"
                                ToolTip="If checked the IP is blocked with the firewall permanently. If unchecked the IPs are removed from the firewall 30 minutes after the attack has stopped.">
                            </solneza:CheckBox>
                        </td>
                    </tr>
                    <tr>
                        <td></td>
                        <td>
                            <div class="StaticValidator" style="padding-top:5px;"><solneza:Label ID="LabelFirewallHelp" runat="server" EnableViewState="False" HtmlEncode="false" Text="Windows Firewall, Iptables (Ubuntu) or FirewallD (CentOS) should be enabled on your master server.<br/>On Ubuntu the package iptables-persistent is required."></solneza:Label></div>
                        </td>
                    </tr>
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                </table>
            </solneza:Panel>
        </telerik:RadPageView>
    </telerik:RadMultiPage>
</div>
</solneza:Panel>
