<%@ Control Language="VB" AutoEventWireup="false" Inherits="Web.Base.SortableListFormItem" %>
<%@ Register Src="Common/ItemSource.ascx" TagPrefix="Web" TagName="ItemSource" %>
    <tr>
        <td class="FieldName">
            <SolneZa:Label ForControl="TextBoxJoinCharacters" runat="server" ID="LabelJoinCharacters" SkinID="Label" EnableViewState="false" Text="Join Characters:" /></td>
        <td class="FieldValue">
            <SolneZa:TextBox runat="server" ID="TextBoxJoinCharacters" SkinID="TextBox" ToolTip="Specify the characters used to join the selected values. This is only applied if 'Bit flag values' is disabled. To specify a new line use $[NewLine]. To specify a tab use $[Tab]." /></td>
    </tr>
    <tr>
        <td class="FieldName"></td>
        <td class="FieldValue">
            <SolneZa:CheckBox runat="server" ID="CheckBoxEnableCheckBoxes" SkinID="CheckBox" Text="Enable checkboxes" ToolTip="Specify if individual items can be selected. If checkboxes are disabled all items will be included in the variable's value." /></td>
    </tr>
<Web:ItemSource runat="server" ID="ItemSource1" ShowIndex="true" />
