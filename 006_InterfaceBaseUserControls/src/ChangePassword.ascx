<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="ChangePassword.ascx.vb" Inherits="Web.Base.ChangePassword1" %>
<%@ Register Src="TabToolBar.ascx" TagName="TabToolBar" TagPrefix="tw" %>
<%@ Register Assembly="Telerik.Web.UI" Namespace="Telerik.Web.UI" TagPrefix="telerik" %>
<sdk:Panel ID="PanelContainer" SkinID="Panel" IsHeaderContainer="True" runat="server">
<div>
    <telerik:RadTabStrip ID="RadTabStripChangePasswordDetails" SkinID="RadTabStrip" MultiPageID="RadMultiPageChangePasswordDetails" SelectedIndex="0" runat="server">
        <Tabs>
            <telerik:RadTab ID="TabChangePasswordInfo" Text="Change Password" PageViewID="PageViewChangePasswordInformation" runat="server" />
            <telerik:RadTab ID="TabTwoStep" Text="Two-Step Verification" PageViewID="PageViewChangeTwoStepVerification" runat="server" />
        </Tabs>
    </telerik:RadTabStrip>
</div>
<div style="display:block;">
<telerik:RadMultiPage ID="RadMultiPageChangePasswordDetails" SkinID="RadMultiPage" SelectedIndex="0" runat="server">
        <telerik:RadPageView ID="PageViewChangePasswordInformation" SkinID="RadPageView" Selected="True" runat="server">
            <tw:TabToolBar ID="TabToolBar1" runat="server" />
            <sdk:Panel ID="PanelChangePassword" runat="server">
            <table cellspacing="0" cellpadding="0" border="0" class="Table">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <sdk:Label ID="LabelCurrentPassword" SkinID="Label" Text="Current Password:" EnableViewState="False" runat="server" />
                    </td>
                    <td class="FieldValue">
                        <sdk:TextBox ID="TextBoxCurrentPassword" SkinID="TextBox" ToolTip="Enter your current password." TextMode="Password" runat="server" />
                        <div class="Validator"><sdk:RequiredFieldValidator ID="RequiredFieldValidatorCurrentPassword" Display="Dynamic" ControlToValidate="TextBoxCurrentPassword" ValidationGroup="ChangePassword" ErrorMessage="Your current password is required." SetFocusOnError="True" runat="server" /></div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <sdk:Label ID="LabelNewPassword" SkinID="Label" Text="New Password:" EnableViewState="False" runat="server" />
                    </td>
                    <td class="FieldValue">
                        <sdk:TextBox ID="TextBoxNewPassword" SkinID="TextBox" ToolTip="Enter your new password." TextMode="Password" runat="server" />
                        <div class="Validator"><sdk:RequiredFieldValidator ID="RequiredFieldValidatorNewPassword" Display="Dynamic" ControlToValidate="TextBoxNewPassword" ValidationGroup="ChangePassword" ErrorMessage="Your new password is required." SetFocusOnError="True" runat="server" /></div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <sdk:Label ID="LabelVerifyPassword" SkinID="Label" Text="Verify Password:" EnableViewState="False" runat="server" />
                    </td>
                    <td class="FieldValue">
                        <sdk:TextBox ID="TextBoxVerifyPassword" SkinID="TextBox" ToolTip="Verify your new password." TextMode="Password" runat="server" />
                        <div class="Validator">
                            <sdk:RequiredFieldValidator ID="RequiredFieldValidatorVerifyPassword" Display="Dynamic" ControlToValidate="TextBoxVerifyPassword" ValidationGroup="ChangePassword" ErrorMessage="Verify your new password." SetFocusOnError="True" runat="server" />
                            <sdk:CompareValidator ID="CompareValidatorVerifyPassword" Display="Dynamic" ControlToValidate="TextBoxVerifyPassword" ControlToCompare="TextBoxNewPassword" ValidationGroup="ChangePassword" ErrorMessage="Both passwords should be identical." Operator="Equal" SetFocusOnError="True" runat="server" />
                        </div>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
            </table>
            </sdk:Panel>
        </telerik:RadPageView>
        <telerik:RadPageView ID="PageViewChangeTwoStepVerification" SkinID="RadPageView" runat="server">
            <tw:TabToolBar ID="TabToolBar2" runat="server" />
            <sdk:Panel ID="PanelTwoStep" runat="server">
            <table cellspacing="0" cellpadding="0" border="0" class="Table">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                    </td>
                    <td class="FieldValue">
                        <sdk:CheckBox ID="CheckBoxEnableTwoStep" SkinID="CheckBox" Text="Enable two-step verification" AutoPostBack="True" runat="server" />
                    </td>
                </tr>
<sdk:PlaceHolder ID="PlaceHolderAuthenticationKey" runat="server">
                <tr>
                    <td class="FieldName">
                    </td>
                    <td class="FieldValue">
                        <sdk:CheckBox ID="CheckBoxEnableTwoStepFtp" SkinID="CheckBox" Text="Enable two-step verification for FTP connections" runat="server" />
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                    </td>
                    <td class="FieldValue">
                        <sdk:CheckBox ID="CheckBoxTwoStepFtpSkipIfKnown" SkinID="CheckBox" Text="Disable two-step for FTP if IP was used to log in to the control panel" ToolTip="Disables two-step verification for FTP if the IP matches the one used to log in to the control panel." runat="server" />
                        <div class="StaticValidator"><sdk:Label ID="LabelTwoStepFtpHelp" EnableViewState="False" Text="To log in to the FTP server set the password in your FTP client to: <b>YourPassword#GeneratedToken</b>" HtmlEncode="False" runat="server" /></div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <sdk:Label ID="LabelKey" SkinID="Label" Text="Verification Key:" EnableViewState="False" runat="server" />
                    </td>
                    <td class="FieldValue">
                        <sdk:Label ID="LabelKeyDisplay" SkinID="Label" Text="" runat="server" />
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                    </td>
                    <td class="FieldValue">
                        <p style="margin-top: 5px; margin-bottom: 5px;"><sdk:Image ID="ImageBarcode" runat="server" /></p>
                        <div class="StaticValidator"><sdk:Label ID="LabelVerificationKeyHelp" EnableViewState="False" Text="Use the verification key or scan the QR-Code with <b>Google Authenticator</b> or other OTP software/hardware." HtmlEncode="False" runat="server" /></div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <sdk:Label ID="LabelVerifyToken" SkinID="Label" Text="Generated Token:" EnableViewState="False" runat="server" />
                    </td>
                    <td class="FieldValue">
                        <sdk:TextBox ID="TextBoxVerifyToken" SkinID="TextBox" ToolTip="Enter the generated token to confirm that your authentication software is configured correctly." runat="server" />
                    </td>
                </tr>
</sdk:PlaceHolder>
            </table>
            </sdk:Panel>
        </telerik:RadPageView>
    </telerik:RadMultiPage>
</div>
</sdk:Panel>
