<%@ Control Language="VB" AutoEventWireup="false" Inherits="Web.Base.ServiceAffinity" %>
<%@ Register Assembly="Telerik.Web.UI" Namespace="Telerik.Web.UI" TagPrefix="telerik" %>
<%@ Register Assembly="SolneZa.SDK.Web" Namespace="SolneZa.SDK.Web.UI" TagPrefix="SolneZaWeb" %>
<table border="0">
    <tr runat="server" id="TRNumaNode">
        <td><asp:Label runat="server" ID="LabelProcessorGroup" SkinID="Label" Text="Processor Group:" EnableViewState="false" />&nbsp;<asp:DropDownList runat="server" ID="DropDownListProcessorGroup"  /></td>
    </tr>
    <tr>
        <td>
            <asp:PlaceHolder runat="server" ID="PlaceHolderAffinity" /><div style="text-align:center"><asp:LinkButton runat="server" ID="LinkButtonToggle" SkinID="LinkButton" Text="[Toggle All]" OnClientClick="toggleAffinity();return false;"  /></div>
        </td>
    </tr>
</table>
<span runat="server" id="SpanScript">
<telerik:RadScriptBlock ID="RadScriptBlockToggleAffinity" runat="server">
<script>
    function <%= SpanScript.ClientID %>_toggleAffinity() {
        parent = $("#<%= SpanScript.ClientID %>");
        parent.find("input[type=checkbox]").each(function () {
            $(this).attr('checked', !$(this).attr('checked'));
        });
    }
</script>
</telerik:RadScriptBlock>
</span>
