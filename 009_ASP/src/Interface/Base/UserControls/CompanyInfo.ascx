<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="CompanyInfo.ascx.vb" Inherits="Web.Base.CompanyInfo1" %>
<%@ Register TagPrefix="interface" TagName="TabToolBar" Src="TabToolBar.ascx" %>

<asp:Panel ID="PanelContainer" runat="server" SkinID="Panel" IsHeaderContainer="true">
<div>
    <asp:RadTabStrip ID="RadTabStripCompanyInfo" runat="server" SkinID="RadTabStrip" MultiPageID="RadMultiPageCompanyInfo" SelectedIndex="0">
        <Tabs>
            <asp:RadTab ID="TabCompanyInfo" Text="Company Info" PageViewID="PageViewCompanyInfo" Visible="false" runat="server">
            </asp:RadTab>
        </Tabs>
    </asp:RadTabStrip>
    <interface:TabToolBar ID="TabToolBar1" runat="server" />
</div>
<div style="display:block;">
<asp:RadMultiPage ID="RadMultiPageCompanyInfo" runat="server" SkinID="RadMultiPage" SelectedIndex="0">
        <asp:RadPageView ID="PageViewCompanyInfo" SkinID="RadPageView" runat="server" Selected="true">
            <table cellspacing="0" cellpadding="0" border="0" class="Table">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <asp:Label ID="LabelCompanyName" runat="server" SkinID="Label" Text="Company Name:" EnableViewState="false"></asp:Label>
                    </td>
                    <td class="FieldValue">
                        <asp:TextBox ID="TextBoxCompanyName" SkinID="TextBox" runat="server" MaxLength="255">
                        </asp:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <asp:Label ID="LabelCompanyEmail" runat="server" SkinID="Label" Text="Company Email:" EnableViewState="false"></asp:Label>
                    </td>
                    <td class="FieldValue">
                        <asp:TextBox ID="TextBoxCompanyEmail" SkinID="TextBox" runat="server" MaxLength="255">
                        </asp:TextBox>
                        <div class="Validator"><asp:RegularExpressionValidator ID="RegularExpressionValidatorCompanyEmailValid" runat="server" Display="Dynamic" ErrorMessage="The company e-mail address is not valid." ValidationExpression="^[\w\.\-\+]+@[a-zA-Z0-9\-]+(\.[a-zA-Z0-9\-]{1,})*(\.[a-zA-Z]{2,10}){1,2}$" ControlToValidate="TextBoxCompanyEmail" ValidationGroup="CompanyInfo" SetFocusOnError="true">
                        </asp:RegularExpressionValidator></div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <asp:Label ID="LabelCompanyUrl" runat="server" SkinID="Label" Text="Company Website:" EnableViewState="false"></asp:Label>
                    </td>
                    <td class="FieldValue">
                        <asp:TextBox ID="TextBoxCompanyUrl" SkinID="TextBox" runat="server" MaxLength="255"
                            ToolTip="Url to the company website.">
                        </asp:TextBox>
                        <div class="Validator"><asp:RegularExpressionValidator runat="server" ID="RegularExpressionValidatorCompanyUrl" ControlToValidate="TextBoxCompanyUrl" Display="Dynamic" ValidationExpression="(ftp|http|https):\/\/(\w+:{0,1}\w*@)?(\S+)(:[0-9]+)?(\/|\/([\w#!:.?+=&%@!\-\/]))?" ValidationGroup="CompanyInfo" ErrorMessage="The company website url is not valid.">
                        </asp:RegularExpressionValidator></div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <asp:Label ID="LabelCompanyLogo" runat="server" SkinID="Label" Text="Company Logo:" EnableViewState="false"></asp:Label>
                    </td>
                    <td class="FieldValue">
                        <asp:TextBox ID="TextBoxCompanyLogo" SkinID="TextBox" runat="server" MaxLength="255"
                            ToolTip="Url to the company logo.">
                        </asp:TextBox>
                        <div class="Validator"><asp:RegularExpressionValidator runat="server" ID="RegularExpressionValidatorCompanyLogo" ControlToValidate="TextBoxCompanyLogo" Display="Dynamic" ValidationExpression="(ftp|http|https):\/\/(\w+:{0,1}\w*@)?(\S+)(:[0-9]+)?(\/|\/([\w#!:.?+=&%@!\-\/]))?" ValidationGroup="CompanyInfo" ErrorMessage="The url to the company logo is not valid.">
                        </asp:RegularExpressionValidator></div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <asp:Label ID="LabelControlPanelUrl" runat="server" SkinID="Label" Text="Control Panel Url:"
                            EnableViewState="false"></asp:Label>
                    </td>
                    <td class="FieldValue">
                        <asp:TextBox ID="TextBoxControlPanelUrl" SkinID="TextBox" runat="server" MaxLength="255"
                            ToolTip="Url to the control panel website.">
                        </asp:TextBox>
                        <div class="Validator"><asp:RequiredFieldValidator ID="RequiredFieldValidatorControlPanelUrl" runat="server" Display="Dynamic" ControlToValidate="TextBoxControlPanelUrl" ValidationGroup="CompanyInfo" ErrorMessage="The control panel url is required." SetFocusOnError="true">
                        </asp:RequiredFieldValidator>
                        <asp:RegularExpressionValidator ID="RegularExpressionValidatorControlPanelUrl" runat="server" ControlToValidate="TextBoxControlPanelUrl" Display="Dynamic" ValidationExpression="(ftp|http|https):\/\/(\w+:{0,1}\w*@)?(\S+)(:[0-9]+)?(\/|\/([\w#!:.?+=&%@!\-\/]))?" ValidationGroup="CompanyInfo" ErrorMessage="The control panel url is not valid.">
                        </asp:RegularExpressionValidator></div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName Top"><asp:Label ID="LabelSignature" runat="server" SkinID="Label" Text="Email Signature:" EnableViewState="false"></asp:Label></td>
                    <td class="FieldValue">
            <asp:RadPanelBar ID="RadPanelBarSignature" runat="server" SkinID="RadPanelBar" Width="600px"
                            Height="315px" ExpandMode="FullExpandedItem">
                            <Items>
                                <asp:RadPanelItem BorderStyle="None" Text="HTML Format" Expanded="True">
                                    <Items>
                                        <asp:RadPanelItem BorderStyle="None">
                                            <ItemTemplate>
                                    <telerik:RadEditor runat="server" ID="RadEditorSignature" ContentAreaCssFile="~/Interface/Base/Styles/EditorContentArea.css"
                                            Width="100%" Height="250px" EnableResize="False">
                                            <Tools>
                                                <telerik:EditorToolGroup>
                                                    <telerik:EditorTool Name="Bold" />
                                                    <telerik:EditorTool Name="Italic" />
                                                    <telerik:EditorTool Name="Underline" />
                                                    <telerik:EditorTool Name="StrikeThrough" />
                                                    <telerik:EditorSeparator />
                                                    <telerik:EditorTool Name="JustifyLeft" />
                                                    <telerik:EditorTool Name="JustifyCenter" />
                                                    <telerik:EditorTool Name="JustifyRight" />
                                                    <telerik:EditorTool Name="JustifyFull" />
                                                    <telerik:EditorTool Name="JustifyNone" />
                                                    <telerik:EditorSeparator />
                                                    <telerik:EditorTool Name="Indent" />
                                                    <telerik:EditorTool Name="Outdent" />
                                                    <telerik:EditorTool Name="InsertOrderedList" />
                                                    <telerik:EditorTool Name="InsertUnorderedList" />
                                                    <telerik:EditorSeparator />
                                                    <telerik:EditorTool Name="ForeColor" />
                                                    <telerik:EditorTool Name="BackColor" />
                                                </telerik:EditorToolGroup>
                                                <telerik:EditorToolGroup>
                                                    <telerik:EditorTool Name="Undo" />
                                                    <telerik:EditorTool Name="Redo" />
                                                </telerik:EditorToolGroup>
                                                <telerik:EditorToolGroup>
                                                    <telerik:EditorTool Name="FormatBlock" />
                                                    <telerik:EditorTool Name="FontName" />
                                                    <telerik:EditorTool Name="FontSize" />
                                                </telerik:EditorToolGroup>
                                                <telerik:EditorToolGroup>
                                                    <telerik:EditorTool Name="InsertTable" />
                                                    <telerik:EditorTool Name="InsertHorizontalRule" />
                                                    <telerik:EditorTool Name="ImageManager" />
                                                    <telerik:EditorTool Name="DocumentManager" />
                                                    <telerik:EditorTool Name="LinkManager" />
                                                    <telerik:EditorTool Name="Unlink" />
                                                    <telerik:EditorSeparator />
                                                    <telerik:EditorTool Name="Cut" />
                                                    <telerik:EditorTool Name="Copy" />
                                                    <telerik:EditorTool Name="Paste" />
                                                    <telerik:EditorTool Name="PasteFromWord" />
                                                </telerik:EditorToolGroup>
                                            </Tools>
                                        </telerik:RadEditor>
                                </ItemTemplate>
                                        </asp:RadPanelItem>
                                    </Items>
                                </asp:RadPanelItem>
                                <asp:RadPanelItem BorderStyle="None" Text="Plain Text Format">
                                    <Items>
                                        <asp:RadPanelItem BorderStyle="None">
                                            <ItemTemplate>
                                    <asp:TextBox ID="TextBoxSignature" runat="server" Width="989px" Height="250px" TextMode="MultiLine" SkinID="TextArea">
                                            </asp:TextBox>
                                </ItemTemplate>
                                        </asp:RadPanelItem>
                                    </Items>
                                </asp:RadPanelItem>
                            </Items>
                        </asp:RadPanelBar>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName Top"><asp:Label ID="LabelEmailHeader" runat="server" SkinID="Label" Text="Email Header:" EnableViewState="false"></asp:Label></td>
                    <td class="FieldValue">
            <asp:RadPanelBar ID="RadPanelBarEmailHeader" runat="server" SkinID="RadPanelBar" Width="600px"
                            Height="315px" ExpandMode="FullExpandedItem">
                            <Items>
                                <asp:RadPanelItem BorderStyle="None" Text="HTML Format" Expanded="True">
                                    <Items>
                                        <asp:RadPanelItem BorderStyle="None">
                                            <ItemTemplate>
                                    <telerik:RadEditor runat="server" ID="RadEditorEmailHeader" ContentAreaCssFile="~/Interface/Base/Styles/EditorContentArea.css"
                                            Width="100%" Height="250px" EnableResize="False">
                                            <Tools>
                                                <telerik:EditorToolGroup>
                                                    <telerik:EditorTool Name="Bold" />
                                                    <telerik:EditorTool Name="Italic" />
                                                    <telerik:EditorTool Name="Underline" />
                                                    <telerik:EditorTool Name="StrikeThrough" />
                                                    <telerik:EditorSeparator />
                                                    <telerik:EditorTool Name="JustifyLeft" />
                                                    <telerik:EditorTool Name="JustifyCenter" />
                                                    <telerik:EditorTool Name="JustifyRight" />
                                                    <telerik:EditorTool Name="JustifyFull" />
                                                    <telerik:EditorTool Name="JustifyNone" />
                                                    <telerik:EditorSeparator />
                                                    <telerik:EditorTool Name="Indent" />
                                                    <telerik:EditorTool Name="Outdent" />
                                                    <telerik:EditorTool Name="InsertOrderedList" />
                                                    <telerik:EditorTool Name="InsertUnorderedList" />
                                                    <telerik:EditorSeparator />
                                                    <telerik:EditorTool Name="ForeColor" />
                                                    <telerik:EditorTool Name="BackColor" />
                                                </telerik:EditorToolGroup>
                                                <telerik:EditorToolGroup>
                                                    <telerik:EditorTool Name="Undo" />
                                                    <telerik:EditorTool Name="Redo" />
                                                </telerik:EditorToolGroup>
                                                <telerik:EditorToolGroup>
                                                    <telerik:EditorTool Name="FormatBlock" />
                                                    <telerik:EditorTool Name="FontName" />
                                                    <telerik:EditorTool Name="FontSize" />
                                                </telerik:EditorToolGroup>
                                                <telerik:EditorToolGroup>
                                                    <telerik:EditorTool Name="InsertTable" />
                                                    <telerik:EditorTool Name="InsertHorizontalRule" />
                                                    <telerik:EditorTool Name="ImageManager" />
                                                    <telerik:EditorTool Name="DocumentManager" />
                                                    <telerik:EditorTool Name="LinkManager" />
                                                    <telerik:EditorTool Name="Unlink" />
                                                    <telerik:EditorSeparator />
                                                    <telerik:EditorTool Name="Cut" />
                                                    <telerik:EditorTool Name="Copy" />
                                                    <telerik:EditorTool Name="Paste" />
                                                    <telerik:EditorTool Name="PasteFromWord" />
                                                </telerik:EditorToolGroup>
                                            </Tools>
                                        </telerik:RadEditor>
                                </ItemTemplate>
                                        </asp:RadPanelItem>
                                    </Items>
                                </asp:RadPanelItem>
                                <asp:RadPanelItem BorderStyle="None" Text="Plain Text Format">
                                    <Items>
                                        <asp:RadPanelItem BorderStyle="None">
                                            <ItemTemplate>
                                    <asp:TextBox ID="TextBoxEmailHeader" runat="server" Width="989px" Height="250px" TextMode="MultiLine" SkinID="TextArea">
                                            </asp:TextBox>
                                </ItemTemplate>
                                        </asp:RadPanelItem>
                                    </Items>
                                </asp:RadPanelItem>
                            </Items>
                        </asp:RadPanelBar>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
            </table>
        </asp:RadPageView>
    </asp:RadMultiPage>
</div>
</asp:Panel>
