<%@ Control Language="VB" AutoEventWireup="false" CodeBehind="DatacenterLicenseDetails.ascx.vb" Inherits="DatacenterLicenseDetails" %>
<%@ Register Src="TabToolBar.ascx" TagName="TabToolBar" TagPrefix="uc1" %>
<telerik:RadAjaxManagerProxy ID="RadAjaxManager1" runat="server">

</telerik:RadAjaxManagerProxy>
<solneza:Panel runat="server" IsHeaderContainer="true" ID="PanelContainer" SkinID="Panel">
<div>
    <telerik:RadTabStrip ID="RadTabStripLicenseDetails" runat="server" SkinID="RadTabStrip" MultiPageID="RadMultiPageLicenseDetails" SelectedIndex="0">
        <Tabs>
            <telerik:RadTab Text="License Settings" PageViewID="PageViewLicenseInformation" runat="server" ID="TabLicenseInfo"></telerik:RadTab>
        </Tabs>
    </telerik:RadTabStrip>
    <uc1:TabToolBar ID="TabToolBar1" runat="server" />
</div>
<div style="display:block;">
<telerik:RadMultiPage ID="RadMultiPageLicenseDetails" SkinID="RadMultiPage" SelectedIndex="0" runat="server">
        <telerik:RadPageView ID="PageViewLicenseInformation" SkinID="RadPageView" Selected="True" runat="server">
            <table cellspacing="0" cellpadding="0" border="0" class="Table">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <solneza:Label ID="LabelLicense" SkinID="Label" runat="server" Text="License:" EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:Label ID="LabelLicenseDisplay" SkinID="Label" runat="server"></solneza:Label>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <solneza:Label ID="LabelStatus" SkinID="Label" runat="server" Text="Status:" EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:DropDownList ID="DropDownListStatus" SkinID="DropDownList" runat="server" EnumType="SolneZa.SDK.Resources.Objects.BillingStatus" EnumAssembly="SolneZa.SDK"></solneza:DropDownList>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName Top">
                        <solneza:Label ID="LabelNotes" SkinID="Label" runat="server" Text="Notes:" EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:TextBox ID="TextBoxNotes" SkinID="TextArea" runat="server" TextMode="MultiLine"></solneza:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <solneza:Label ID="LabelDCSyncUrl" SkinID="Label" runat="server" Text="Sync Url:" EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:TextBox ID="TextBoxDCSyncUrl" SkinID="TextBox" runat="server" MaxLength="255" ToolTip="URL to fileserver.aspx used by the datacenter client to download the game configuration files."></solneza:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <solneza:Label ID="LabelDCDownloadServer" SkinID="Label" runat="server" Text="Download Server:" EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:TextBox ID="TextBoxDCDownloadServer" SkinID="TextBox" runat="server" MaxLength="25" ToolTip="FTP and port used by the datacenter client to download the game files."></solneza:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <solneza:Label ID="LabelDCDownloadUser" SkinID="Label" runat="server" Text="Download User:" EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:TextBox ID="TextBoxDCDownloadUser" SkinID="TextBox" runat="server" MaxLength="25" ToolTip="FTP username used by the datacenter client to download the game configurations and files."></solneza:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName Top">
                        <solneza:Label ID="LabelDCDownloadPassword" SkinID="Label" runat="server" Text="Download Password:" EnableViewState="False"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:TextBox ID="TextBoxDCDownloadPassword" SkinID="TextBox" runat="server" MaxLength="25" TextMode="Password" ToolTip="FTP password used by the datacenter client to download the game configurations and files."></solneza:TextBox>
                        <div class="StaticValidator" style="padding-top:5px;"><solneza:Label ID="LabelInformation" runat="server" HtmlEncode="false" Text="Leave sync URL, download server, user and password blank to use the default settings." EnableViewState="False"></solneza:Label></div>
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
</solneza:Panel>
