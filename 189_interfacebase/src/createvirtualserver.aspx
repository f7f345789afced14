<%@ Page Language="VB" Title="" MasterPageFile="~/App_Themes_Code/Default/Main.master" AutoEventWireup="false" Inherits="Web.Base.CreateVirtualServer" PageId="66" ViewStateEncryptionMode="Always" ValidateRequest="false" maintainScrollPositionOnPostback="true" %>
    <%@ Register src="~/Interface/Base/UserControls/VirtualServerDetails.ascx" tagname="VirtualServerDetails" tagprefix="AutoMate" %>
    <asp:Content runat="server" ID="ContentMain" ContentPlaceHolderID="ContentPlaceHolderMain">
    <automate:virtualserverdetails id="VirtualServerDetails1" runat="server" />
</asp:Content>
