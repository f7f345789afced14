<%@ Control Language="vb" Inherits="Web.GameHosting.GameBukGetConfig" AutoEventWireup="false" %>
<%@ Register TagPrefix="uc" TagName="TabToolBar" Src="~/Interface/Base/UserControls/TabToolBar.ascx" %>
<SolneZa:Panel ID="PanelContainer" runat="server" SkinID="Panel" IsHeaderContainer="true">
<div>
        <uc:TabToolBar ID="TabToolBar1" runat="server" />
</div>
<div style="display:block;">
    <SolneZa:Panel ID="PanelGeneralContainer" runat="server">
        <table cellspacing="0" cellpadding="0" border="0" class="Table">
            <tr>
                <td class="SolneZa_VerticalSpacer" colspan="2">
                </td>
            </tr>
            <tr>
                <td class="FieldName">                        
                </td>
                <td class="FieldValue">
                    <SolneZa:CheckBox ID="CheckBoxEnable" runat="server" SkinID="CheckBox" Text="Enable BukGet" ToolTip="Enable support for BukGet."/>
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <SolneZa:Label ID="LabelPluginsPath" runat="server" SkinID="Label" EnableViewState="false" Text="Plugins Path:" />
                </td>
                <td class="FieldValue">
                    <SolneZa:TextBox ID="TextBoxPluginsPath" runat="server" SkinID="TextBox" MaxLength="255" ToolTip="The relative path to the plugins folder."/>
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <SolneZa:Label ID="LabelServerType" runat="server" SkinID="Label" EnableViewState="false" Text="Server Type:" />
                </td>
                <td class="FieldValue">
                    <SolneZa:TextBox ID="TextBoxServerType" runat="server" SkinID="TextBox" MaxLength="255" ToolTip="The type of plugins to show."/>
                </td>
            </tr>
            <tr>
                <td class="SolneZa_VerticalSpacer" colspan="2">
                </td>
            </tr>
        </table>
    </SolneZa:Panel>
</div>
</SolneZa:Panel>
