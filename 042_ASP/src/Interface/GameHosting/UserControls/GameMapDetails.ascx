<%@ Control Language="VB" AutoEventWireup="false" CodeBehind="GameMapDetails.ascx.vb" Inherits="Web.GameHosting.GameMapDetails" %>
<telerik:RadAjaxManagerProxy ID="RadAjaxManager1" runat="server">
</telerik:RadAjaxManagerProxy>

<solneza:Panel ID="PanelContainer" runat="server" SkinID="Panel" IsHeaderContainer="True">
<div>
    <telerik:RadTabStrip SkinID="RadTabStrip" ID="RadTabStripMapDetails" runat="server"
        SelectedIndex="0" ValidationGroup="Map" MultiPageID="RadMultiPageMapDetails">
        <Tabs>
            <telerik:RadTab PageViewID="PageViewMapInformation"
                Text="General Information" ID="TabMapInfo" Visible="False" />
        </Tabs>
    </telerik:RadTabStrip>
    <solneza:TabToolBar ID="TabToolBar1" runat="server">
    </solneza:TabToolBar>
</div>
<div style="display:block;">
<telerik:RadMultiPage SkinID="RadMultiPage" ID="RadMultiPageMapDetails" runat="server" SelectedIndex="0">
    <telerik:RadPageView SkinID="RadPageView" ID="PageViewMapInformation" runat="server">
    <solneza:Panel ID="PanelInfoContainer" runat="server">
        <table cellspacing="0" cellpadding="0" border="0" class="Table">
            <tr>
                <td class="SolneZa_VerticalSpacer" colspan="2">
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <solneza:Label SkinID="Label" ID="LabelMapPackName" runat="server" Text="Name:" EnableViewState="False"
        ></solneza:Label>
                </td>
                <td class="FieldValue">
                    <solneza:TextBox SkinID="TextBox" ID="TextBoxMapPackName" runat="server" MaxLength="100" DefaultFocus="True"
            ToolTip="Specify the name shown to the user."></solneza:TextBox>
                    <div class="Validator"><solneza:RequiredFieldValidator ID="RequiredFieldValidatorMapPackName" runat="server" Display="Dynamic" ControlToValidate="TextBoxMapPackName"
                        ValidationGroup="Map" ErrorMessage="The map pack's name is required." SetFocusOnError="True" /></div>
                </td>
            </tr>
            <tr>
                <td class="FieldName" valign="top">
                    <solneza:Label SkinID="Label" ID="LabelComments" runat="server" EnableViewState="False"
        Text="Comments:"></solneza:Label>
                </td>
                <td class="FieldValue">
                    <solneza:TextBox SkinID="TextAreaWrap" ID="TextBoxComments" runat="server" TextMode="MultiLine"
            ToolTip="Comments for this map pack."></solneza:TextBox>
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <solneza:Label SkinID="Label" ID="LabelMapPackType" runat="server" Text="Type:"
        EnableViewState="False"></solneza:Label>
                </td>
                <td class="FieldValue">
                    <solneza:DropDownList SkinID="DropDownList" ID="DropDownListType" runat="server" EnumAssembly="SolneZa.GameHosting.SDK"
            EnumType="SolneZa.GameHosting.SDK.Resources.Objects.MapPackType" AutoPostBack="True">
        </solneza:DropDownList>
                </td>
            </tr>
            <tr id="TRCompressedFile" runat="server">
                <td class="FieldName">
                    <solneza:Label ID="LabelCompressedFile" SkinID="Label" runat="server" EnableViewState="False"
                        Text="File:"></solneza:Label>
                </td>
                <td class="FieldValue">
                    <solneza:TextBox SkinID="TextBox" ID="TextBoxCompressedFile" runat="server" MaxLength="255" DefaultFocus="True"
                        ToolTip="Specify name of the compressed file that contains the maps. The file should be placed in GameFiles\GameFolder\TCA.Maps\."></solneza:TextBox>
                </td>
            </tr>
            <tr id="TRFileExtensions" runat="server">
                <td class="FieldName">
                    <solneza:Label ID="LabelFileExtensions" SkinID="Label" runat="server" EnableViewState="False"
                        Text="File Extensions:"></solneza:Label>
                </td>
                <td class="FieldValue">
                    <solneza:TextBox SkinID="TextBox" ID="TextBoxFileExtensions" runat="server" MaxLength="255" DefaultFocus="True"
                        ToolTip="Specify the extensions of the map files. The files should be placed in GameFiles\GameFolder\TCA.Maps\. You can specify more than one extension by separating with ';'. For example: *.pk3;*.bsp"></solneza:TextBox>
                    </td>
            </tr>
            <tr id="TRExtractPath" runat="server">
                <td class="FieldName">
                    <solneza:Label SkinID="Label" ID="LabelExtractPath" runat="server" Text="Extract Path:"
                        EnableViewState="False"></solneza:Label>
                </td>
                <td class="FieldValue">
                    <solneza:TextBox SkinID="TextBox" ID="TextBoxExtractPath" runat="server" MaxLength="255" DefaultFocus="True"
                        ToolTip="Specify the path relative to the game server's root directory where the file will be extracted. Set blank to extract to the game server's root directory."></solneza:TextBox>
                </td>
            </tr>
            <tr id="TRCopyPath" runat="server">
                <td class="FieldName">
                    <solneza:Label SkinID="Label" ID="LabelCopyPath" runat="server" EnableViewState="False"
                        Text="Copy Path:"></solneza:Label>
                </td>
                <td class="FieldValue">
                    <solneza:TextBox SkinID="TextBox" ID="TextBoxCopyPath" runat="server" MaxLength="255" DefaultFocus="True"
                        ToolTip="Specify the path relative to the game server's root directory where the files will be copied."></solneza:TextBox>
                </td>
            </tr>
            <tr id="TRExtractFiles" runat="server">
                <td class="FieldName"></td>
                <td class="FieldValue">
                    <solneza:CheckBox SkinID="CheckBox" ID="CheckBoxExtractFiles" runat="server" Checked="True" Text="Extract files"
                        ToolTip="Specify if the files with supported compression formats will be extracted."></solneza:CheckBox>
                </td>
            </tr>
            <solneza:RecordInformation ID="RecordInformation1" runat="server"></solneza:RecordInformation>
            <tr>
                <td class="SolneZa_VerticalSpacer" colspan="2">
                </td>
            </tr>
        </table>
    </solneza:Panel>
    </telerik:RadPageView>
</telerik:RadMultiPage>
</div>
</solneza:Panel>
