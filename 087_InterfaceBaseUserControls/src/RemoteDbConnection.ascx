<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="RemoteDbConnection.ascx.vb"
    Inherits="Web.Base.RemoteDbConnection1" %>
<%@ Register Src="tabtoolbar.ascx" TagName="TabToolBar" TagPrefix="uc1" %>
<%@ Register Assembly="Telerik.Web.UI" Namespace="Telerik.Web.UI" TagPrefix="telerik" %>
<%@ Register Assembly="SolneZa.SDK.Web" Namespace="SolneZa.SDK.Web.UI" TagPrefix="tc" %>
<telerik:RadAjaxManagerProxy runat="server" ID="RadAjaxManager1">
</telerik:RadAjaxManagerProxy>
<tc:Panel runat="server" IsHeaderContainer="true" ID="PanelContainer" SkinID="Panel">
<div>
    <telerik:RadTabStrip runat="server" ID="RadTabStripRemoteDbConnection" MultiPageID="RadMultiPageRemoteDbConnection"
        SkinID="RadTabStrip" SelectedIndex="0"><Tabs>
        <telerik:RadTab PageViewID="PageViewRemoteDbConnection" Text="General Settings" ID="TabRemoteDbInfo" runat="server"
            Visible="false"></telerik:RadTab>
    </Tabs></telerik:RadTabStrip>
    <uc1:TabToolBar runat="server" ID="TabToolBar1" />
</div>
<div style="display:block;">
<telerik:RadMultiPage runat="server" ID="RadMultiPageRemoteDbConnection" SkinID="RadMultiPage"
    SelectedIndex="0">
        <telerik:RadPageView runat="server" ID="PageViewRemoteDbConnection"
    SkinID="RadPageView" Selected="true">
            <table cellspacing="0" cellpadding="0" border="0" class="Table">
                <tr>
                    <td class="SolneZa_VerticalSpacer" colspan="2">
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                    </td>
                    <td class="FieldValue">
                        <tc:CheckBox ID="CheckBoxEnable" runat="server" SkinID="CheckBox" Checked="true" ToolTip="Enable or disable remote database connections."
                            Text="Enabled"></tc:CheckBox>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label EnableViewState="False" ID="LabelServer" runat="server" SkinID="Label"
                            Text="Server:"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox ID="TextBoxServer" runat="server" SkinID="TextBox"></tc:TextBox>
                        <div class="Validator"><tc:CustomValidator SetFocusOnError="True" ID="CustomValidatorServer"
                            runat="server" Display="Dynamic" ControlToValidate="TextBoxServer" ValidationGroup="DBConnection"
                            ErrorMessage="The database server is required." ClientValidationFunction="ValidateDbConnectionValue"
                            ValidateEmptyText="True"></tc:CustomValidator></div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label EnableViewState="False" ID="LabelUser" runat="server" SkinID="Label" Text="User:"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox ID="TextBoxUser" runat="server" SkinID="TextBox"></tc:TextBox>
                        <div class="Validator"><tc:CustomValidator SetFocusOnError="True" ID="CustomValidatorUser"
                            runat="server" Display="Dynamic" ControlToValidate="TextBoxUser" ValidationGroup="DBConnection"
                            ErrorMessage="The database user is required." ClientValidationFunction="ValidateDbConnectionValue"
                            ValidateEmptyText="True"></tc:CustomValidator></div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label EnableViewState="False" ID="LabelPassword" runat="server" SkinID="Label"
                            Text="Password:"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox ID="TextBoxPassword" runat="server" SkinID="TextBox" TextMode="Password"></tc:TextBox>
                        <div class="Validator"><tc:CustomValidator SetFocusOnError="True" ID="CustomValidatorPassword"
                            runat="server" Display="Dynamic" ControlToValidate="TextBoxPassword" ValidationGroup="DBConnection"
                            ErrorMessage="The database password is required." ClientValidationFunction="ValidateDbConnectionValue"
                            ValidateEmptyText="True"></tc:CustomValidator></div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label EnableViewState="False" ID="LabelDatabase" runat="server" SkinID="Label"
                            Text="Database:"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox ID="TextBoxDatabase" runat="server" SkinID="TextBox"></tc:TextBox>
                        <div class="Validator"><tc:CustomValidator SetFocusOnError="True" ID="CustomValidatorDatabase"
                            runat="server" Display="Dynamic" ControlToValidate="TextBoxDatabase" ValidationGroup="DBConnection"
                            ErrorMessage="The database is required." ClientValidationFunction="ValidateDbConnectionValue"
                            ValidateEmptyText="True"></tc:CustomValidator></div>
                    </td>
                </tr>
                <tr>
                    <td class="FieldName">
                        <tc:Label EnableViewState="False" ID="LabelAdditionalParamenters" runat="server"
                            SkinID="Label" Text="Additional Parameters:"></tc:Label>
                    </td>
                    <td class="FieldValue">
                        <tc:TextBox ID="TextBoxAdditionalParameters" runat="server" SkinID="TextBox"></tc:TextBox>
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
</tc:Panel>
<script type="text/javascript">
    function ValidateDbConnectionValue(sender, args) {
        args.IsValid = false;

        var cbx = $get("<%= CheckBoxEnable.ClientID %>");
        if (!cbx.checked)
            args.IsValid = true;
        else if (args.Value != null && args.Value.length > 0 && args.Value != "(null)")
            args.IsValid = true;
    }
</script>
