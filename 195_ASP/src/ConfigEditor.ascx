<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="ConfigEditor.ascx.vb" Inherits="Web.GameHosting.ConfigEditor1" %>

    <tr>
        <td class="SolneZa_VerticalSpacer" colspan="2"></td>
    </tr>
    <tr>
        <td colspan="2" class="Top">
            <telerik:radpanelbar id="RadPanelbarConfigEditors" SkinID="RadPanelbar" runat="server">
                <CollapseAnimation Type="Linear" Duration="75" />
                <ExpandAnimation Type="Linear" Duration="75" />
            </telerik:radpanelbar>
        </td>
    </tr>
    <tr>
        <td class="SolneZa_VerticalSpacer" colspan="2"></td>
    </tr>
