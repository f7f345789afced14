<%@ Control Language="vb" AutoEventWireup="false" Inherits="Web.GameHosting.ServiceMove" %>
<%@ Register Src="~/Interface/Base/UserControls/TabToolBar.ascx" TagName="TabToolBar" TagPrefix="uc1" %>
<%@ Register Src="~/Interface/Base/UserControls/ObjectSelection/Servers.ascx" TagName="Servers1" TagPrefix="uc2" %>
<%@ Register Src="~/Interface/Base/UserControls/ObjectSelection/Servers.ascx" TagName="Servers2" TagPrefix="uc2" %>
<%@ Register Src="~/Interface/Base/UserControls/ObjectSelection/DateTime.ascx" TagName="DateTimePicker" TagPrefix="uc1" %>
<SolneZa:Panel runat="server" ID="PanelContainer" SkinID="Panel" IsHeaderContainer="true">
<div>
    <telerik:RadTabStrip runat="server" ID="RadTabStripMove" SkinID="RadTabStrip" MultiPageID="RadMultiPageMove" SelectedIndex="0">
        <Tabs>
            <telerik:RadTab runat="server" ID="TabConfig" Text="Configuration" PageViewID="PageViewConfig"></telerik:RadTab>
            <telerik:RadTab runat="server" ID="TabAdvanced" Text="Advanced" PageViewID="PageViewAdvanced"></telerik:RadTab>
        </Tabs>
    </telerik:RadTabStrip>
    <uc1:TabToolBar runat="server" ID="TabToolBar1" />
</div>
<telerik:RadMultiPage runat="server" ID="RadMultiPageMove" SkinID="RadMultiPage" SelectedIndex="0" ScrollBars="Auto">
    <telerik:RadPageView runat="server" ID="PageViewConfig" SkinID="RadPageView" Selected="true">
        <SolneZa:Panel runat="server" ID="PanelConfig">
            <table cellpadding="0" cellspacing="0" border="0" class="Table">
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName"></td>
                        <td class="FieldValue">
                            <SolneZa:CheckBox runat="server" ID="CheckBoxShowAllServers" SkinID="CheckBox" Text="Show other operating systems" AutoPostBack="true" ToolTip="Addional steps may be required to start the service on a different operating system." />
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <SolneZa:Label runat="server" ID="LabelMoveTo" SkinID="Label" EnableViewState="false" Text="Move To:" />
                        </td>
                        <td class="FieldValue">
                            <uc2:Servers1 runat="server" ID="Servers1" AddEmptyItem="true" UseDefaultDataSource="false" AutoDataBind="false" AutoPostBack="true" />
                            <uc2:Servers2 runat="server" ID="Servers2" AddEmptyItem="true" UseDefaultDataSource="false" AutoDataBind="false" AutoPostBack="true" />
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <SolneZa:Label runat="server" ID="LabelServerIp" SkinID="Label" EnableViewState="false" Text="Ip Address:" />
                        </td>
                        <td class="FieldValue">
                            <SolneZa:DropDownList runat="server" ID="DropDownListServerIps" SkinID="DropDownList" DataTextField="IpAddress" DataValueField="IpAddress"></SolneZa:DropDownList>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName"></td>
                        <td class="FieldValue">
                            <SolneZa:CheckBox ID="CheckBoxKeepOriginal" runat="server" Text="Keep original service" ToolTip="If checked, the original service will not be deleted. You will have one service on each server with the same configuration." AutoPostBack="true" />
                            <div ID="MoveReminder" class="StaticValidator" runat="server" style="padding-top:5px;" visible="true"><SolneZa:Label EnableViewState="false" ID="LabelMoveReminder" runat="server" Text="Prevent Data Loss<br/>If the move task fails, start it again instead of creating a new task or check 'Keep original service'." HtmlEncode="false" /></div>
                        </td>
                    </tr>
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
            </table>
        </SolneZa:Panel>
    </telerik:RadPageView>
    <telerik:RadPageView runat="server" ID="PageViewAdvanced" SkinID="RadPageView">
        <SolneZa:Panel runat="server" ID="PanelAdvanced">
            <table cellspacing="0" cellpadding="0" border="0" class="Table">
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <SolneZa:Label runat="server" ID="LabelScheduleMove" SkinID="Label" EnableViewState="false" Text="Move:" />
                        </td>
                        <td class="FieldValue">
                            <SolneZa:RadioButton runat="server" ID="RadioButtonMoveNow" SkinID="RadioButton" Checked="true" GroupName="MoveSchedule" Text="Now" AutoPostBack="true" />
                            <SolneZa:RadioButton runat="server" ID="RadioButtonMoveTime" SkinID="RadioButton" GroupName="MoveSchedule" Text="At the specified time" AutoPostBack="true" />
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <SolneZa:Label runat="server" ID="LabelCreateTime" SkinID="Label" EnableViewState="false" Text="Move Time:" />
                        </td>
                        <td class="FieldValue">
                            <uc1:DateTimePicker runat="server" ID="DateTimeMoveTime" />
                        </td>
                    </tr>
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                </table>
         </SolneZa:Panel>
    </telerik:RadPageView>
</telerik:RadMultiPage>
</SolneZa:Panel>
