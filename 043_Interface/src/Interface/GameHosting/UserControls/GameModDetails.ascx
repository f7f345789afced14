<%@ Control Language="C#" AutoEventWireup="false" Inherits="Web.GameHosting.GameModDetails" %>
<%@ Register Assembly="Telerik.Web.UI" Namespace="Telerik.Web.UI" TagPrefix="telerik" %>
<%@ Register Assembly="SolneZa.SDK.Web" Namespace="SolneZa.SDK.Web.UI" TagPrefix="tca" %>
<%@ Register Src="~/Interface/Base/UserControls/TabToolBar.ascx" TagName="TabToolBar" TagPrefix="uc1" %>
<%@ Register Src="~/Interface/Base/UserControls/RecordInformation.ascx" TagName="RecordInformation" TagPrefix="uc2" %>
<%@ Register Src="~/Interface/Base/UserControls/Grid/Grid.ascx" TagName="Grid" TagPrefix="uc3" %>
<telerik:RadAjaxManagerProxy ID="RadAjaxManager1" runat="server" />

<tca:Panel ID="PanelContainer" runat="server" SkinID="Panel" IsHeaderContainer="true">
<div>
    <telerik:RadTabStrip ID="RadTabStripModDetails" runat="server" SkinID="RadTabStrip" MultiPageID="RadMultiPageModDetails" SelectedIndex="0" ValidationGroup="Mod">
        <Tabs>
            <telerik:RadTab ID="TabModInfo" runat="server" Text="General Information" PageViewID="PageViewModInformation" />
            <telerik:RadTab ID="TabAddLines" runat="server" Text="Add/Replace Lines" PageViewID="PageViewAddLines" />
            <telerik:RadTab ID="TabRemoveLines" runat="server" Text="Remove Lines" PageViewID="PageViewRemoveLines" />
        </Tabs>
    </telerik:RadTabStrip>
    <uc1:TabToolBar ID="TabToolBar1" runat="server" />
