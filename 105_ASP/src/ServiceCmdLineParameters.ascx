<%@ Control Language="VB" AutoEventWireup="false" Inherits="Web.GameHosting.ServiceCmdLineParameters" %>
<%@ Register Src="~/Interface/Base/UserControls/DynamicForms/FormViewer.ascx" TagName="FormViewer"
    TagPrefix="TCWebControl" %>

<table class="GridEditItem" cellpadding="0" cellspacing="0" border="0">
    <tr>
        <td class="SolneZa_VerticalSpacer" colspan="2" align="center">
            <asp:Message ID="Message1" runat="server" />
        </td>
    </tr>
    <tr>
        <td class="SolneZa_VerticalSpacer" colspan="2">
            <TCWebControl:FormViewer ID="FormViewer1" runat="server" />
        </td>
    </tr>
    <tr>
        <td colspan="2" class="Centered">
            <asp:Button ID="ButtonApply" SkinID="OKButton" runat="server" Text="Apply" CommandName="Update" AvailableInDemoMode="false" />
            <asp:Button ID="ButtonCancel" SkinID="CancelButton" runat="server" Text="Cancel" CommandName="Cancel" AvailableInDemoMode="true" />
         </td>
    </tr>
    <tr>
        <td class="SolneZa_VerticalSpacer" colspan="2">
        </td>
    </tr>
</table>
