<%@ Control Language="vb" AutoEventWireup="false" Inherits="Web.Base.DatacenterDetails" %>

<telerik:RadAjaxManagerProxy ID="RadAjaxManager1" runat="server">
</telerik:RadAjaxManagerProxy>
<tc:panel ID="PanelContainer" skinid="Panel" runat="server" IsHeaderContainer="true">
<div>
    <telerik:RadTabStrip ID="RadTabStripDatacenterDetails" skinid="RadTabStrip" MultiPageID="RadMultiPageDatacenterDetails" runat="server" SelectedIndex="0">
        <Tabs>
            <telerik:RadTab runat="server" Text="Datacenter Settings" PageViewID="PageViewDatacenterInformation" ID="TabDatacenterInfo">
            </telerik:RadTab>
            <telerik:RadTab runat="server" Text="Custom Fields" PageViewID="PageViewDatacenterCustomFields" ID="TabDatacenterCustomFields">
            </telerik:RadTab>
            <telerik:RadTab runat="server" Text="Remote DB Connection" PageViewID="PageViewRemoteDbConnection" ID="TabRemoteDbInfo">
            </telerik:RadTab>
        </Tabs>
    </telerik:RadTabStrip>
    <tc:toolbar runat="server" ID="TabToolBar1" />
</div>
<div style="display:block;">
<telerik:RadMultiPage ID="RadMultiPageDatacenterDetails" skinid="RadMultiPage" SelectedIndex="0" runat="server">
        <telerik:RadPageView ID="PageViewDatacenterInformation" skinid="RadPageView" Selected="true" runat="server">
            <table cellspacing="0" cellpadding="0" border="0" class="Table">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelName" runat="server" Text="Name:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxName" runat="server" ToolTip="The datacenter's name."></tc:TextBox>
                        <div class="Validator"><tc:RequiredFieldValidator ID="RequiredFieldValidatorName" runat="server" Display="Dynamic" ControlToValidate="TextBoxName" ValidationGroup="Datacenter" ErrorMessage="The datacenter's name is required." SetFocusOnError="True"></tc:RequiredFieldValidator></div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelLocation" runat="server" Text="Location:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxLocation" runat="server" ToolTip="The datacenter's location."></tc:TextBox>
                        <div class="Validator"><tc:RequiredFieldValidator ID="RequiredFieldValidatorLocation" runat="server" Display="Dynamic" ControlToValidate="TextBoxLocation" ValidationGroup="Datacenter" ErrorMessage="The datacenter's location is required." SetFocusOnError="True"></tc:RequiredFieldValidator></div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                    </td>
                    <td class="FieldValue">
                        <tc:CheckBox skinid="CheckBox" ID="CheckBoxLoadFoldersFromMaster" runat="server" Text="Load FTP folder permissions from master" ToolTip="When a user logs in to FTP, remote servers in this datacenter will load FTP folder permissions from the master. This option could improve performance if the server has a slow database connection."></tc:CheckBox>
                    </td>
                </tr>
            <tc:PlaceHolder runat="server" Visible="false" ID="PlaceHolderMySqlPlugin">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td colspan="2" align="center">
                        <tc:label skinid="Label" ID="LabelMySqlPluginConfiguration" EnableViewState="false" runat="server" Text="MySQL Plugin" Font-Bold="true"></tc:label>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label SkinID="Label" ID="LabelMySqlPluginServer" runat="server" Text="Server:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox SkinID="TextBox" ID="TextBoxMySqlPluginServer" runat="server" MaxLength="256"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label SkinID="Label" ID="LabelMySqlPluginRoot" runat="server" Text="User:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox SkinID="TextBox" ID="TextBoxMySqlPluginRoot" runat="server" MaxLength="256"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label SkinID="Label" ID="LabelMySqlPluginPassword" runat="server" Text="Password:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox SkinID="TextBox" ID="TextBoxMySqlPluginPassword" runat="server" TextMode="Password" MaxLength="256"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label SkinID="Label" ID="LabelMySqlPluginPhpMyAdmin" runat="server" Text="PHPMyAdmin URL:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox SkinID="TextBox" ID="TextBoxPluginPhpMyAdmin" runat="server" MaxLength="256"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label SkinID="Label" ID="LabelMySqlPluginDbLimit" runat="server" Text="Database Limit:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:NumericTextBox skinid="NumericTextBoxUInt" ID="NumericTextBoxMySqlPluginDbLimit" MinValue="1" runat="server" ToolTip="The number of databases allowed per service."></tc:NumericTextBox>&nbsp;<tc:Label ID="Label4" runat="server" SkinID="Label" EnableViewState="false" Text="(global setting)"></tc:Label>
                    </td>
                </tr>
            </tc:PlaceHolder>
                <tc:recordinformation runat="server" ID="RecordInformation1" />
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
            </table>
        </telerik:RadPageView>
        <telerik:RadPageView ID="PageViewDatacenterCustomFields" skinid="RadPageView" runat="server">
            <table cellspacing="0" cellpadding="0" border="0" class="Table">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelCustomField1" runat="server" Text="Custom Field 1:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxCustomField1" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelCustomField2" runat="server" Text="Custom Field 2:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxCustomField2" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelCustomField3" runat="server" Text="Custom Field 3:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxCustomField3" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelCustomField4" runat="server" Text="Custom Field 4:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxCustomField4" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelCustomField5" runat="server" Text="Custom Field 5:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxCustomField5" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelCustomField6" runat="server" Text="Custom Field 6:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxCustomField6" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelCustomField7" runat="server" Text="Custom Field 7:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxCustomField7" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelCustomField8" runat="server" Text="Custom Field 8:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxCustomField8" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelCustomField9" runat="server" Text="Custom Field 9:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxCustomField9" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelCustomField10" runat="server" Text="Custom Field 10:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxCustomField10" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelCustomField11" runat="server" Text="Custom Field 11:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxCustomField11" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelCustomField12" runat="server" Text="Custom Field 12:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxCustomField12" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelCustomField13" runat="server" Text="Custom Field 13:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxCustomField13" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelCustomField14" runat="server" Text="Custom Field 14:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxCustomField14" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:label skinid="Label" ID="LabelCustomField15" runat="server" Text="Custom Field 15:" EnableViewState="false"></tc:label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxCustomField15" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
            </table>
        </telerik:RadPageView>
        <telerik:RadPageView ID="PageViewRemoteDbConnection" skinid="RadPageView" runat="server">
            <table cellspacing="0" cellpadding="0" border="0" class="Table">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName"></td>
                    <td class="FieldValue"><div class="StaticValidator"><tc:Label ID="LabelRemoteDBHelp" EnableViewState="false" HtmlEncode="false" runat="server" Text="Use the datacenter's remote db settings if you have a MySQL Cluster or master to slave replication."></tc:Label></div></td>
                </tr>
                <tr>
                    <td class="FieldName">
                    </td>
                    <td class="FieldValue">
                        <tc:CheckBox skinid="CheckBox" ID="CheckBoxRemoteDbEnable" runat="server" Text="Enabled" ToolTip="Enable or disable remote database connections."></tc:CheckBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label skinid="Label" ID="LabelRemoteDbType" runat="server" Text="Type:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:RadioButton skinid="RadioButton" ID="RadioButtonCluster" GroupName="RemoteDbType" runat="server" Text="MySQL cluster" ToolTip="Enabling this will override the default remote db connection."></tc:RadioButton>
                        <tc:RadioButton skinid="RadioButton" ID="RadioButtonReplication" GroupName="RemoteDbType" runat="server" Text="MySQL master-slave replication" ToolTip="Configure the connection to the closest MySQL slave server. The default remote db connection should connect to the master MySQL server."></tc:RadioButton>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label skinid="Label" ID="LabelRemoteDbServer" runat="server" Text="Server:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxRemoteDbServer" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label skinid="Label" ID="LabelRemoteDbUser" runat="server" Text="User:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxRemoteDbUser" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label skinid="Label" ID="LabelRemoteDbPassword" runat="server" Text="Password:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxRemoteDbPassword" runat="server" TextMode="Password"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label skinid="Label" ID="LabelRemoteDbDatabase" runat="server" Text="Database:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxRemoteDbDatabase" runat="server"></tc:TextBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label skinid="Label" ID="LabelRemoteDbAdditionalParamenters" runat="server" Text="Additional Parameters:" EnableViewState="false"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox skinid="TextBox" ID="TextBoxRemoteDbAdditionalParameters" runat="server"></tc:TextBox>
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
</tc:panel>
