<%@ Control Language="vb" AutoEventWireup="false" Inherits="Web.Base.CheckBoxFormItem" %>
<%@ Import Namespace="Web.Base" %>
<%@ Register Assembly="SolneZa.SDK.Web" Namespace="SolneZa.SDK.Web.UI" TagPrefix="TCWeb" %>
<% If Me.DesignMode Then %>
<table  cellspacing="0" cellpadding="0" border="0">
<% End If %>
    <tr>
        <td class="FieldName"><TCWeb:Label ID="LabelCheckBoxText" SkinID="Label" runat="server" Text="Text:" EnableViewState="false"></TCWeb:Label></td>
        <td class="FieldValue">
            <TCWeb:TextBox ID="TextBoxCheckBoxText" runat="server" SkinID="TextBox" ToolTip="The text that will be to the right of the checkbox."></TCWeb:TextBox></td>
    </tr>
    <tr>
        <td class="FieldName">
            <TCWeb:Label ID="LabelOnValue" SkinID="Label" runat="server" EnableViewState="false" Text="On Value:"></TCWeb:Label></td>
        <td class="FieldValue">
            <TCWeb:TextBox ID="TextBoxOnValue" runat="server" SkinID="TextBox" ToolTip="Specify the value used when the checkbox is checked."></TCWeb:TextBox></td>
    </tr>
    <tr>
        <td class="FieldName">
            <TCWeb:Label ID="LabelOffValue" SkinID="Label" runat="server" EnableViewState="false" Text="Off Value:"></TCWeb:Label></td>
        <td class="FieldValue">
            <TCWeb:TextBox ID="TextBoxOffValue" runat="server" SkinID="TextBox" ToolTip="Specify the value used when the checkbox is not checked."></TCWeb:TextBox></td>
    </tr>
<% If Me.DesignMode Then %>
</table>
<% End If %>
