<%@ Import Namespace="SolneZa.SDK.Web" %>
<%@ Control Language="vb" Inherits="Web.Base.MaskedTextBoxFormItem" %>

<tcwc:RadAjaxManagerProxy runat="server" ID="RadAjaxManagerProxy1">
</tcwc:RadAjaxManagerProxy>

    <tr>
        <td class="FieldName"><tcwc:Label ID="LabelMask" runat="server" SkinID="Label" Text="Mask:" EnableViewState="false" /></td>
        <td class="FieldValue">
            <tcwc:TextBox ID="TextBoxMask" runat="server" SkinID="TextBox" ToolTip="The mask that will be applied to the textbox." /></td>
    </tr>
    <tr>
        <td class="FieldName">
            <tcwc:Label ID="LabelSaveFormat" runat="server" SkinID="Label" EnableViewState="false" Text="Save:" /></td>
        <td class="FieldValue">
            <tcwc:DropDownList runat="server" ID="DropDownListSaveFormat" SkinID="DropDownList" ToolTip="Specify how the value will be formatted before being saved.">
                <asp:ListItem Selected="True" Value="Text" Text="Value only" />
                <asp:ListItem Value="TextWithLiterals" Text="Value with literals" />
                <asp:ListItem Value="TextWithPrompt" Text="Value with prompt" />
                <asp:ListItem Value="TextWithPromptAndLiterals" Text="Value with prompt and literals" />
            </tcwc:DropDownList></td>
    </tr>
    <tr>
        <td class="FieldName">
        </td>
        <td class="FieldValue">
            <tcwc:CheckBox runat="server" ID="CheckBoxHideOnBlur" SkinID="CheckBox" Text="Hide prompt when not in focus" ToolTip="Specify if the mask prompt will be shown when the textbox does not have focus." /></td>
    </tr>
    <tr>
        <td class="FieldName">
        </td>
        <td class="FieldValue">
            <tcwc:LinkButton ID="LinkButtonPreview" runat="server" SkinID="LinkButton">[ Preview ]</tcwc:LinkButton></td>
    </tr>
    <tr id="TRPreview" runat="server" visible="False">
        <td class="FieldName">
            <tcwc:Label ID="LabelPreview" runat="server" SkinID="Label" EnableViewState="false" Text="Preview:" /></td>
        <td class="FieldValue">
            <tcwc:MaskedTextBox ID="MaskedTextBoxPreview" runat="server" SkinID="MaskedTextBox" ToolTip="A preview of how the masked textbox will look in the editor. Click on 'Value' to see a preview of the formatted value." /><tcwc:LinkButton ID="LinkButtonSeePreviewValue" runat="server" SkinID="LinkButton">[ Value ]</tcwc:LinkButton></td>
    </tr>
    <tr id="TRPreviewValue" runat="server" visible="False">
        <td class="FieldName">
        </td>
        <td class="FieldValue">
            <tcwc:Label ID="LabelValue" runat="server" SkinID="Label" EnableViewState="false" /></td>
    </tr>
