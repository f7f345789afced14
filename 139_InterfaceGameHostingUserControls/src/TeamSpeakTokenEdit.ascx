<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="TeamSpeakTokenEdit.ascx.vb" Inherits="Web.GameHosting.TeamSpeakTokenEdit" %>
<table class="Table GridEditItem" cellpadding="0" cellspacing="0" border="0">
    <tr>
        <td class="FieldName"><asp:Label SkinID="Label" runat="server" ID="LabelToken" EnableViewState="false" Text="Token:" /></td>
        <td class="FieldValue"><asp:Label runat="server" ID="LabelTokenDisplay" /></td>
    </tr>
    <tr>
        <td class="FieldName"><asp:Label SkinID="Label" runat="server" ID="LabelType" EnableViewState="false" Text="Type:" /></td>
        <td class="FieldValue">
            <asp:DropDownList runat="server" ID="DropDownListType" AutoPostBack="true" style="height: 22px">
            </asp:DropDownList>
        </td>
    </tr>
    <tr>
        <td class="FieldName"><asp:Label SkinID="Label" runat="server" ID="LabelGroup" EnableViewState="false" Text="Group:" /></td>
        <td class="FieldValue">
            <asp:DropDownList runat="server" ID="DropDownListServerGroup" DataTextField="Name" DataValueField="Id">
            </asp:DropDownList>
            <asp:DropDownList runat="server" ID="DropDownListChannelGroup" DataTextField="Name" DataValueField="Id" Visible="false">
            </asp:DropDownList>
        </td>
    </tr>
    <tr id="TRChannel" runat="server">
        <td class="FieldName"><asp:Label SkinID="Label" runat="server" ID="LabelChannel" EnableViewState="false" Text="Channel:" /></td>
        <td class="FieldValue">
            <asp:DropDownList runat="server" ID="DropDownListChannel" DataTextField="Name" DataValueField="Id">
            </asp:DropDownList>
        </td>
    </tr>
    <tr>
        <td class="FieldName"><asp:Label SkinID="Label" runat="server" ID="LabelDescription" EnableViewState="false" Text="Description:" /></td>
        <td class="FieldValue"><asp:TextBox SkinID="TextBox" runat="server" ID="TextBoxDescription" /></td>
    </tr>
    <tr>
        <td colspan="2" class="Centered">
            <asp:Button SkinID="SaveButton" runat="server" ID="ButtonSave" Text="Save" CommandName="Update" />
            <asp:Button SkinID="DeleteButton" runat="server" ID="ButtonDelete" Text="Delete" CommandName="Delete" />
            <asp:Button SkinID="CancelButton" runat="server" ID="ButtonCancel" Text="Cancel" CommandName="Cancel" />
            </td>
    </tr>
</table>
