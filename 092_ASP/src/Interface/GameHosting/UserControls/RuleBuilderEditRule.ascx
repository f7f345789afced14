<%@ Control Language="vb" AutoEventWireup="false" Inherits="Web.GameHosting.RuleBuilderEditRule" %>

<table class="Table GridEditItem" cellpadding="0" cellspacing="0" border="0">
    <tr>
        <td class="SolneZa_VerticalSpacer" colspan="2">
        </td>
    </tr>
    <tr>
        <td class="FieldName"><asp:Label ID="LabelRuleName" SkinID="Label" EnableViewState="false" Text="Server Variable:" runat="server" /></td>
        <td class="FieldValue"><asp:TextBox ID="TextBoxRuleName" SkinID="TextBox" runat="server" />
            <div class="Validator"><asp:RequiredFieldValidator ID="RequiredFieldValidatorRuleName" runat="server" Display="Dynamic" ControlToValidate="TextBoxRuleName" ValidationGroup="Rules" ErrorMessage="The rule name is required." SetFocusOnError="True"></asp:RequiredFieldValidator></div>
        </td>
    </tr>
    <tr>
        <td class="FieldName"><asp:Label ID="LabelOperator" SkinID="Label" EnableViewState="false" Text="Operator:" runat="server" /></td>
        <td class="FieldValue">
            <asp:DropDownList ID="DropDownListOperator" runat="server">
                <asp:ListItem Text="="></asp:ListItem>
                <asp:ListItem Text="<>"></asp:ListItem>
                <asp:ListItem Text=">"></asp:ListItem>
                <asp:ListItem Text=">="></asp:ListItem>
                <asp:ListItem Text="<"></asp:ListItem>
                <asp:ListItem Text="<="></asp:ListItem>
            </asp:DropDownList>
        </td>
    </tr>
    <tr>
        <td class="FieldName"><asp:Label ID="LabelRuleValue" SkinID="Label" EnableViewState="false" Text="Value:" runat="server" /></td>
        <td class="FieldValue"><asp:TextBox ID="TextBoxRuleValue" SkinID="TextBox" runat="server" TextMode="MultiLine"/>
        <div class="Validator"><asp:RequiredFieldValidator ID="RequiredFieldValidatorRuleValue" runat="server" Display="Dynamic" ControlToValidate="TextBoxRuleValue" ValidationGroup="Rules" ErrorMessage="The rule value is required." SetFocusOnError="True"></asp:RequiredFieldValidator></div>
        </td>
    </tr>
    <tr>
        <td class="FieldName"></td>
        <td class="FieldValue"><asp:CheckBox ID="CheckBoxSkipIfNull" SkinId="CheckBox" Text="Skip if value is null" runat="server" /></td>
    </tr>
    <tr>
        <td class="FieldName"><asp:Label ID="LabelActions" SkinID="Label" EnableViewState="false" Text="Actions:" runat="server" /></td>
        <td class="FieldValue">
            <solneza:placeholder EnableTheming="False" ID="PlaceHolderActions" runat="server" FlagColumns="4" ToolTip="If the detected value matches the rule above, these actions will be taken." />
        </td>
    </tr>
    <tr>
        <td class="FieldName Top"><asp:Label ID="LabelScript" SkinID="Label" EnableViewState="false" Text="Scripts:" runat="server" /></td>
        <td class="FieldValue">
            <asp:ListBox SkinID="ListBox" style="min-width:300px" ID="ListBoxScript" DataTextField="DescriptionWithOperatingSystem" DataValueField="ScriptId" ToolTip="Scripts that are executed when the value matches the rule." Rows="8" SelectionMode="Multiple" runat="server" />
        </td>
    </tr>
    <tr>
        <td class="FieldName">
            <asp:Label ID="LabelRuleDetectionUserTemplate" SkinID="Label" EnableViewState="false" Text="User Mail Template:" runat="server" />
        </td>
        <td class="FieldValue">
            <asp:DropDownList ID="DropDownListRuleDetectionUserTemplate" SkinID="DropDownList" DataTextField="Name" DataValueField="UniqueKeyValue" runat="server" />
        </td>
    </tr>
    <tr>
        <td class="FieldName">
            <asp:Label ID="LabelRuleDetectionAdminTemplate" SkinID="Label" EnableViewState="false" Text="Admin Mail Template:" runat="server" />
        </td>
        <td class="FieldValue">
            <asp:DropDownList ID="DropDownListRuleDetectionAdminTemplate" SkinID="DropDownList" DataTextField="Name" DataValueField="UniqueKeyValue" runat="server" />
        </td>
    </tr>
    <tr>
        <td colspan="2" class="Centered">
            <asp:Button ID="ButtonApply" SkinID="OKButton" Text="Apply" CommandName="Update" AvailableInDemoMode="true" runat="server" />
            <asp:Button ID="ButtonDelete" SkinID="DeleteButton" Text="Delete" CommandName="Delete" AvailableInDemoMode="true" runat="server" />
            <asp:Button ID="ButtonCancel" SkinID="CancelButton" Text="Cancel" CommandName="Cancel" AvailableInDemoMode="true" runat="server" />
         </td>
    </tr>
    <tr>
        <td class="SolneZa_VerticalSpacer" colspan="2">
        </td>
    </tr>
</table>
