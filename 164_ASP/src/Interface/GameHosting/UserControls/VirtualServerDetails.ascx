<%@ Control AutoEventWireup="false" CodeBehind="VirtualServerDetails.ascx.vb" Inherits="Web.GameHosting.VirtualServerDetails" Language="vb" %>
<%@ Register Assembly="SolneZa.SDK.Web" Namespace="SolneZa.SDK.Web.UI" TagPrefix="SolneZa" %>
<%@ Register Assembly="Telerik.Web.UI" Namespace="Telerik.Web.UI" TagPrefix="telerik" %>
<SolneZa:Panel ID="PanelGameHosting" runat="server" SkinID="Panel">
<table cellspacing="0" cellpadding="0" border="0" class="Table">
    <tr>
        <td class="SolneZa_VerticalSpacer" colspan="2">
        </td>
    </tr>
    <tr>
        <td class="FieldName">
        </td>
        <td class="FieldValue">
            <SolneZa:CheckBox ID="CheckBoxDisableNewServices" Runat="server" SkinID="CheckBox" 
                Text="Disable new services" Checked="false"></SolneZa:CheckBox>
        </td>
    </tr>
    <tr>
        <td class="FieldName Top">
            <SolneZa:Label ID="LabelUserFilesPath" runat="server" SkinID="Label" Text="User Files Path:" EnableViewState="false"></SolneZa:Label>
        </td>
        <td class="FieldValue Top">
            <SolneZa:TextBox ID="TextBoxUserFilesPath" runat="server" SkinID="TextBox" MaxLength="255" Text="C:\TCAFiles\Users" ToolTip="The path where the game servers will be created."></SolneZa:TextBox>
            <div id="LinuxMountInstructions" class="Validator" style="padding-top:5px;" runat="server" visible="false"><SolneZa:Label ID="Label1" runat="server" Text="If required, mount the drive or create a symlink to the path shown BEFORE creating the virtual server" EnableViewState="false"></SolneZa:Label></div>
        </td>
    </tr>
    <tr>
        <td class="FieldName">
            <SolneZa:Label ID="LabelFolderTemplate" runat="server" SkinID="Label" Text="Folder Template:" EnableViewState="false"></SolneZa:Label>
        </td>
        <td class="FieldValue">
            <SolneZa:TextBox ID="TextBoxFolderTemplate" runat="server" SkinID="TextBox" MaxLength="255" ToolTip="The template used to determinte the folder where the game server will be created. With the default values the game server's path will look like this: {0}"></SolneZa:TextBox>
            <div class="Validator"><SolneZa:RequiredFieldValidator ID="RequiredFieldValidatorTemplate" runat="server" Display="Dynamic" ControlToValidate="TextBoxFolderTemplate" ValidationGroup="Server" ErrorMessage="The folder template is required." SetFocusOnError="true"></SolneZa:RequiredFieldValidator></div>
        </td>
    </tr>
    <tr>
        <td class="FieldName">
            <SolneZa:Label ID="LabelServiceLimit" runat="server" SkinID="Label" Text="Service Limit:" EnableViewState="false"></SolneZa:Label>
        </td>
        <td class="FieldValue">
            <SolneZa:NumericTextBox ID="NumericTextBoxServiceLimit" runat="server" SkinID="NumericTextBoxUInt" ToolTip="Limit the number of services that can be created. Set to 0 to disable. When this limit is reached the billing API and resellers will not be able to create more services on this server."></SolneZa:NumericTextBox>
        </td>
    </tr>
    <tr>
        <td class="FieldName">
            <SolneZa:Label ID="LabelSlotLimit" runat="server" SkinID="Label" Text="Slots Limit:" EnableViewState="false"></SolneZa:Label>
        </td>
        <td class="FieldValue">
            <SolneZa:NumericTextBox ID="NumericTextBoxSlotLimit" runat="server" SkinID="NumericTextBoxUInt" ToolTip="Limit the number of slots that can be created. Set to 0 to disable. When this limit is reached the billing API and resellers will not be able to create more services on this server."></SolneZa:NumericTextBox>
        </td>
    </tr>
    <tr>
        <td class="FieldName"></td>
        <td class="FieldValue"><SolneZa:CheckBox ID="CheckBoxSeparateVoiceServices" Runat="server" 
                Text="Separate service limit for voice" onclick="separateVoiceServicesSwitch();"></SolneZa:CheckBox></td>
    </tr>
    <tr id="TRSeparateVoiceServices" runat="server" style="display: none;">
        <td class="FieldName">
            <SolneZa:Label ID="LabelVoiceServiceLimit" runat="server" SkinID="Label" Text="Voice Service Limit:" EnableViewState="false"></SolneZa:Label>
        </td>
        <td class="FieldValue">
            <SolneZa:NumericTextBox ID="NumericTextBoxVoiceServiceLimit" runat="server" SkinID="NumericTextBoxUInt" ToolTip="Limit the number of voice services that can be created. Set to 0 to disable. When this limit is reached the billing API and resellers will not be able to create more voice services on this server."></SolneZa:NumericTextBox>
        </td>
    </tr>
    <tr>
        <td class="FieldName"></td>
        <td class="FieldValue"><SolneZa:CheckBox ID="CheckBoxSeparateVoiceSlots" Runat="server" 
                Text="Separate slots limit for voice" onclick="separateVoiceSlotsSwitch();"></SolneZa:CheckBox></td>
    </tr>
    <tr id="TRSeparateVoiceSlots" runat="server" style="display: none;">
        <td class="FieldName">
            <SolneZa:Label ID="LabelVoiceSlotLimit" runat="server" SkinID="Label" Text="Voice Slots Limit:" EnableViewState="false"></SolneZa:Label>
        </td>
        <td class="FieldValue">
            <SolneZa:NumericTextBox ID="NumericTextBoxVoiceSlotLimit" runat="server" SkinID="NumericTextBoxUInt" ToolTip="Limit the number of voice slots that can be created. Set to 0 to disable. When this limit is reached the billing API and resellers will not be able to create more voice services on this server."></SolneZa:NumericTextBox>
        </td>
    </tr>
    <tr>
        <td class="FieldName Top">
            <SolneZa:Label ID="LabelAllowedGames" runat="server" SkinID="Label" Text="Allowed Games:" EnableViewState="false"></SolneZa:Label></td>
        <td class="FieldValue Top">
            <SolneZa:ListBox ID="ListBoxAllowedGames" runat="server" style="min-width:300px" DataValueField="TeamSpeakId" DataTextField="NameWithVersion" SelectionMode="Multiple" Rows="8" ToolTip="Select the game and voice types that can be installed on this server by the billing API, resellers or server owner."></SolneZa:ListBox>
        </td>
    </tr>
    <tr>
        <td class="FieldName"></td>
        <td class="FieldValue">
            <SolneZa:CheckBox ID="CheckBoxSkipSuspendedServices" Runat="server" 
                SkinID="CheckBox" Text="Exclude suspended services from load balancing "></SolneZa:CheckBox>
        </td>
    </tr>
    <tr>
        <td class="FieldName"></td>
        <td class="FieldValue"><SolneZa:CheckBox ID="CheckBoxCustomGameFilesPath" runat="server" Text="Custom game files path" AutoPostBack="True"></SolneZa:CheckBox></td>
    </tr>
    <tr id="TRCustomGameFilesPath" runat="server" visible="false">
        <td class="FieldName">
            <SolneZa:Label ID="LabelGameFilesPath" runat="server" SkinID="Label" Text="Game Files Path:" EnableViewState="false"></SolneZa:Label>
        </td>
        <td class="FieldValue">
            <SolneZa:TextBox ID="TextBoxGameFilesPath" runat="server" SkinID="TextBox" MaxLength="255"></SolneZa:TextBox>
        </td>
    </tr>
    <tr>
        <td class="SolneZa_VerticalSpacer" colspan="2">
        </td>
    </tr>
</table>
</SolneZa:Panel>
<telerik:RadScriptBlock ID="RadScriptBlock1" runat="server">

    <script type="text/javascript">
        function separateVoiceSlotsSwitch() {
            var enabled = $get("<%= CheckBoxSeparateVoiceSlots.ClientID %>").checked;
            $get("<%= TRSeparateVoiceSlots.ClientID %>").style.display = enabled ? "" : "none";
        }

        function separateVoiceServicesSwitch() {
            var enabled = $get("<%= CheckBoxSeparateVoiceServices.ClientID %>").checked;
            $get("<%= TRSeparateVoiceServices.ClientID %>").style.display = enabled ? "" : "none";
        }
    </script>

</telerik:RadScriptBlock>
