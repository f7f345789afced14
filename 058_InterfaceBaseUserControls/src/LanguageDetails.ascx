<%@ Control Language="vb" AutoEventWireup="false" Inherits="Web.Base.LanguageDetails" CodeBehind="LanguageDetails.ascx.vb" %>
<%@ Register Src="tabtoolbar.ascx" TagName="tabtoolbar" TagPrefix="uc5" %>
<telerik:RadAjaxManagerProxy runat="server" ID="RadAjaxManager1">
</telerik:RadAjaxManagerProxy>
<SolneZaWeb:Panel SkinID="Panel" runat="server" ID="PanelContainer" IsHeaderContainer="true">
    <div>
        <telerik:RadTabStrip SkinID="RadTabStrip" runat="server" ID="RadTabStripLanguageDetails"
            MultiPageID="RadMultiPageLanguageDetails" SelectedIndex="0">
            <Tabs>
                <telerik:RadTab Text="Language Information" PageViewID="PageViewLanguageInfo" Selected="true"
                    Visible="false" ID="TabLanguageInfo" />
            </Tabs>
        </telerik:RadTabStrip>
        <uc5:tabtoolbar runat="server" ID="TabToolBar1" />
    </div>
    <telerik:RadMultiPage SkinID="RadMultiPage" runat="server" ID="RadMultiPageLanguageDetails" SelectedIndex="0">
        <telerik:RadPageView ID="PageViewLanguageInfo" SkinID="RadPageView" runat="server">
            <table border="0" cellpadding="0" cellspacing="0" class="Table">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"><SolneZaWeb:Label SkinID="Label" runat="server" ID="LabelId" Text="Id:" /></td>
                    <td class="FieldValue"><SolneZaWeb:Label SkinID="Label" runat="server" ID="LabelIdDisplay" /></td>
                </tr>
                <tr>
                    <td class="FieldName"><SolneZaWeb:Label SkinID="Label" runat="server" ID="LabelName" Text="Name:" /></td>
                    <td class="FieldValue"><SolneZaWeb:TextBox SkinID="TextBox" runat="server" ID="TextBoxName" /><SolneZaWeb:DropDownList SkinID="DropDownList" runat="server" ID="DropDownListLanguages"
                            AutoPostBack="true" DataTextField="NativeName" DataValueField="Name" /></td>
                </tr>
                <tr>
                    <td class="FieldName"></SolneZaWeb:Label></td>
                    <td class="FieldValue"><SolneZaWeb:CheckBox runat="server" ID="CheckBoxDefault" Text="Default language" /></td>
                </tr>
                <tr>
                    <td class="FieldName"><SolneZaWeb:Label SkinID="Label" runat="server" ID="LabelNumberFormat" Text="Number Format:" /></td>
                    <td class="FieldValue"><SolneZaWeb:Label SkinID="Label" runat="server" ID="LabelNumberDisplay" /></td>
                </tr>
                <tr>
                    <td class="FieldName"><SolneZaWeb:Label SkinID="Label" runat="server" ID="LabelTimeFormat" Text="Time Format:" /></td>
                    <td class="FieldValue"><SolneZaWeb:Label SkinID="Label" runat="server" ID="LabelTimeDisplay" /></td>
                </tr>
                <tr>
                    <td class="FieldName"><SolneZaWeb:Label SkinID="Label" runat="server" ID="LabelShortDateFormat" Text="Short Date Format:" /></td>
                    <td class="FieldValue"><SolneZaWeb:Label SkinID="Label" runat="server" ID="LabelShortDateDisplay" /></td>
                </tr>
                <tr>
                    <td class="FieldName"><SolneZaWeb:Label SkinID="Label" runat="server" ID="LabelLongDateFormat" Text="Long Date Format:" /></td>
                    <td class="FieldValue"><SolneZaWeb:Label SkinID="Label" runat="server" ID="LabelLongDateDisplay" /></td>
                </tr>
            </table>
        </telerik:RadPageView>
    </telerik:RadMultiPage>
</SolneZaWeb:Panel>
