<%@ Control Language="VB" AutoEventWireup="false" Inherits="Web.GameHosting.TeamSpeakUserEdit" %>
<table class="Table GridEditItem" cellpadding="0" cellspacing="0" border="0">
    <tr>
        <td class="FieldName"><solneza:Label ID="LabelId" SkinID="Label" runat="server" Text="Id:" EnableViewState="False" /></td>
        <td class="FieldValue"><solneza:Label ID="LabelIdDisplay" runat="server" /></td>
    </tr>
    <tr id="TRAdmin" runat="server">
        <td class="FieldName">
        </td>
        <td class="FieldValue">
            <solneza:CheckBox ID="CheckBoxAdmin" SkinID="CheckBox" runat="server" Text="Server Admin" />
        </td>
    </tr>
    <tr>
        <td class="FieldName"><solneza:Label ID="LabelUserName" SkinID="Label" runat="server" Text="Name:" EnableViewState="False" /></td>
        <td class="FieldValue"><solneza:TextBoxLabel ID="TextBoxUserName" runat="server" LabelSkinID="Label" TextBoxSkinID="TextBox" /></td>
    </tr>
    <tr id="TRPassword" runat="server">
      <td class="FieldName"><solneza:Label ID="LabelPassword" SkinID="Label" runat="server" Text="Password:" EnableViewState="False" /></td>
      <td class="FieldValue"><solneza:TextBox ID="TextBoxPassword" SkinID="TextBox" runat="server" TextMode="Password" /></td>
    </tr>  
    <tr id="TRDescription" runat="server">
        <td class="FieldName"><solneza:Label ID="LabelDescription" SkinID="Label" runat="server" Text="Description:" EnableViewState="False" /></td>
        <td class="FieldValue"><solneza:TextBox ID="TextBoxDescription" SkinID="TextBox" runat="server" /></td>
    </tr>
    <tr>
        <td colspan="2" class="Centered">
            <solneza:Button ID="ButtonSave" SkinID="SaveButton" runat="server" Text="Save" CommandName="Update" />
            <solneza:Button ID="ButtonDelete" SkinID="DeleteButton" runat="server" Text="Delete" CommandName="Delete" />
            <solneza:Button ID="ButtonCancel" SkinID="CancelButton" runat="server" Text="Cancel" CommandName="Cancel" />
            </td>
    </tr>
</table>
