<%@ Control Language="VB" AutoEventWireup="false" Inherits="Web.Base.UserPackageInformation" %>
<%@ Register Src="RecordInformation.ascx" TagName="RecordInformation" TagPrefix="web" %>
<solneza:Panel ID="PanelContainer" runat="server" SkinID="Panel" IsHeaderContainer="true">
    <div class="BottomBorder">
        <telerik:RadTabStrip ID="RadTabStripPackageHome" runat="server" SkinID="RadTabStrip" SelectedIndex="0"
            MultiPageID="RadMultiPagePackageHome">
            <Tabs>
                <telerik:RadTab ID="TabPackageInfo" runat="server" Text="$[UserPackage.PackageName]"
                    PageViewID="PageViewPackageInfo">
                </telerik:RadTab>
                <telerik:RadTab ID="TabPackageSummary" runat="server" Text="Summary" PageViewID="PageViewPackageSummary">
                </telerik:RadTab>
                <telerik:RadTab ID="TabPackageActions" runat="server" Text="Actions" PageViewID="PageViewPackageActions">
                </telerik:RadTab>
            </Tabs>
        </telerik:RadTabStrip>
    </div>
    <telerik:RadMultiPage ID="RadMultiPagePackageHome" SkinID="RadMultiPage" runat="server"
        SelectedIndex="0">
            <telerik:RadPageView ID="PageViewPackageInfo" SkinID="RadPageView" runat="server">
                <div class="ObjectInformationContainer">
                <table cellspacing="0" cellpadding="0" border="0" class="Table">
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <solneza:Label ID="LabelUserPackageStatus" runat="server" SkinID="Label" EnableViewState="false"
                                Text="Status:" />
                        </td>
                        <td class="FieldValue">
                            <solneza:Label ID="LabelUserPackageStatusDisplay" runat="server" SkinID="Label" EnableViewState="false"
                                EnumType="SolneZa.SDK.Resources.Objects.PackageStatus" EnumAssembly="SolneZa.SDK" />
                        </td>
                    </tr>
                    <solneza:PlaceHolder ID="PlaceHolderRecordInformation" runat="server"
                        RequiredPermissions="({07405876-e8c2-4b24-a774-4ef57f596384,0,8})({07405876-e8c2-4b24-a774-4ef57f596384,-1,16})">
                        <web:RecordInformation ID="RecordInformation1" runat="server" />
                        <tr>
                            <td class="SolneZa_MediumVerticalSpacer" colspan="2">
                            </td>
                        </tr>
                        <tr>
                            <td class="Centered" colspan="2">
                                <solneza:Button ID="ButtonSavePackage" runat="server" SkinID="SaveButton" EnableViewState="false"
                                    Text="Save" DefaultButton="true" />
                            </td>
                        </tr>
                    </solneza:PlaceHolder>
                    <tr>
                        <td class="Centered SolneZa_VerticalSpacer" colspan="2">
                            <solneza:Message ID="Message1" runat="server" SkinID="Message">
                            </solneza:Message>
                        </td>
                    </tr>
                </table>
                </div>
            </telerik:RadPageView>
            <telerik:RadPageView ID="PageViewPackageSummary" SkinID="RadPageView" runat="server">
                <table border="0" cellpadding="0" cellspacing="0" class="Table">
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                    <solneza:PlaceHolder ID="PlaceHolderSummary" runat="server" />
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                </table>
            </telerik:RadPageView>
            <telerik:RadPageView ID="PageViewPackageActions" SkinID="RadPageView" runat="server">
                <solneza:Panel ID="PanelActions" runat="server">
                    <table border="0" cellpadding="0" cellspacing="0" class="Table">
                        <tr>
                            <td class="SolneZa_VerticalSpacer" colspan="2">
                            </td>
                        </tr>
                        <solneza:PlaceHolder ID="PlaceHolderActions" runat="server" />
                        <tr>
                            <td class="SolneZa_VerticalSpacer" colspan="2">
                            </td>
                        </tr>
                    </table>
                </solneza:Panel>
            </telerik:RadPageView>
        </telerik:RadMultiPage>
</solneza:Panel>
