<%@ Control Language="VB" AutoEventWireup="false" Inherits="Web.GameHosting.GameKeys1" %>
<%@ Register TagPrefix="tca" TagName="Servers" Src="~/Interface/Base/UserControls/ObjectSelection/Servers.ascx" %>
<%@ Register TagPrefix="tca" TagName="Grid" Src="~/Interface/Base/UserControls/Grid/Grid.ascx" %>

<div style="width:100%;height:100%;position:relative;">
<tca:Grid runat="server" ID="GridGameKeys" CanAddNew="true" DataSourceAssembly="SolneZa.GameHosting.SDK" DataSourceClass="SolneZa.GameHosting.SDK.Objects.GameKey" OnRowClickUrl="~/Interface/GameHosting/EditGameKey.aspx?gameid={0}&gamekey={1}" AddNewUrl="~/Interface/GameHosting/CreateGameKey.aspx?gameid=$[gameid]" />
<solneza:Panel runat="server" ID="PanelImport" CssClass="HiddenToolBarPopupPanel ToolBarPopupPanel">
            <table border="0" cellpadding="0" cellspacing="0" class="Table" align="center">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName Top">
                        <solneza:Label ID="LabelKeys" SkinID="Label" EnableViewState="False" Text="Keys:" runat="server"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                        <solneza:TextBox SkinID="TextArea" TextMode="MultiLine" ToolTip="Enter the keys to import. One per line." runat="server" ID="TextBoxKeys"></solneza:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <solneza:Label ID="LabelServer" SkinID="Label" EnableViewState="False" Text="Server:" runat="server"></solneza:Label>
                    </td>
                    <td class="FieldValue">
                    <tca:Servers runat="server" ID="Servers1" AddEmptyItem="true" UseDefaultDataSource="true" BlankText="All servers" AutoDataBind="true" AutoPostBack="false" ToolTip="Select the server where the keys will be used. Leave blank to use the keys on any server. If the specified server is deleted, the keys are also deleted." />
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                    </td>
                    <td class="FieldValue">
                        <solneza:CheckBox runat="server" SkinID="CheckBox" Checked="True" ToolTip="Specify if the keys are hidden when used in the command line." ID="CheckBoxHide" Text="Hide"></solneza:CheckBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                    </td>
                    <td class="FieldValue">
                        <solneza:CheckBox runat="server" SkinID="CheckBox" Checked="True" ToolTip="Specify if the keys can be reused. If unchecked, the key will be deleted when the game service is deleted." ID="CheckBoxReusable" Text="Reusable"></solneza:CheckBox>
                    </td>
                </tr>
                <tr>
                    <td colspan="2" class="SolneZa_VerticalSpacer">
                    </td>
                </tr>
                <tr>
                    <td class="Centered" colspan="2">
                        <solneza:LinkButton runat="server" SkinID="LinkButton" ID="LinkButtonImport" Text="[ Import ]" DisableOnSubmit="false" />
                        <solneza:HyperLink runat="server" SkinID="HyperLinkCommand" ID="HyperLinkCancel" Text="[ Cancel ]" NavigateUrl="javascript: void ShowImportDialog();" />
                    </td>
                </tr>
                <tr>
                    <td class="Centered SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
            </table>
    </solneza:Panel>
</div>
<script type="text/javascript">
    function ShowImportDialog() {
        SolneZa.LayoutManager.fade('<%= PanelImport.ClientID %>');
    }
</script>
