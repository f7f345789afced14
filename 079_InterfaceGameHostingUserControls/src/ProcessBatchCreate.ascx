<%@ Control Language="VB" AutoEventWireup="false" CodeFile="ProcessBatchCreate.ascx.vb" Inherits="Web.GameHosting.ProcessBatchCreate" %>
<%@ Register Src="../../Base/UserControls/ObjectSelection/Users.ascx" TagName="Users" TagPrefix="uc1" %>
<tr>
    <td class="FieldName"><asp:Label ID="LabelOwner" runat="server" Text="Owner:" EnableViewState="False" SkinID="Label" /></td>
    <td class="FieldValue">
        <uc1:Users ID="UsersOwner" runat="server" ShowCurrentUser="true" SkipSecurityOnBind="true" />
    </td>
</tr>
<tr>
    <td class="FieldName"><asp:Label ID="LabelGame" runat="server" EnableViewState="False" Text="Game:" SkinID="Label" /></td>
    <td class="FieldValue">
        <asp:DropDownList ID="DropDownListGame" runat="server" AutoPostBack="True" DataTextField="NameWithOperatingSystem"
            DataValueField="GameId" SkinID="DropDownList" />
    </td>
</tr>
<tr>
    <td class="FieldName">
        <asp:Label ID="LabelSlots" runat="server" EnableViewState="False" Text="Slots:" SkinID="Label" />
    </td>
    <td class="FieldValue">
        <asp:NumericTextBox ID="NumericTextBoxSlots" runat="server" SkinID="NumericTextBoxUInt" /><asp:CheckBox ID="CheckBoxPrivate" runat="server" AutoPostBack="True" Text="Private" onclick="privateSlots();" SkinID="CheckBox" />
    </td>
</tr>
<tr id="TRGameServerBranded" visible="false" runat="server">
    <td class="FieldName">
    </td>
    <td class="FieldValue">
        <asp:CheckBox ID="CheckBoxBranded" runat="server" Text="Branded" SkinID="CheckBox" />
    </td>
</tr>
<tr>
    <td class="FieldName">
        <asp:Label ID="LabelCreateUsing" runat="server" EnableViewState="False" Text="Create Using:" SkinID="Label" />
    </td>
    <td class="FieldValue">
        <asp:RadioButton ID="RadioButtonDefaultValues" Checked="True" runat="server" Enabled="False" GroupName="CreateUsing"
            Text="Default values" AutoPostBack="True" SkinID="RadioButton" /><asp:RadioButton ID="RadioButtonConfigEditor" runat="server" Enabled="False" GroupName="CreateUsing"
            Text="Configuration editor" AutoPostBack="True" SkinID="RadioButton" />
    </td>
</tr>
<asp:PlaceHolder runat="server" ID="PlaceHolderCreateSettings" EnableViewState="False"></asp:PlaceHolder>
<asp:Repeater runat="server" ID="RepeaterServers">
    <HeaderTemplate>
            <tr class="TableBorder">
                <td class="Centered" style="border-left-width:1px">
                    <asp:Label ID="LabelServerTitle" runat="server" Text="Server" SkinID="Label" />
                </td>
                <td class="FieldValue">
                    <asp:Label ID="LabelServices" runat="server" Text="Number of Services" SkinID="Label"
                        Font-Bold="True" />
                </td>
            </tr>
    </HeaderTemplate>
    <ItemTemplate>
        <tr class="TableBorder">
            <td class="Centered" style="border-left-width:1px">
                <asp:HiddenField runat="server" ID="HiddenFieldServerId" Value='<%# Eval("ServerId") %>' />
                <asp:Label runat="server" ID="LabelServer" Text='<%# Eval("Name") %>' SkinID="Label" />
            </td>
            <td class="FieldValue">
                <asp:NumericTextBox runat="server" ID="NumericTextBoxServices" SkinID="NumericTextBoxUInt" ToolTip="Enter the number of services to create on this server." />
            </td>
        </tr>
    </ItemTemplate>
    <FooterTemplate>
        <tr class="TableBorder">
            <td colspan="2" style="border-right-width:0px"></td>
        </tr>
        <tr>
            <td colspan="2" align="center">
                <asp:Label ID="LabelInformation" CssClass="LabelOff" runat="server" Text="One task per server will be created."
                    EnableViewState="False" />
            </td>
        </tr>
        <tr>
            <td colspan="2" align="center">
                <asp:Label ID="LabelInformation2" CssClass="LabelOff" runat="server" Text="Place files in each server or enable 'Keep a local copy of downloaded files'."
                    EnableViewState="False" />
            </td>
        </tr>
    </FooterTemplate>
</asp:Repeater>

<telerik:RadScriptBlock runat="server" ID="RadScriptBlock">

    <script type="text/javascript">
        function privateSlots() {
            cbx = $get('<%= CheckBoxPrivate.ClientID %>');
            rbt = $get('<%= RadioButtonDefaultValues.ClientID %>');
            if (window.PrivatePasswordTextBox) {
                window.PrivatePasswordTextBox.disabled = !cbx.checked;
            }
        }
    </script>
</telerik:RadScriptBlock>
