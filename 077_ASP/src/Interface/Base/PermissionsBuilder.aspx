<%@ Page Language="vb" AutoEventWireup="false" Title="" MasterPageFile="~/App_Themes_Code/Default/Main.master" CodeBehind="PermissionsBuilder.aspx.vb" Inherits="Web.Base.PermissionsBuilder" MaintainScrollPositionOnPostBack="true" ViewStateEncryptionMode="Always" %>
<%@ Register Src="~/Interface/Base/UserControls/PermissionInfo.ascx" TagPrefix="uc1" TagName="PermissionInfo" %>

<asp:Content runat="server" ContentPlaceHolderID="ContentPlaceHolderMain">
    <asp:Panel ID="PanelContainer" runat="server" SkinID="Panel" IsHeaderContainer="true">
        <div></div>
        <div style="display: block; margin-left: 15px;">
            <table>
                <tr>
                    <td valign="top">
                        Permission Source:
                    </td>
                    <td>
                        <asp:TextBox ID="TextBoxSource" runat="server" TextMode="MultiLine" Columns="100" Height="100px"></asp:TextBox>
                    </td>
                    <td>
                        <asp:TextBox ID="TextBoxUpdatedSource" runat="server" TextMode="MultiLine" Columns="100" Height="100px"></asp:TextBox>
                    </td>
                </tr>
                <tr>
                    <td colspan="3" align="center">
                        <asp:Button ID="ButtonParse" runat="server" Text="Parse"/>
                        <asp:Button ID="ButtonGetSource" runat="server" Text="Get Source"/>
                    </td>
                </tr>
                <tr>
                    <td colspan="3" align="center">
                        <asp:Repeater ID="RepeaterGroups" runat="server">
                            <HeaderTemplate>
                                <table border="0">
                                    <tr>
                                        <td colspan="2"><asp:Button ID="ButtonAddGroup" runat="server" Text="Add Group" OnClick="ButtonAddGroup_Click" /></td>
                                    </tr>
                            </HeaderTemplate>
                            <ItemTemplate>
                                <tr>
                                    <td>
                                        <asp:Repeater ID="RepeaterPermissions" runat="server">
                                            <ItemTemplate>
                                                <uc1:PermissionInfo ID="PermissionInfo1" runat="server" />
                                            </ItemTemplate>
                                        </asp:Repeater>
                                    </td>
                                    <td>
                                        <asp:Button ID="ButtonAddPermission" runat="server" CommandName="AddPermission" Text="Add Permission" />
                                        <asp:Button ID="ButtonDeleteGroup" runat="server" CommandName="DeleteGroup" Text="Delete Group" />
                                    </td>
                                </tr>
                            </ItemTemplate>
                            <AlternatingItemTemplate>
                                <tr>
                                    <td style="background-color:Yellow">
                                        <asp:Repeater ID="RepeaterPermissions" runat="server">
                                            <ItemTemplate>
                                                <uc1:PermissionInfo ID="PermissionInfo1" runat="server" />
                                            </ItemTemplate>
                                        </asp:Repeater>
                                    </td>
                                    <td>
                                        <asp:Button ID="ButtonAddPermission" runat="server" CommandName="AddPermission" Text="Add Permission" />
                                        <asp:Button ID="ButtonDeleteGroup" runat="server" CommandName="DeleteGroup" Text="Delete Group" />
                                    </td>
                                </tr>
                            </AlternatingItemTemplate>
                            <FooterTemplate>
                                </table>
                            </FooterTemplate>
                        </asp:Repeater>
                    </td>
                </tr>
            </table>
        </div>
    </asp:Panel>
</asp:Content>
