<%@ Control Language="VB" AutoEventWireup="false" CodeBehind="WidgetContainer.ascx.vb" Inherits="Web.Base.WidgetContainer" %>

<telerik:RadAjaxManagerProxy runat="server" ID="RadAjaxManagerProxy1">
</telerik:RadAjaxManagerProxy>
<telerik:RadDockLayout ID="RadDockLayout1" EnableEmbeddedSkins="false" Skin="SolneZa" Visible="true" runat="server">
    <table cellspacing="0" cellpadding="0" border="0" class="Table Widgets">
        <tr>
            <td colspan="5">
                    <sdk:Message SkinID="Message" ID="Message2" runat="server">
                    </sdk:Message>
            </td>
        </tr>
        <tr>
            <td class="Top">
                <telerik:RadDockZone ID="RadDockZone1" runat="server" MinHeight="300px" MinWidth="375px" Width="375px" BorderStyle="None">
                </telerik:RadDockZone>
            </td>
            <td class="Top">
                <telerik:RadDockZone ID="RadDockZone2" runat="server" MinHeight="300px" MinWidth="375px" Width="375px" BorderStyle="None">
                </telerik:RadDockZone>
            </td>
            <td class="Top">
                <telerik:RadDockZone ID="RadDockZone3" runat="server" MinHeight="300px" MinWidth="375px" Width="375px" BorderStyle="None">
                </telerik:RadDockZone>
            </td>
            <td class="Top">
                <telerik:RadDockZone ID="RadDockZone4" runat="server" MinHeight="300px" MinWidth="375px" Width="375px" BorderStyle="None">
                </telerik:RadDockZone>
            </td>
            <td class="Top">
                <telerik:RadDockZone ID="RadDockZone5" runat="server" MinHeight="300px" MinWidth="375px" Width="375px" BorderStyle="None">
                </telerik:RadDockZone>
            </td>
        </tr>
    </table>
</telerik:RadDockLayout>
<telerik:RadScriptBlock runat="server" ID="RadScriptBlock1">
<script type="text/javascript">
    function <%= Me.ClientID%>ResizeDockZones() {
        var footerheight=0;
        if ($get("footer"))
            footerheight = $get("footer").offsetHeight;
            
        var dz1 = $get("<%= RadDockZone1.ClientID%>");
        var dz2 = $get("<%= RadDockZone2.ClientID%>");
        var dz3 = $get("<%= RadDockZone3.ClientID%>");
        var dz4 = $get("<%= RadDockZone4.ClientID%>");
        var dz5 = $get("<%= RadDockZone5.ClientID%>");
    }
    function <%= Me.ClientID%>ConfigureWidgets() {
        SolneZa.LayoutManager.fade('<%= PanelConfiguration.ClientID%>');
    }
</script>
</telerik:RadScriptBlock>
<sdk:Panel ID="PanelConfiguration" runat="server" CssClass="HiddenToolBarPopupPanel AddWidgetPanel" style="display: none; opacity: 0;">
        <sdk:Panel ID="PanelConfigContainer" runat="server">
        <table border="0" cellpadding="0" cellspacing="0" class="Table" align="center">
            <tr>
                <td class="SolneZa_VerticalSpacer" colspan="2">
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <sdk:Label SkinID="Label" ID="LabelModule" runat="server" Text="Module:" EnableViewState="false" />
                </td>
                <td class="FieldValue">
                    <sdk:DropDownList ID="DropDownListModule" DataValueField="ModuleId" DataTextField="Name" AutoPostBack="True" runat="server">
                    </sdk:DropDownList>
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <sdk:Label SkinID="Label" ID="LabelWidget" runat="server" Text="Widget:" EnableViewState="false" />
                </td>
                <td class="FieldValue">
                    <sdk:DropDownList ID="DropDownListWidget" DataValueField="UserControlId" SkinID="DropDownList" DataTextField="TabHeader" runat="server">
                    </sdk:DropDownList>
                </td>
            </tr>
            <tr>
                <td colspan="2" class="SolneZa_VerticalSpacer"></td>
            </tr>
            <tr>
                <td class="Centered" colspan="2">
                    <sdk:LinkButton SkinID="LinkButton" ID="LinkButtonAdd" Text="[ Add ]" runat="server"></sdk:LinkButton> <sdk:HyperLink SkinID="HyperLinkCommand" ID="HyperLinkCancel" Text="[ Cancel ]" runat="server"></sdk:HyperLink>
                </td>
            </tr>
            <tr>
                <td class="Centered SolneZa_VerticalSpacer" colspan="2">
                    <sdk:Message SkinID="Message" ID="Message1" runat="server">
                    </sdk:Message>
                </td>
            </tr>
        </table>
        </sdk:Panel>
</sdk:Panel>
