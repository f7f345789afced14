<%@ Control Language="VB" AutoEventWireup="false" Inherits="Web.Base.UserDetails" DynamicTabsType="UserDetails" DynamicTabsTabStrip="RadTabStripUserDetails" %>
<tc:RadAjaxManagerProxy ID="RadAjaxManager1" runat="server">
    <AjaxSettings>
        <tc:AjaxSetting AjaxControlID="DropDownListUserType">
            <UpdatedControls>
                <tc:AjaxUpdatedControl ControlID="RadMultiPageUserDetails" />
            </UpdatedControls>
        </tc:AjaxSetting>
    </AjaxSettings>
</tc:RadAjaxManagerProxy>
<tc:Panel ID="PanelContainer" SkinID="Panel" runat="server" IsHeaderContainer="true">
    <div>
        <tc:RadTabStrip ID="RadTabStripUserDetails" SkinID="RadTabStrip" MultiPageID="RadMultiPageUserDetails" runat="server" SelectedIndex="0">
            <Tabs>
                <tc:RadTab ID="TabUserInfo" Text="User Information" PageViewID="PageViewUserInformation" runat="server">
                </tc:RadTab>
                <tc:RadTab ID="TabProfile" PageViewID="PageViewProfile" Text="Profile" runat="server" Selected="true">
                </tc:RadTab>
            </Tabs>
        </tc:RadTabStrip>
        <Base:TabToolBar ID="TabToolBar1" runat="server"></Base:TabToolBar>
    </div>
    
    <tc:RadMultiPage ID="RadMultiPageUserDetails" SkinID="RadMultiPage" runat="server" SelectedIndex="1">
        <tc:RadPageView ID="PageViewUserInformation" SkinID="RadPageView" runat="server" Selected="true">
            <table border="0" cellpadding="0" cellspacing="0" class="Table">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr id="TRParentUser" runat="server">
                    <td class="FieldName">
                        <tc:Label ID="LabelOwnerId" SkinID="Label" runat="server" Text="Parent User:" EnableViewState="False"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:Panel ID="PanelOwnerId" runat="server">
                            <tc:Label ID="LabelOwnerIdDisplay" SkinID="Label" Visible="false" runat="server"></tc:Label>
                            <tc:HyperLink ID="HyperLinkOwnerIdDisplay" SkinID="HyperLink" Visible="false" runat="server" ToolTip="The id of this user's parent. The parent user has full control over its children."></tc:HyperLink></tc:Panel>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label ID="LabelUserName" SkinID="Label" runat="server" Text="User Name:" EnableViewState="False"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBoxLabel ID="TextBoxLabelUserName" runat="server" LabelSkinID="Label" TextBoxSkinID="TextBox" MaxLength="25" EnableTheming="False" ToolTip="The id used to identify the user.  Should consist of alfanumerical characters only.">
                        </tc:TextBoxLabel>
                        <div class="Validator">
                            <tc:RequiredFieldValidator ID="RequiredFieldValidatorUserName" runat="server" Display="Dynamic" ControlToValidate="TextBoxLabelUserName" ValidationGroup="User" ErrorMessage="" SetFocusOnError="true">
                            </tc:RequiredFieldValidator>
                        </div>
                    </td>
                </tr>
                <tr id="TRUserType" runat="server">
                    <td class="FieldName">
                        <tc:Label ID="LabelUserType" SkinID="Label" runat="server" Text="User Type:" EnableViewState="False"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:Panel ID="PanelUserType" runat="server">
                            <tc:DropDownList ID="DropDownListUserType" SkinID="DropDownList" runat="server" AutoPostBack="true" EnumType="SolneZa.SDK.Resources.Objects.UserType" EnumAssembly="SolneZa.SDK" ToolTip="Users can be administrators, sub administrators and users depending on the parent's permissions.">
                            </tc:DropDownList>
                            <tc:Label ID="LabelUserTypeDisplay" SkinID="Label" Visible="false" runat="server" ToolTip="Users can be administrators, sub administrators and users depending on the parent's permissions."></tc:Label>
                    </tc:Panel>
                    </td>
                </tr>
                <tr id="TRRole" runat="server">
                    <td class="FieldName">
                        <tc:Label ID="LabelRole" SkinID="Label" runat="server" Text="Role:" EnableViewState="False"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:DropDownList ID="DropDownListRole" SkinID="DropDownList" runat="server" ToolTip="The role determines what the user has access to. The roles shown depend on the user type selected.">
                        </tc:DropDownList>
                        <div class="Validator">
                            <tc:RequiredFieldValidator ID="RequiredFieldValidatorDropDownListRole" runat="server" Display="Dynamic" ControlToValidate="DropDownListRole" ValidationGroup="User" ErrorMessage="The role is required." SetFocusOnError="true">
                            </tc:RequiredFieldValidator>
                        </div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label ID="LabelPassword" SkinID="Label" runat="server" Text="Password:" EnableViewState="False"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox ID="TextBoxPassword" SkinID="TextBox" runat="server" TextMode="Password" MaxLength="50" ToolTip="The password used to login in to the control panel and to the integrated FTP server.">
                        </tc:TextBox>
                        <div class="Validator">
                            <tc:RequiredFieldValidator ID="RequiredFieldValidatorPassword" runat="server" Display="Dynamic" ControlToValidate="TextBoxPassword" ValidationGroup="User" ErrorMessage="" SetFocusOnError="true">
                            </tc:RequiredFieldValidator>
                        </div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label ID="LabelStatus" SkinID="Label" runat="server" Text="Status:" EnableViewState="False"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:DropDownList ID="DropDownListStatus" SkinID="DropDownList" runat="server" EnumType="SolneZa.SDK.Resources.Objects.UserStatus" EnumAssembly="SolneZa.SDK" ToolTip="Suspended users can't log in to the control panel or integrated FTP server.">
                        </tc:DropDownList>
                    </td>
                </tr>
                <tr id="TRBillingId" runat="server">
                    <td class="FieldName">
                        <tc:Label ID="LabelBillingId" SkinID="Label" runat="server" Text="Billing Id:" EnableViewState="False"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox ID="TextBoxBillingId" SkinID="TextBox" runat="server" MaxLength="200" ToolTip="The user's id in your billing software.">
                        </tc:TextBox>
                    </td>
                </tr>
                <tr id="TRBillingStatus" runat="server">
                    <td class="FieldName">
                        <tc:Label ID="LabelBillingStatus" SkinID="Label" runat="server" Text="Billing Status:" EnableViewState="False"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:DropDownList ID="DropDownListBillingStatus" SkinID="DropDownList" runat="server" EnumType="SolneZa.SDK.Resources.Objects.BillingStatus" EnumAssembly="SolneZa.SDK" ToolTip="The user's status in your billing software.">
                        </tc:DropDownList>
                    </td>
                </tr>
                <tr id="TRApiKey" visible="false" runat="server">
                    <td class="FieldName">
                        <tc:Label ID="LabelApiKey" SkinID="Label" runat="server" Text="API Key:" EnableViewState="False"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox ID="TextBoxApiKey" SkinID="TextBox" runat="server" onfocus="this.select();" ReadOnly="true" TextMode="MultiLine" ToolTip="Key used to login to the REST API. <b>Make a backup of your key. This is the only time it will be displayed.</b>">
                        </tc:TextBox>
                        <tc:LinkButton ID="LinkButtonGenerate" SkinID="LinkButton" runat="server" AvailableInDemoMode="false" Text="[ Generate ]"></tc:LinkButton>
                        <tc:LinkButton ID="LinkButtonClear" SkinID="LinkButton" runat="server" AvailableInDemoMode="false" Text="[ Disable ]"></tc:LinkButton>
                    </td>
                </tr>
                <tr id="TRDemoMode" runat="server">
                    <td class="FieldName">
                    </td>
                    <td class="FieldValue">
                        <tc:CheckBox ID="CheckBoxDemoMode" SkinID="CheckBox" runat="server" Text="Demo mode" ToolTip="Enable demo mode for this user." />
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label ID="LabelLastLogin" SkinID="Label" runat="server" Text="Last Login:" EnableViewState="False"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:Panel ID="PanelLastLogin" runat="server">
                            <tc:Label ID="LabelLastLoginDisplay" SkinID="Label" runat="server" Visible="false" ToolTip="The last time this user logged in to the control panel."></tc:Label>
                        </tc:Panel>
                    </td>
                </tr>
                <Base:RecordInformation ID="RecordInformation1" runat="server" />
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
            </table>
        </tc:RadPageView>
        <tc:RadPageView ID="PageViewProfile" SkinID="RadPageView" runat="server">
            <table border="0" cellpadding="0" cellspacing="0" class="Table">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label ID="LabelFirstName" SkinID="Label" runat="server" Text="First Name:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBoxLabel ID="TextBoxFirstName" runat="server" LabelSkinID="Label" TextBoxSkinID="TextBox" MaxLength="100">
                        </tc:TextBoxLabel>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label ID="LabelLastName" SkinID="Label" runat="server" Text="Last Name:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBoxLabel ID="TextBoxLastName" runat="server" LabelSkinID="Label" TextBoxSkinID="TextBox" MaxLength="100">
                        </tc:TextBoxLabel>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label ID="LabelAddress" SkinID="Label" runat="server" Text="Address:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBoxLabel ID="TextBoxAddress1" runat="server" LabelSkinID="Label" TextBoxSkinID="TextBox" MaxLength="255">
                        </tc:TextBoxLabel>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                    </td>
                    <td class="FieldValue">
                        <tc:TextBoxLabel ID="TextBoxAddress2" runat="server" LabelSkinID="Label" TextBoxSkinID="TextBox" MaxLength="255">
                        </tc:TextBoxLabel>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                    </td>
                    <td class="FieldValue">
                        <tc:TextBoxLabel ID="TextBoxAddress3" runat="server" LabelSkinID="Label" TextBoxSkinID="TextBox" MaxLength="255">
                        </tc:TextBoxLabel>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label ID="LabelCity" SkinID="Label" runat="server" Text="City:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBoxLabel ID="TextBoxCity" runat="server" LabelSkinID="Label" TextBoxSkinID="TextBox" MaxLength="50">
                        </tc:TextBoxLabel>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label ID="LabelState" SkinID="Label" runat="server" Text="State:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBoxLabel ID="TextBoxState" runat="server" LabelSkinID="Label" TextBoxSkinID="TextBox" MaxLength="50">
                        </tc:TextBoxLabel>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label ID="LabelCountry" SkinID="Label" runat="server" Text="Country:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:DropDownList ID="DropDownListCountry" SkinID="DropDownList" runat="server" DataValueField="country_id" DataTextField="display_name">
                        </tc:DropDownList>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label ID="LabelZipCode" SkinID="Label" runat="server" Text="Zip Code:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBoxLabel ID="TextBoxZipCode" runat="server" LabelSkinID="Label" TextBoxSkinID="TextBox" MaxLength="14">
                        </tc:TextBoxLabel>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label ID="LabelHomePhone" SkinID="Label" runat="server" Text="Home Phone:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBoxLabel ID="TextBoxHomePhone" runat="server" LabelSkinID="Label" TextBoxSkinID="TextBox" MaxLength="25">
                        </tc:TextBoxLabel>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label ID="LabelMobilePhone" SkinID="Label" runat="server" Text="Mobile Phone:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBoxLabel ID="TextBoxMobilePhone" runat="server" LabelSkinID="Label" TextBoxSkinID="TextBox" MaxLength="25">
                        </tc:TextBoxLabel>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label ID="LabelPrimaryEmail" SkinID="Label" runat="server" Text="Primary Email:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBoxLabel ID="TextBoxPrimaryEmail" runat="server" LabelSkinID="Label" TextBoxSkinID="TextBox" MaxLength="100">
                        </tc:TextBoxLabel>
                        <div class="Validator"><tc:RegularExpressionValidator ID="RegularExpressionValidatorEmail1Valid" runat="server" Display="Dynamic" ErrorMessage="The e-mail address is not valid." ValidationExpression="^[\w\.\-\+]+@[a-zA-Z0-9\-]+(\.[a-zA-Z0-9\-]{1,})*(\.[a-zA-Z]{2,10}){1,2}$" ControlToValidate="TextBoxPrimaryEmail" ValidationGroup="User" SetFocusOnError="true"></tc:RegularExpressionValidator></div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label ID="LabelSecondaryEmail" SkinID="Label" runat="server" Text="Secondary Email:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBoxLabel ID="TextBoxSecondaryEmail" runat="server" LabelSkinID="Label" MaxLength="100" TextBoxSkinID="TextBox">
                        </tc:TextBoxLabel>
                        <div class="Validator"><tc:RegularExpressionValidator ID="RegularExpressionValidatorEmail2Valid" runat="server" Display="Dynamic" ErrorMessage="The e-mail address is not valid." ValidationExpression="^[\w\.\-\+]+@[a-zA-Z0-9\-]+(\.[a-zA-Z0-9\-]{1,})*(\.[a-zA-Z]{2,10}){1,2}$" ControlToValidate="TextBoxSecondaryEmail" ValidationGroup="User" SetFocusOnError="true"></tc:RegularExpressionValidator></div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label ID="LabelTimeZone" SkinID="Label" runat="server" EnableViewState="False" Text="Time Zone:"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:DropDownList ID="DropDownListTimeZone" SkinID="DropDownList" runat="server" DataTextField="DisplayName" DataValueField="Id">
                            <asp:ListItem></asp:ListItem>
                        </tc:DropDownList>
                    </td>
                </tr>
                <tr visible="false" id="TRLastLoginProfile" runat="server">
                    <td class="FieldName">
                        <tc:Label ID="LabelLastLoginProfile" SkinID="Label" runat="server" Text="Last Login:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:Label ID="LabelLastLoginProfileDisplay" SkinID="Label" runat="server" ToolTip="The last time you logged in to the control panel."></tc:Label>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
            </table>
        </tc:RadPageView>
    </tc:RadMultiPage>
    
</tc:Panel>
