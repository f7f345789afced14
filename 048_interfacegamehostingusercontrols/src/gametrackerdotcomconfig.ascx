<%@ Control Language="VB" AutoEventWireup="false" EnableViewState="true" Inherits="Web.GameHosting.GameTrackerDotComConfig1" %>
<%@ Register Src="~/Interface/Base/UserControls/TabToolBar.ascx" TagName="TabToolBar" TagPrefix="SolneZaWeb" %>
<%@ Register Src="~/Interface/Base/UserControls/RecordInformation.ascx" TagName="RecordInformation" TagPrefix="SolneZaWeb" %>
<telerik:RadAjaxManagerProxy ID="RadAjaxManager1" runat="server">
    <AjaxSettings>
        <telerik:AjaxSetting AjaxControlID="LinkButtonDownloadGames">
            <UpdatedControls>
                <telerik:AjaxUpdatedControl ControlID="DropDownListGames" />
            </UpdatedControls>
        </telerik:AjaxSetting>
    </AjaxSettings>
</telerik:RadAjaxManagerProxy>
<SolneZaWeb:Panel runat="server" ID="PanelContainer" SkinID="Panel" IsHeaderContainer="true">
<div>
        <telerik:RadTabStrip runat="server" ID="RadTabStripMonitoringConfig" SkinID="RadTabStrip" MultiPageID="RadMultiPageMonitoringConfig" SelectedIndex="0">
            <Tabs>
                <telerik:RadTab runat="server" ID="TabGeneral" Text="General Information" PageViewID="PageViewGeneral" />
                <telerik:RadTab runat="server" ID="TabCustomCode" Text="Custom Code" PageViewID="PageViewCustomCode" />
            </Tabs>
        </telerik:RadTabStrip>
        <SolneZaWeb:TabToolBar ID="TabToolBar1" runat="server" />
