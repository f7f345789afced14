<%@ Control Language="vb" AutoEventWireup="false" Inherits="Web.GameHosting.ServiceBukkitDevApi" %>
<%@ Register TagPrefix="dashboard" TagName="TabToolBar" Src="~/Interface/Base/UserControls/TabToolBar.ascx" %>
<%@ Register TagPrefix="telerik" Namespace="Telerik.Web.UI" Assembly="Telerik.Web.UI" %>
<solneza:Panel ID="PanelContainer" SkinID="Panel" runat="server" IsHeaderContainer="true">
<div>
    <dashboard:TabToolBar ID="TabToolBar1" runat="server" />
    <table border="0" cellpadding="0" cellspacing="0" class="Table">
        <tr>
            <td class="SolneZa_VerticalSpacer">
            </td>
        </tr>
        <tr>
            <td class="FieldName">
                <solneza:Label SkinID="Label" runat="server" ID="LabelBukGetCategory" EnableViewState="false"
                    Text='Category:' />
            </td>                    
            <td class="FieldValue">
                <solneza:DropDownList SkinID="DropDownList" runat="server" ID="DropDownListBukGetCategory"
                    DefaultFocus="true" AutoPostBack="true" />
            </td>
        </tr>
        <tr>
            <td class="SolneZa_VerticalSpacer">
            </td>
        </tr>
    </table>
</div>
<div style="display:block;">
    <solneza:RadGrid ID="GridPlugins" SkinID="SimpleGrid" runat="server" AutoGenerateColumns="false" GridLines="None"
        EnableLinqExpressions="false" AllowFilteringByColumn="True" AllowSorting="True"
        AllowPaging="true">
        <GroupingSettings CaseSensitive="false" />
        <MasterTableView CommandItemDisplay="None" CurrentResetPageIndexAction="SetPageIndexToFirst"
            DataKeyNames="Slug">
            <Columns>
                <telerik:GridTemplateColumn HeaderText="Name" DataField="Name" UniqueName="Name" AutoPostBackOnFilter="true"
                    FilterListOptions="VaryByDataType" SortExpression="Name">
                    <ItemTemplate>
                            <div class="NoWrap"><solneza:Label runat="server" ID="LabelName" CssClass="Label LabelBold" Text='<%# Eval("Name") %>'/></div>
                            <solneza:Label SkinID="Label" runat="server" ID="LabelComments" HtmlEncode="false"
                                Text='<%# Eval("Comments") %>' Visible='<%# Not SolneZa.SDK.Web.Theme.IsMobile() %>' />
                    </ItemTemplate>
                </telerik:GridTemplateColumn>
                <telerik:GridTemplateColumn HeaderText="Homepage" DataField="HomePageUrl" UniqueName="HomePageUrl"
                    AutoPostBackOnFilter="true" FilterListOptions="VaryByDataType" SortExpression="HomePageUrl">
                    <ItemTemplate>
                        <solneza:HyperLink SkinID="HyperLink" Target="_blank" runat="server" ID="HyperLinkHomePageUrl"
                            Text='<%# Eval("HomePageUrl") %>' NavigateUrl='<%# Eval("HomePageUrl") %>' />
                    </ItemTemplate>
                </telerik:GridTemplateColumn>
                <telerik:GridTemplateColumn HeaderText="Downloads" DataField="Downloads" UniqueName="Downloads"
                    AutoPostBackOnFilter="true" FilterListOptions="VaryByDataType" SortExpression="Downloads"
                    DataType="System.Int64">
                    <ItemTemplate>
                        <solneza:Label SkinID="Label" runat="server" ID="LabelDownloads"
                            HtmlEncode="false" Text='<%# String.Format("{0:n0}", Eval("Downloads")) %>' Visible='<%# Not SolneZa.SDK.Web.Theme.IsMobile() %>' />
                    </ItemTemplate>
                </telerik:GridTemplateColumn>
                <solneza:GridDropDownListEnum DataSourceTypeName="SolneZa.GameHosting.SDK.Objects.ModStatus, SolneZa.GameHosting.SDK"
                    HeaderText="Status" DataField="Status" UniqueName="Status" AutoPostBackOnFilter="true"
                    FilterListOptions="VaryByDataTypeAllowCustom" SortExpression="Status" />
                <telerik:GridTemplateColumn UniqueName="Action" HeaderText="Action" AllowFiltering="false">
                    <ItemTemplate>
                        <div class="NoWrap">
                            <solneza:LinkButton SkinID="LinkButton" runat="server" CommandName="Install" ID="LinkButtonInstall"
                                CommandArgument='<%# String.Format("{0}|{1}", Eval("Slug"), Eval("Version"))%>' Text='<%# Button_Install %>' OnClick="LinkButton_Click" OnLoad="LinkButton_Load"/>
                            <solneza:LinkButton SkinID="LinkButton" runat="server" CommandName="Uninstall" ID="LinkButtonUninstall"
                                CommandArgument='<%# String.Format("{0}|{1}", Eval("Slug"), Eval("Version"))%>' Text='<%# Button_Uninstall %>' OnClick="LinkButton_Click" OnLoad="LinkButton_Load" />
                        </div>
                    </ItemTemplate>
                </telerik:GridTemplateColumn>
            </Columns>
        </MasterTableView>
        <ClientSettings>
            <Scrolling AllowScroll="true" UseStaticHeaders="true" SaveScrollPosition="true" />
            <ClientEvents OnGridCreated="GridCreated" OnRowMouseOver="onRowMouseOverNoPointer"
                OnRowMouseOut="onRowMouseOut" />
        </ClientSettings>
    </solneza:RadGrid>
</div>
</solneza:Panel>
<telerik:RadScriptBlock runat="server" ID="RadScriptBlock1">
<script type="text/javascript">
    function GridCreated(sender, args) {
        SolneZa.LayoutManager.addHeaderResizeScript("resizeGridToMaxHeight('" + sender.get_id() + "')");
    }

    function ToggleDontRestart() {
        var tb = $find("<%= TabToolBar1.ToolBar.ClientID %>");
        var bt = tb.findItemByValue("SkipRestart");
        bt.blur();
    }
</script>
</telerik:RadScriptBlock>
