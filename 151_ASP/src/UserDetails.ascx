<%@ Control Language="VB" AutoEventWireup="false" Inherits="Web.SolneZaFtp.UserDetails" %>
<%@ Register TagPrefix="TWC" TagName="TabToolBar" Src="~/Interface/Base/UserControls/TabToolBar.ascx" %>
<%@ Register TagPrefix="TWC" TagName="VirtualFileSystem" Src="~/Interface/Base/UserControls/VirtualFileSystem.ascx" %>
<SolneZa:Panel ID="PanelContainer" SkinID="Panel" runat="server" IsHeaderContainer="true">
<div>
    <telerik:RadTabStrip ID="RadTabStripFileSystemPermissions" runat="server" SkinID="RadTabStrip" MultiPageID="RadMultiPageFileSystemPermissions" SelectedIndex="0">
        <Tabs>
            <telerik:RadTab runat="server" ID="TabCustomVirtualDirectories" Text="Custom Virtual Directories" PageViewID="PageViewCustomVirtualDirectories" />
            <telerik:RadTab runat="server" ID="TabFtpSettings" Text="FTP Settings" PageViewID="PageViewFtpSettings" Visible="false"/>
        </Tabs>
    </telerik:RadTabStrip>
    <TWC:TabToolBar ID="TabToolBar1" runat="server" />
</div>
<div style="display:block;">
<telerik:RadMultiPage ID="RadMultiPageFileSystemPermissions" runat="server" SkinID="RadMultiPage" SelectedIndex="0">
    <telerik:RadPageView ID="PageViewCustomVirtualDirectories" runat="server" SkinID="RadPageView" Selected="true">
        <TWC:VirtualFileSystem ID="VirtualFileSystem1" runat="server" ></TWC:VirtualFileSystem>
    </telerik:RadPageView>
    <telerik:RadPageView ID="PageViewFtpSettings" runat="server" SkinID="RadPageView">
        No settings yet...
    </telerik:RadPageView>
</telerik:RadMultiPage>
</div>
</SolneZa:Panel>
