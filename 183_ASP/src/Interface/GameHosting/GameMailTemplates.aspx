<%@ Page Language="VB" AutoEventWireup="false" Inherits="Web.GameHosting.GameMailTemplates" MasterPageFile="~/App_Themes_Code/Default/Main.master" PageId="32" Title="" EnableSessionState="ReadOnly" ValidateRequest="false" ViewStateEncryptionMode="Always" MaintainScrollPositionOnPostBack="true" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolderMain" runat="Server">
    <GameServer:GameMailTemplates ID="GameMailTemplates1" runat="server" />
</asp:Content>
