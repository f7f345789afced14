<%@ Control Language="VB" AutoEventWireup="false" CodeBehind="supportCategoryDetails.ascx.vb" Inherits="Web.Support.SupportCategoryDetails" %>
<table class="Table GridEditItem" cellpadding="0" cellspacing="0" border="0">
    <tr>
        <td class="SolneZa_VerticalSpacer" colspan="2">
        </td>
    </tr>
    <tr>
        <td class="FieldName"><SolneZa:Label ID="LabelCategoryName" runat="server" SkinID="Label" Text="Department Name:" EnableViewState="false"></SolneZa:Label></td>
        <td class="FieldValue"><SolneZa:TextBox ID="TextBoxCategoryName" runat="server" SkinID="TextBox"></SolneZa:TextBox>
            <div class="Validator"><SolneZa:RequiredFieldValidator ID="RequiredFieldValidatorCategoryName" runat="server" Display="Dynamic"
                    ControlToValidate="TextBoxCategoryName" ValidationGroup="Category" ErrorMessage="The category name is required." SetFocusOnError="true">
                </SolneZa:RequiredFieldValidator></div>
        </td>
    </tr>
    <tr>
        <td class="FieldName Top"><SolneZa:Label ID="LabelSubAdminAccess" runat="server" SkinID="Label" Text="Sub Admin Access:" EnableViewState="false"></SolneZa:Label></td>
        <td class="FieldValue Top">
            <SolneZa:ListBox ID="ListBoxSubAdminAccess" runat="server" style="min-width:300px" SelectionMode="Multiple" Rows="8" ToolTip="Select the sub admins that have access to this department."></SolneZa:ListBox>
        </td>
    </tr>
    <tr>
        <td colspan="2" class="Centered">
            <SolneZa:Button runat="server" ID="ButtonApply" Text="Apply" CommandName="Update" AvailableInDemoMode="true" SkinID="OKButton" ValidationGroup="Category"></SolneZa:Button>
            <SolneZa:Button runat="server" ID="ButtonDelete" Text="Delete" CommandName="Delete" AvailableInDemoMode="true" SkinID="DeleteButton"></SolneZa:Button>
            <SolneZa:Button runat="server" ID="ButtonCancel" Text="Cancel" CommandName="Cancel" AvailableInDemoMode="true" SkinID="CancelButton"></SolneZa:Button>
         </td>
    </tr>
    <tr>
        <td class="SolneZa_VerticalSpacer" colspan="2">
        </td>
    </tr>
</table>
