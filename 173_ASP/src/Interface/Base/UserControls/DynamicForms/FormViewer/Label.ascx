<%@ Control Language="vb" AutoEventWireup="false" Inherits="Web.Base.Label1" %><% If CanDisplay Then%>
    <tr>
        <% If EnableSelection Then%><td class="Centered" id="TDSelected" runat="server">
            <SolneZa:CheckBox ID="CheckBoxSelected" SkinID="CheckBox" runat="server" />
        </td>
        <% End If%><td class="FieldName Top" id="TDLabel" runat="server"><SolneZa:Label ID="LabelTextBox" SkinID="Label" runat="server" /></td>
        <td class="FieldValue">
            <SolneZa:Label ID="Label1" SkinID="Label" runat="server" /></td>
    </tr>
<% End If%>
