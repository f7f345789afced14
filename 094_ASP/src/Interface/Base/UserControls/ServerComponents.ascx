<%@ Control Language="VB" AutoEventWireup="false" Inherits="Web.Base.ServerComponents1" %>
<%@ Register Src="~/Interface/Base/UserControls/Grid/Grid.ascx" TagPrefix="tc" TagName="Grid" %>
<%@ Register Src="~/Interface/Base/UserControls/TabToolBar.ascx" TagPrefix="tc" TagName="TabToolBar" %>


<telerik:RadAjaxManagerProxy ID="RadAjaxManagerProxy1" runat="server">
</telerik:RadAjaxManagerProxy>
<table border="0" cellpadding="0" cellspacing="0" class="Table">
    <tr>
        <td class="Top">
            <telerik:RadTabStrip runat="server" ID="RadTabStripServerComponents" MultiPageID="RadMultiPageServerComponents" SkinID="RadTabStrip" SelectedIndex="0">
                <Tabs>
                    <telerik:RadTab runat="server" ID="TabServerComponents" Text="Server Components" PageViewID="PageViewServerComponents">
                    </telerik:RadTab>
                </Tabs>
            </telerik:RadTabStrip>
            <tc:TabToolBar runat="server" ID="TabToolBar1" />
        </td>
    </tr>
    <tr>
        <td>
            <telerik:RadMultiPage runat="server" ID="RadMultiPageServerComponents" SkinID="RadTabStrip" SelectedIndex="0">
                <telerik:RadPageView SkinID="RadPageView" runat="server" ID="PageViewServerComponents" Selected="true">
                        <table  cellspacing="0" cellpadding="0" border="0">
                            <tr>
                                <td class="SolneZa_VerticalSpacer" colspan="2"></td>
                            </tr>
                            <tr>
                                <td colspan="2" class="Centered">
                                    <tc:Grid runat="server" ID="GridComponents" DataSourceAssembly="SolneZa.SDK"
                                    DataSourceClass="SolneZa.SDK.Objects.ModuleComponent" ShowCursorOnMouseOverRow="false" EnableFiltering="false"
                                    EnableRowSelection="True" EnableMultiRowSelection="true" EnableSelectAll="false"
                                    EnableExport="True" EnableRefresh="true" EnableSorting="true"></tc:Grid>
                                </td>
                            </tr>
                            <tr>
                                <td class="SolneZa_VerticalSpacer" colspan="2"></td>
                            </tr>
                        </table>
                </telerik:RadPageView>
            </telerik:RadMultiPage>
        </td>
    </tr>
</table>
