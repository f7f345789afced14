<%@ import Namespace="SolneZa.SDK" %>
<%@ Control Language="VB" AutoEventWireup="false" CodeBehind="ServerFileSystemBrowser.ascx.vb"
    Inherits="Web.Base.ServerFileSystemBrowser" %>
<telerik:RadScriptBlock ID="RadScriptBlock1" runat="server">
<script type="text/javascript">
    function BeforeClientDoubleClickHandler(node) {
        $get('<%= TabToolBar1.ButtonSave.ClientID %>').click();
        return false;
    }

    function BeforeClientClickHandler(node) {
        if (node.Parent)
            $get('<%= HiddenFieldSelectedValue.ClientID %>').value = node.Value;
        else
            $get('<%= HiddenFieldSelectedValue.ClientID %>').value = "<%= HiddenFieldSelectedValue.ClientID %>";
    }
</script>
</telerik:RadScriptBlock>
<telerik:RadAjaxManagerProxy ID="RadAjaxManager1" runat="server">
</telerik:RadAjaxManagerProxy>
<tc:Panel ID="PanelContainer" SkinID="Panel" runat="server" IsHeaderContainer="true">
<div style="padding-bottom:5px;">
    <tc:HiddenField ID="HiddenFieldSelectedValue" runat="server" />
    <renmerio:TabToolBar ID="TabToolBar1" runat="server" MessageOnNewRow="true" DisableBottomBorder="false"
        DisableLeftBorder="true" DisableRightBorder="true" />
<% If Not DisableHiddenFiles() Then %><tc:CheckBox ID="CheckBoxShowHidden" SkinID="CheckBox" runat="server" AutoPostBack="true" />
<%End If%>
</div>
<div style="display:block;">
    <telerik:RadTreeView SkinID="RadTreeView" ID="t" runat="server" BeforeClientClick="BeforeClientClickHandler" BeforeClientDoubleClick="BeforeClientDoubleClickHandler">
</telerik:RadTreeView>
</div>
</tc:Panel>