</div>
<div style="display:block;">
<telerik:RadMultiPage ID="RadMultiPageModDetails" runat="server" SkinID="RadMultiPage" SelectedIndex="0">
    <telerik:RadPageView ID="PageViewModInformation" runat="server" SkinID="RadPageView">
    <tca:Panel ID="PanelInfoContainer" runat="server">
        <table cellspacing="0" cellpadding="0" border="0" class="Table">
            <tr>
                <td class="SolneZa_VerticalSpacer" colspan="2">
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <tca:Label ID="LabelModName" runat="server" SkinID="Label" Text="Name:" EnableViewState="false" />
                </td>
                <td class="FieldValue">
                    <tca:TextBox ID="TextBoxModName" runat="server" SkinID="TextBox" MaxLength="100" DefaultFocus="true" ToolTip="This mod's name." />
                    <div class="Validator"><tca:RequiredFieldValidator ID="RequiredFieldValidatorModName" runat="server" Display="Dynamic" ControlToValidate="TextBoxModName" ValidationGroup="Mod" ErrorMessage="The mod name is required." SetFocusOnError="true" /></div>
                </td>
            </tr>
            <tr id="TRImageUrl" runat="server" visible="false">
                <td class="FieldName">
                    <tca:Label ID="LabelImageUrl" runat="server" SkinID="Label" Text="Image Url:" EnableViewState="false" />
                </td>
                <td class="FieldValue">
                    <tca:TextBox ID="TextBoxImageUrl" runat="server" SkinID="TextBox" MaxLength="256" DefaultFocus="true" ToolTip="Set an image for this mod." />
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <tca:Label ID="LabelModGroup" runat="server" SkinID="Label" Text="Group Name:" EnableViewState="false" />
                </td>
                <td class="FieldValue">
                    <tca:TextBox ID="TextBoxModGroup" runat="server" SkinID="TextBox" MaxLength="100" ToolTip="If you want to group mods, enter the name of the group." />
                </td>
            </tr>
            <tr>
                <td class="FieldName" valign="top">
                    <tca:Label ID="LabelComments" runat="server" SkinID="Label" EnableViewState="false" Text="Comments:" />
                </td>
                <td class="FieldValue">
                    <tca:TextBox ID="TextBoxComments" runat="server" SkinID="TextAreaWrap" TextMode="MultiLine" ToolTip="Comments for this mod." />
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <tca:Label ID="LabelIncrementalVersion" runat="server" SkinID="Label" EnableViewState="false" Text="Incremental Version:" />
                </td>
                <td class="FieldValue">
                    <tca:NumericTextBox ID="NumericTextBoxIncrementalVersion" runat="server" SkinID="NumericTextBoxMaxInt" ToolTip="You should increase this value every time the mod is updated with new files. If the mod is already installed the user will see the option to update.<br/>The file will be extracted to the specified path. If the mod does not have a script for the update event it will execute uninstall then install scripts." />
                </td>
            </tr>
            <tr>
                <td class="FieldName" valign="top">
                    <tca:Label ID="LabelInstallMessage" runat="server" SkinID="Label" EnableViewState="false" Text="Install Message:" />
                </td>
                <td class="FieldValue">
                    <tca:TextBox ID="TextBoxInstallMessage" runat="server" SkinID="TextAreaWrap" TextMode="MultiLine" ToolTip="Message shown to the user when the mod is installed. HTML is supported." />
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <tca:Label ID="LabelHomePage" runat="server" SkinID="Label" Text="Homepage Url:" EnableViewState="false" />
                </td>
                <td class="FieldValue">
                    <tca:TextBox ID="TextBoxHomePage" runat="server" SkinID="TextBox" MaxLength="255" ToolTip="This mod's homepage url." />
                    <div class="Validator"><tca:RegularExpressionValidator ID="RegularExpressionValidatorHomePage" runat="server" ControlToValidate="TextBoxHomePage" Display="Dynamic" ValidationExpression="(ftp|http|https):\/\/(\w+:{0,1}\w*@)?(\S+)(:[0-9]+)?(\/|\/([\w#!:.?+=&%@!\-\/]))?" ValidationGroup="Mod" ErrorMessage="The homepage url is not valid." /></div>
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <tca:Label ID="LabelHelp" runat="server" SkinID="Label" Text="Help Url:" EnableViewState="false" />
                </td>
                <td class="FieldValue">
                    <tca:TextBox ID="TextBoxHelp" runat="server" SkinID="TextBox" MaxLength="255" ToolTip="This mod's help url." />
                    <div class="Validator"><tca:RegularExpressionValidator ID="RegularExpressionValidatorHelp" runat="server" ControlToValidate="TextBoxHelp" Display="Dynamic" ValidationExpression="(ftp|http|https):\/\/(\w+:{0,1}\w*@)?(\S+)(:[0-9]+)?(\/|\/([\w#!:.?+=&%@!\-\/]))?" ValidationGroup="Mod" ErrorMessage="The help url is not valid." /></div>
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <tca:Label ID="LabelWinFile" runat="server" SkinID="Label" Text="Windows File or URL:" EnableViewState="false" />
                </td>
                <td class="FieldValue">
                    <tca:TextBox ID="TextBoxWinFile" runat="server" SkinID="TextBox" MaxLength="255" ToolTip="The file that will be extracted for Windows game servers. If left blank, the mod is not supported on Windows. If the mod doesn't require a file set the value to none. The file should be placed in GameFiles\GameFolder\TCA.Mods\. To specify a different save name for the URL separate the save name with a space like this: http://downloadserer/file savename." />
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <tca:Label ID="LabelLinFile" runat="server" SkinID="Label" Text="Linux File or URL:" EnableViewState="false" />
                </td>
                <td class="FieldValue">
                    <tca:TextBox ID="TextBoxLinFile" runat="server" SkinID="TextBox" MaxLength="255" ToolTip="The file that will be extracted for Linux game servers. If left blank, the mod is not supported on Linux. If the mod doesn't require a file set the value to none. The file should be placed in GameFiles\GameFolder\TCA.Mods\. To specify a different save name for the URL separate the save name with a space like this: http://downloadserer/file savename." />
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <tca:Label ID="LabelExtractPath" runat="server" SkinID="Label" Text="Extract Path:" EnableViewState="false" />
                </td>
                <td class="FieldValue">
                    <tca:TextBox ID="TextBoxExtractPath" runat="server" SkinID="TextBox" MaxLength="255" ToolTip="The relative path where the file will be extracted." />
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <tca:Label ID="LabelCommandLine" runat="server" SkinID="Label" Text="Commandline:" EnableViewState="false" />
                </td>
                <td class="FieldValue">
                    <tca:TextBox ID="TextBoxCommandLine" runat="server" SkinID="TextBox" ToolTip="Specify the commandline used by this mod. Default and custom variables can be used. Leave blank if the mod does not require a change in the commandline." />
                </td>
            </tr>
            <tr>
                <td class="FieldName Top">
                    <tca:Label ID="LabelRequiredMods" runat="server" SkinID="Label" Text="Required Mods:" EnableViewState="false" /></td>
                <td class="FieldValue Top">
                    <tca:ListBox ID="ListBoxRequiredMods" runat="server" SkinID="ListBox" style="min-width:300px" DataTextField="Name" DataValueField="ModId" SelectionMode="Multiple" Rows="8" ToolTip="Select the mods that are required by this mod. Only select the mod directly required by this mod. For example the AMX Mod X cstrike addon requires AMX Mod X, not Metamod." />
                </td>
            </tr>
            <tr>
                <td class="FieldName Top">
                    <tca:Label ID="LabelIncompatibleMods" runat="server" SkinID="Label" Text="Incompatible Mods:" EnableViewState="false" /></td>
                <td class="FieldValue Top">
                    <tca:ListBox ID="ListBoxIncompatibleMods" runat="server" SkinID="ListBox" style="min-width:300px" DataTextField="Name" DataValueField="ModId" SelectionMode="Multiple" Rows="8" ToolTip="Select the mods that are not compatible with this mod." />
                </td>
            </tr>
            <tr>
                <td class="FieldName Top">
                    <tca:Label ID="LabelRequiredUpdates" runat="server" SkinID="Label" Text="Required Updates:" EnableViewState="false" /></td>
                <td class="FieldValue Top">
                    <tca:ListBox ID="ListBoxRequiredUpdates" runat="server" SkinID="ListBox" style="min-width:300px" DataTextField="Name" DataValueField="UpdateId" SelectionMode="Multiple" Rows="8" ToolTip="Select the updates that are required by this mod." />
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <tca:Label ID="LabelInstallType" runat="server" SkinID="Label" Text="Install Type:" EnableViewState="false" />
                </td>
                <td class="FieldValue">
                    <tca:RadioButton ID="RadioButtonBoth" runat="server" SkinID="RadioButton" Checked="true" GroupName="InstallType" Text="Default values/configuration editor" ToolTip="The mod will be configured using the default values or configuration editor depending on user selection." />
                    <tca:RadioButton ID="RadioButtonDefaultValues" runat="server" SkinID="RadioButton" GroupName="InstallType" Text="Default values" ToolTip="The mod will be configured only using the default values (hostname, rcon password, private password)." />
                    <tca:RadioButton ID="RadioButtonConfigEditor" runat="server" SkinID="RadioButton" GroupName="InstallType" Text="Configuration editor" ToolTip="The mod will be configured only using the configuration editor." />
                    <tca:RadioButton ID="RadioButtonSilent" runat="server" SkinID="RadioButton" GroupName="InstallType" Text="Silent" ToolTip="The mod will be installed silently without asking for variable values. The default or stored values will be used." />
                </td>
            </tr>
            <tr>
                <td class="FieldName"></td>
                <td class="FieldValue">
                    <tca:CheckBox ID="CheckBoxInstalledByDefault" runat="server" SkinID="CheckBox" Text="Installed by default" ToolTip="Specify if the mod is included in the default game installation. You must install the mod in the base game files. SolneZa will not install the mod when the game server is created or reinstalled." />
                </td>
            </tr>
            <tr>
                <td class="FieldName"></td>
                <td class="FieldValue">
                    <tca:CheckBox ID="CheckBoxAlwaysUpdate" runat="server" SkinID="CheckBox" Text="Always display update option" ToolTip="If checked the user will always see the option to update the mod." />
                </td>
            </tr>
            <tr id="TRAskHostname" runat="server" visible="false">
                <td class="FieldName"></td>
                <td class="FieldValue">
                    <tca:CheckBox ID="CheckBoxAskHostname" runat="server" SkinID="CheckBox" Checked="true" Text="Ask for hostname" ToolTip="Specify if the mod requires the user to enter the hostname. If unchecked, the saved hostname will be used." />
                </td>
            </tr>
            <tr id="TRAskPassword" runat="server" visible="false">
                <td class="FieldName"></td>
                <td class="FieldValue">
                    <tca:CheckBox ID="CheckBoxAskRConPassword" runat="server" SkinID="CheckBox" Checked="true" Text="Ask for rcon password" ToolTip="Specify if the mod requires the user to enter the RCON password. If unchecked, the saved rcon password will be used." />
                </td>
            </tr>
            <tr id="TRAskPrivatePassword" runat="server" visible="false">
                <td class="FieldName"></td>
                <td class="FieldValue">
                    <tca:CheckBox ID="CheckBoxAskPrivatePassword" runat="server" SkinID="CheckBox" Checked="true" Text="Ask for private password" ToolTip="Specify if the mod requires the user to enter the private password. If unchecked, the saved private password will be used. This only applies to private services." />
                </td>
            </tr>
            <tr>
                <td class="FieldName"></td>
                <td class="FieldValue">
                    <tca:CheckBox ID="CheckBoxUninstallable" runat="server" SkinID="CheckBox" Checked="true" Text="Can be uninstalled" ToolTip="Specify if the mod can be uninstalled." />
                </td>
            </tr>
            <tr>
                <td class="FieldName"></td>
                <td class="FieldValue">
                    <tca:CheckBox ID="CheckBoxDisableRestart" runat="server" SkinID="CheckBox" Text="Disable restart" ToolTip="Specify if the service is not restarted when the mod is installed or uninstalled." />
                </td>
            </tr>
            <tr>
                <td class="FieldName"></td>
                <td class="FieldValue">
                    <tca:CheckBox ID="CheckBoxUserAccess" runat="server" SkinID="CheckBox" Checked="true" Text="User access" ToolTip="Specify if the mod can installed/uninstalled by the user." />
                </td>
            </tr>
            <tr>
                <td class="FieldName"></td>
                <td class="FieldValue">
                    <tca:CheckBox ID="CheckBoxResellerAccess" runat="server" SkinID="CheckBox" Checked="true" Text="Reseller access" ToolTip="Specify if the mod can installed/uninstalled by the reseller." />
                </td>
            </tr>
            <tr>
                <td class="FieldName"></td>
                <td class="FieldValue">
                    <tca:CheckBox ID="CheckBoxSubAdminAccess" runat="server" SkinID="CheckBox" Checked="true" Text="Subadmin access" ToolTip="Specify if the mod can installed/uninstalled by the subadmin." />
                </td>
            </tr>
            <uc2:RecordInformation ID="RecordInformation1" runat="server" />
            <tr>
                <td class="SolneZa_VerticalSpacer" colspan="2">
                </td>
            </tr>
        </table>
    </tca:Panel>
    </telerik:RadPageView>
    <telerik:RadPageView ID="PageViewAddLines" runat="server" SkinID="RadPageView">
        <uc3:Grid ID="GridAddLines" runat="server" CanAddNew="true" EnableCache="false" EnableExport="false" EnableFiltering="false" EnableGridSettings="false" EnablePaging="false" ShowFooter="true" ShowHeader="true" EnableRefresh="false" EnableSorting="false" AlwaysShowMessage="false" EnableMaxHeight="false" EnableGrouping="false" />
    </telerik:RadPageView>
    <telerik:RadPageView ID="PageViewRemoveLines" runat="server" SkinID="RadPageView">
        <uc3:Grid ID="GridRemoveLines" runat="server" CanAddNew="true" EnableCache="false" EnableExport="false" EnableFiltering="false" EnableGridSettings="false" EnablePaging="false" ShowFooter="true" ShowHeader="true" EnableRefresh="false" EnableSorting="false" AlwaysShowMessage="false" EnableMaxHeight="false" EnableGrouping="false" />
    </telerik:RadPageView>
</telerik:RadMultiPage>
</div>
</tca:Panel>
