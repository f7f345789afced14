<%@ Import Namespace="Web.Base" %>
<%@ Control Language="VB" AutoEventWireup="false" Inherits="Web.Base.ServerResourceMonitorWidget" %>
<%@ Register TagPrefix="SolneZa" TagName="Servers" Src="~/Interface/Base/UserControls/objectselection/Servers.ascx" %>

<div style="height:4px"></div>
<ajax:XmlHttpPanel ID="XmlHttpPanel1" runat="server" EnableClientScriptEvaluation="true" OnClientResponseEnded="SolneZa.LayoutManager.hidePageLoadingCover">
    <fieldset id="GroupBoxGeneralSettings" runat="server">
    <legend><SolneZa:Label ID="LabelSettingsLegend" runat="server" Text="General" EnableViewState="False"></SolneZa:Label></legend>
    <table cellspacing="0" cellpadding="2" border="0">
        <tr>
            <td><SolneZa:Label ID="LabelServerId" runat="server" Text="Server:" EnableViewState="False"></SolneZa:Label></td>
            <td>
                <SolneZa:Servers id="Servers1" runat="server" LoadOnDemand="true"></SolneZa:Servers>
            </td>
        </tr>
    </table>
    </fieldset>
    <fieldset id="GroupBoxCpu" runat="server">
    <legend><SolneZa:Label ID="LabelCpuLegend" runat="server" Text="Processors" EnableViewState="False"></SolneZa:Label></legend>
    <table cellspacing="0" cellpadding="2" border="0" id="TableCpu" width="100%" runat="server"></table>
    <table cellspacing="0" cellpadding="2" border="0" id="TableCpuSettings" runat="server">
        <tr>
            <td></td>
            <td><SolneZa:CheckBox ID="CheckBoxCpuEnabled" runat="server" Text="Enabled"></SolneZa:CheckBox></td>
        </tr>
        <tr>
            <td></td>
            <td><SolneZa:CheckBox ID="CheckBoxCpuOnlyTotal" runat="server" Text="Only show total"></SolneZa:CheckBox></td>
        </tr>
        <tr>
            <td><SolneZa:Label ID="LabelCpuInterval" runat="server" Text="Refresh Interval:" EnableViewState="False"></SolneZa:Label></td>
            <td class="NoWrap">
                <SolneZa:NumericTextBox ID="NumericTextBoxCpuInterval" SkinID="NumericTextBoxUInt" runat="server"></SolneZa:NumericTextBox><SolneZa:Label ID="LabelCpuIntervalSeconds" runat="server" Text="seconds" EnableViewState="false"></SolneZa:Label>
            </td>
        </tr>
    </table>
    </fieldset>
    <fieldset id="GroupBoxMemory" runat="server">
    <legend><SolneZa:Label ID="LabelMemoryLabel" runat="server" Text="Memory" EnableViewState="False"></SolneZa:Label></legend>
    <table cellspacing="0" cellpadding="2" border="0" id="TableMemory" width="100%" runat="server"></table>
    <table cellspacing="0" cellpadding="2" border="0" id="TableMemorySettings" runat="server">
        <tr>
            <td></td>
            <td><SolneZa:CheckBox ID="CheckBoxMemoryEnabled" runat="server" Text="Enabled"></SolneZa:CheckBox></td>
        </tr>
        <tr>
            <td><SolneZa:Label ID="LabelMemoryInterval" runat="server" Text="Refresh Interval:" EnableViewState="False"></SolneZa:Label></td>
            <td class="NoWrap">
                <SolneZa:NumericTextBox ID="NumericTextBoxMemoryInterval" SkinID="NumericTextBoxUInt" runat="server"></SolneZa:NumericTextBox><SolneZa:Label ID="LabelMemoryIntervalSeconds" runat="server" Text="seconds" EnableViewState="False"></SolneZa:Label>
            </td>
        </tr>
    </table>
    </fieldset>
    <fieldset id="GroupBoxDrives" runat="server">
    <legend><SolneZa:Label ID="LabelDrives" runat="server" Text="Drives" EnableViewState="False"></SolneZa:Label></legend>
    <table cellspacing="0" cellpadding="2" border="0" id="TableDrives" width="100%" runat="server"></table>
    <table cellspacing="0" cellpadding="2" border="0" id="TableDrivesSettings" runat="server">
        <tr>
            <td></td>
            <td><SolneZa:CheckBox ID="CheckBoxDrivesEnabled" runat="server" Text="Enabled"></SolneZa:CheckBox></td>
        </tr>
        <tr>
            <td><SolneZa:Label ID="LabelDrivesInterval" runat="server" Text="Refresh Interval:" EnableViewState="False"></SolneZa:Label></td>
            <td class="NoWrap">
                <SolneZa:NumericTextBox ID="NumericTextBoxDrivesInterval" SkinID="NumericTextBoxUInt" runat="server"></SolneZa:NumericTextBox><SolneZa:Label ID="LabelDrivesIntervalSeconds" runat="server" Text="seconds" EnableViewState="False"></SolneZa:Label>
            </td>
        </tr>
    </table>
    </fieldset>
    <SolneZa:Panel ID="PanelSave" runat="server" Style="padding-bottom:5px;" Width="100%" HorizontalAlign="Center">
    <SolneZa:Button ID="ButtonSave" SkinID="SaveButton" runat="server" Text="Save" EnableViewState="False"></SolneZa:Button>
    </SolneZa:Panel>
</ajax:XmlHttpPanel>
