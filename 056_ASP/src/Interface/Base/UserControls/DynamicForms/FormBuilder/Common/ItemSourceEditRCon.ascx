<%@ Control Language="vb"  AutoEventWireup="false" Inherits="Web.Base.ItemSourceEditRCon" CodeBehind="ItemSourceEditRCon.ascx.vb" %>

<table class="Table GridEditItem" cellpadding="0" cellspacing="0" border="0">
    <tr>
        <td class="FieldName Top"><asp:Label runat="server" ID="LabelValue" SkinID="Label" EnableViewState="false" Text="Command:" /></td>
        <td class="FieldName Top"><asp:TextBox runat="server" ID="TextBoxValue" SkinID="TextBox" /></td>
    </tr>
    <tr>
        <td colspan="2" class="Centered">
            <tcwc:Button  runat="server" id="ButtonApply" SkinID="OKButton" Text="Apply" CommandName="Update" AvailableInDemoMode="true" />
            <tcwc:Button  runat="server" id="ButtonDelete" SkinID="DeleteButton" Text="Delete" CommandName="Delete" AvailableInDemoMode="true" />
            <tcwc:Button  runat="server" id="ButtonCancel" SkinID="CancelButton" Text="Cancel" CommandName="Cancel" AvailableInDemoMode="true" />
            </td>
    </tr>
</table>
