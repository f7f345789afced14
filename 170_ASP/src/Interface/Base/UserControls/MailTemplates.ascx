<%@ Control Language="VB" AutoEventWireup="false" Inherits="Web.Base.MailTemplates1" %>
<%@ Register Src="~/Interface/Base/UserControls/Grid/Grid.ascx" TagPrefix="uc" TagName="Grid" %>
<div style="width:100%;height:100%;position:relative;">
<uc:Grid ID="GridMailTemplates" runat="server" DataSourceClass="SolneZa.SDK.Objects.CustomMailTemplate" CanAddNew="false" EnableGrouping="false" EnablePaging="false" />
    
    <SolneZa:Panel ID="PanelNewMailTemplate" runat="server" CssClass="HiddenToolBarPopupPanel ToolBarPopupPanel">
            <table border="0" cellpadding="0" cellspacing="0" class="Table" align="center">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <SolneZa:Label ID="LabelBaseTemplate" SkinID="Label" runat="server" Text="Based On:" EnableViewState="false" />
                    </td>
                    <td class="FieldValue">
                        <SolneZa:DropDownList SkinID="DropDownList" ID="DropDownListBaseTemplates" DataTextField="Name"
                            DataValueField="UniqueKeyValue" runat="server">
                        </SolneZa:DropDownList>
                    </td>
                </tr>
                <tr>
                    <td colspan="2" class="SolneZa_VerticalSpacer">
                    </td>
                </tr>
                <tr>
                    <td class="Centered" colspan="2">
                        <SolneZa:LinkButton SkinID="LinkButton" ID="LinkButtonNew" runat="server" Text="[ New ]" />
                        <SolneZa:HyperLink SkinID="HyperLinkCommand" ID="HyperLinkCancel" runat="server" NavigateUrl="javascript: void ShowNewMailTemplateDialog();"
                            Text="[ Cancel ]">
                        </SolneZa:HyperLink>
                    </td>
                </tr>
                <tr>
                    <td class="Centered SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
            </table>
    </SolneZa:Panel>
</div>
<script type="text/javascript">
    function ShowNewMailTemplateDialog() {
        SolneZa.LayoutManager.fade('<%= PanelNewMailTemplate.ClientID %>');
    }
</script>