</div>
<div style="display:block;">
    <telerik:RadMultiPage runat="server" ID="RadMultiPageMonitoringConfig" SkinID="RadMultiPage" SelectedIndex="0">
        <telerik:RadPageView runat="server" ID="PageViewGeneral" SkinID="RadPageView">
            <SolneZaWeb:Panel runat="server" ID="PanelGeneralContainer">
                <table cellspacing="0" cellpadding="0" border="0" class="Table">
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <SolneZaWeb:CheckBox ID="CheckBoxEnableIntegration" runat="server" SkinID="CheckBox" Text="Enable GameTracker.com integration" ToolTip="Enable GameTracker.com banners and widgets." />
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <SolneZaWeb:CheckBox ID="CheckBoxSubmitAfterCreating" runat="server" SkinID="CheckBox" Text="Automatically submit public services" ToolTip="Submits public services to GameTracker.com after being created." />
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <SolneZaWeb:CheckBox ID="CheckBoxSubmitAfterCreatingPrivate" runat="server" SkinID="CheckBox" Text="Automatically submit private services" ToolTip="Submits private services to GameTracker.com after being created." />
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <SolneZaWeb:CheckBox ID="CheckBoxEnableUserSubmission" runat="server" SkinID="CheckBox" Text="Allow manual submission by user" ToolTip="Allow the user to submit the service manually. Administrators will always have this option enabled." />
                        </td>
                    </tr>
                    <tr runat="server" visible="false">
                        <td class="FieldName"><SolneZaWeb:Label ID="LabelGameType" runat="server" SkinID="Label" Text="Type:" EnableViewState="false" /></td>
                        <td class="FieldValue">
                            <SolneZaWeb:DropDownList ID="DropDownListGames" runat="server" DataTextField="Value" DataValueField="Key" ToolTip="Select the game or voice server type." />
                            <SolneZaWeb:LinkButton runat="server" ID="LinkButtonDownloadGames" SkinID="LinkButton" ToolTip="Update the list of games supported by GameTracker.com">
                                <SolneZaWeb:Image runat="server" ID="ImageRestart" SkinID="ImageRestart" />
                            </SolneZaWeb:LinkButton>
                        </td>
                    </tr>
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                    <tr>
                        <td class="Centered" colspan="2">
                            <SolneZaWeb:Label ID="LabelBanners" runat="server" SkinID="Label" Text="Server Banners" EnableViewState="false" />
                        </td>
                    </tr>
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <SolneZaWeb:CheckBox ID="CheckBoxDisplay560x85Banner" runat="server" SkinID="CheckBox" Text="Display the 560x95 banner" />
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <SolneZaWeb:CheckBox ID="CheckBoxDisplay350x20Banner" runat="server" SkinID="CheckBox" Text="Display the 350x20 banner" />
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <SolneZaWeb:CheckBox ID="CheckBoxDisplay160Banner" runat="server" SkinID="CheckBox" Text="Display the 160px vertical banner" />
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <SolneZaWeb:CheckBox ID="CheckBoxDisplayHtmlBanner" runat="server" SkinID="CheckBox" Text="Display the HTML vertical banner" />
                        </td>
                    </tr>
                    <SolneZaWeb:RecordInformation runat="server" ID="RecordInformation1" />
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                </table>
            </SolneZaWeb:Panel>
        </telerik:RadPageView>
        <telerik:RadPageView runat="server" ID="PageViewCustomCode" SkinID="RadPageView">
            <table cellspacing="0" cellpadding="0" border="0" class="Table">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="Centered" colspan="2">
                        <SolneZaWeb:Label ID="LabelCustom560x95BannerCode" runat="server" SkinID="Label" Text="Custom 560x95 Banner Code" EnableViewState="false" />
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td colspan="2">
                        <telerik:RadTabStrip runat="server" ID="RadTabStripCustom560x95BannerCode" SkinID="RadTabStrip" MultiPageID="RadMultiPageCustom560x95BannerCode" Width="350px" SelectedIndex="0">
                            <Tabs>
                                <telerik:RadTab runat="server" Text="Website/Blog Code" ID="TabCustom560x95BannerHtmlCode" PageViewID="PageViewCustom560x95BannerHtmlCode" Selected="true" />
                                <telerik:RadTab runat="server" Text="Forum Code" ID="TabCustom560x95BannerForumCode" PageViewID="PageViewCustom560x95BannerForumCode" />
                            </Tabs>
                        </telerik:RadTabStrip>
                        <telerik:RadMultiPage runat="server" ID="RadMultiPageCustom560x95BannerCode" SkinID="RadMultiPage" SelectedIndex="0">
                            <telerik:RadPageView runat="server" ID="PageViewCustom560x95BannerHtmlCode" SkinID="RadPageView" Selected="true">
                                <SolneZaWeb:TextBox runat="server" ID="TextBoxCustom560x95BannerHtmlCode" SkinID="TextAreaWrap" TextMode="MultiLine" Width="560px" Height="95px" ToolTip="Custom code for the 560x95 banner. Leave blank to use the defaults. Use the <b>$[IpAddress]</b> and <b>$[Port]</b> variables to specify the IP and port." />
                            </telerik:RadPageView>
                            <telerik:RadPageView runat="server" ID="PageViewCustom560x95BannerForumCode" SkinID="RadPageView">
                                <SolneZaWeb:TextBox runat="server" ID="TextBoxCustom560x95BannerForumCode" SkinID="TextAreaWrap" TextMode="MultiLine" Width="560px" Height="95px" ToolTip="Custom code for the 560x95 banner. Leave blank to use the defaults. Use the <b>$[IpAddress]</b> and <b>$[Port]</b> variables to specify the IP and port." />
                            </telerik:RadPageView>
                        </telerik:RadMultiPage>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="Centered" colspan="2">
                        <SolneZaWeb:Label ID="LabelCustom350x20BannerCode" runat="server" SkinID="Label" Text="Custom 350x20 Banner Code" EnableViewState="false" /></SolneZaWeb:Label>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td colspan="2">
                        <telerik:RadTabStrip runat="server" ID="RadTabStripCustom350x20BannerCode" SkinID="RadTabStrip" MultiPageID="RadMultiPageCustom350x20BannerCode" Width="350px" SelectedIndex="0">
                            <Tabs>
                                <telerik:RadTab runat="server" Text="Website/Blog Code" ID="TabCustom350x20BannerHtmlCode" PageViewID="PageViewCustom350x20BannerHtmlCode" Selected="true" />
                                <telerik:RadTab runat="server" Text="Forum Code" ID="TabCustom350x20BannerForumCode" PageViewID="PageViewCustom350x20BannerForumCode" />
                            </Tabs>
                        </telerik:RadTabStrip>
                        <telerik:RadMultiPage runat="server" ID="RadMultiPageCustom350x20BannerCode" SkinID="RadMultiPage" SelectedIndex="0">
                            <telerik:RadPageView runat="server" ID="PageViewCustom350x20BannerHtmlCode" SkinID="RadPageView" Selected="true">
                                <SolneZaWeb:TextBox runat="server" ID="TextBoxCustom350x20BannerHtmlCode" SkinID="TextAreaWrap" TextMode="MultiLine" Width="560px" Height="95px" ToolTip="Custom code for the 350x20 banner. Leave blank to use the defaults. Use the <b>$[IpAddress]</b> and <b>$[Port]</b> variables to specify the IP and port." />
                            </telerik:RadPageView>
                            <telerik:RadPageView runat="server" ID="PageViewCustom350x20BannerForumCode" SkinID="RadPageView">
                                <SolneZaWeb:TextBox runat="server" ID="TextBoxCustom350x20BannerForumCode" SkinID="TextAreaWrap" TextMode="MultiLine" Width="560px" Height="95px" ToolTip="Custom code for the 350x20 banner. Leave blank to use the defaults. Use the <b>$[IpAddress]</b> and <b>$[Port]</b> variables to specify the IP and port." />
                            </telerik:RadPageView>
                        </telerik:RadMultiPage>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="Centered" colspan="2">
                        <SolneZaWeb:Label ID="LabelCustom160BannerCode" runat="server" SkinID="Label" Text="Custom 160px Vertical Banner Code" EnableViewState="false" /></SolneZaWeb:Label>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td colspan="2">
                        <telerik:RadTabStrip runat="server" ID="RadTabStripCustom160BannerCode" SkinID="RadTabStrip" MultiPageID="RadMultiPageCustom160BannerCode" Width="350px" SelectedIndex="0">
                            <Tabs>
                                <telerik:RadTab runat="server" Text="Website/Blog Code" ID="TabCustom160BannerHtmlCode" PageViewID="PageViewCustom160BannerHtmlCode" Selected="true" />
                                <telerik:RadTab runat="server" Text="Forum Code" ID="TabCustom160BannerForumCode" PageViewID="PageViewCustom160BannerForumCode" />
                            </Tabs>
                        </telerik:RadTabStrip>
                        <telerik:RadMultiPage runat="server" ID="RadMultiPageCustom160BannerCode" SkinID="RadMultiPage" SelectedIndex="0">
                            <telerik:RadPageView runat="server" ID="PageViewCustom160BannerHtmlCode" SkinID="RadPageView" Selected="true">
                                <SolneZaWeb:TextBox runat="server" ID="TextBoxCustom160BannerHtmlCode" SkinID="TextAreaWrap" TextMode="MultiLine" Width="560px" Height="95px" ToolTip="Custom code for the 160px vertical banner. Leave blank to use the defaults. Use the <b>$[IpAddress]</b> and <b>$[Port]</b> variables to specify the IP and port." />
                            </telerik:RadPageView>
                            <telerik:RadPageView runat="server" ID="PageViewCustom160BannerForumCode" SkinID="RadPageView">
                                <SolneZaWeb:TextBox runat="server" ID="TextBoxCustom160BannerForumCode" SkinID="TextAreaWrap" TextMode="MultiLine" Width="560px" Height="95px" ToolTip="Custom code for the 160px vertical banner. Leave blank to use the defaults. Use the <b>$[IpAddress]</b> and <b>$[Port]</b> variables to specify the IP and port." />
                            </telerik:RadPageView>
                        </telerik:RadMultiPage>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="Centered" colspan="2">
                        <SolneZaWeb:Label ID="LabelCustomHtmlBannerCode" runat="server" SkinID="Label" Text="Custom Html Banner Code" EnableViewState="false" />
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td colspan="2">
                        <telerik:RadTabStrip runat="server" ID="RadTabStripCustomHtmlBannerCode" SkinID="RadTabStrip" MultiPageID="RadMultiPageCustomHtmlBannerCode" Width="350px" SelectedIndex="0">
                            <Tabs>
                                <telerik:RadTab runat="server" Text="Website/Blog Code" ID="TabCustomHtmlBannerHtmlCode" PageViewID="PageViewCustomHtmlBannerHtmlCode" Selected="true" />
                                <telerik:RadTab runat="server" Text="Forum Code" ID="TabCustomHtmlBannerForumCode" PageViewID="PageViewCustomHtmlBannerForumCode" />
                            </Tabs>
                        </telerik:RadTabStrip>
                        <telerik:RadMultiPage runat="server" ID="RadMultiPageCustomHtmlBannerCode" SkinID="RadMultiPage" SelectedIndex="0">
                            <telerik:RadPageView runat="server" ID="PageViewCustomHtmlBannerHtmlCode" SkinID="RadPageView" Selected="true">
                                <SolneZaWeb:TextBox runat="server" ID="TextBoxCustomHtmlBannerHtmlCode" SkinID="TextAreaWrap" TextMode="MultiLine" Width="560px" Height="95px" ToolTip="Custom code for the HTML vertical banner. Leave blank to use the defaults. Use the <b>$[IpAddress]</b> and <b>$[Port]</b> variables to specify the IP and port." />
                            </telerik:RadPageView>
                            <telerik:RadPageView runat="server" ID="PageViewCustomHtmlBannerForumCode" SkinID="RadPageView">
                                <SolneZaWeb:TextBox runat="server" ID="TextBoxCustomHtmlBannerForumCode" SkinID="TextAreaWrap" TextMode="MultiLine" Width="560px" Height="95px" ToolTip="Custom code for the HTML vertical banner. Leave blank to use the defaults. Use the <b>$[IpAddress]</b> and <b>$[Port]</b> variables to specify the IP and port." />
                            </telerik:RadPageView>
                        </telerik:RadMultiPage>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
            </table>
        </telerik:RadPageView>
    </telerik:RadMultiPage>
</div>
</SolneZaWeb:Panel>
