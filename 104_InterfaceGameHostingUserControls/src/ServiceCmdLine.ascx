<%@ Control Language="VB" AutoEventWireup="false" Inherits="Web.GameHosting.ServiceCmdLine1" %>
<solneza:Panel ID="PanelContainer" runat="server" SkinID="Panel" IsHeaderContainer="true">
    <div>
        <telerik:RadTabStrip ID="RadTabStripCmdLines" SkinID="RadTabStrip" MultiPageID="RadMultiPageCmdLines" SelectedIndex="0" runat="server">
            <Tabs>
                <telerik:RadTab ID="TabPredefCmdLines" Text="Predefined Commandlines" PageViewID="PageViewPredefCmdLines"></telerik:RadTab>
                <telerik:RadTab ID="TabCustomCmdLines" Text="Custom Commandlines" PageViewID="PageViewCustomCmdLines"></telerik:RadTab>
            </Tabs>
        </telerik:RadTabStrip>
    </div>
    <telerik:RadMultiPage ID="RadMultiPageCmdLines" SkinID="RadMultiPage" SelectedIndex="0" runat="server">
        <telerik:RadPageView ID="PageViewPredefCmdLines" SkinID="RadPageView" runat="server" Selected="true">
            <solneza:grid ID="GridPredefCmdLines" runat="server" EnableExport="false"
                    EnableFiltering="false" EnableGridSettings="false" PostBackOnRowClick="false"
                    EnableRefresh="false" ShowCursorOnMouseOverRow="false" EnableCache="false" EnableGrouping="false" />
        </telerik:RadPageView>
        <telerik:RadPageView ID="PageViewCustomCmdLines" SkinID="RadPageView" runat="server">
            <solneza:grid ID="GridCustomCmdLines" runat="server" EnableExport="false"
                    EnableFiltering="false" EnableGridSettings="false" PostBackOnRowClick="false" CanAddNew="true"
                    EnableRefresh="false" EnableCache="false" EnableGrouping="false" />
        </telerik:RadPageView>
    </telerik:RadMultiPage>
</solneza:Panel>

    <script type="text/javascript">
        function ToggleDontRestart1() {
            var tb = $find("<%= GridPredefCmdLines.ToolBar.ClientID %>");
            var bt = tb.findItemByValue("SkipRestart");
            bt.blur();

            var tb2 = $find("<%= GridCustomCmdLines.ToolBar.ClientID %>");
            var bt = tb.findItemByValue("SkipRestart");
            bt.blur();
        }


        function ToggleDontRestart() {
            var tb = $find("<%= GridCustomCmdLines.ToolBar.ClientID %>");
            var bt = tb.findItemByValue("SkipRestart");
            bt.blur();

            var tb2 = $find("<%= GridPredefCmdLines.ToolBar.ClientID %>");
            var bt = tb.findItemByValue("SkipRestart");

            if (bt.isChecked() == true) {
                bt.setState(0);
            } else {
                bt.setState(1);
            }
        }
    </script>
