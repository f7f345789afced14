<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="GameCustomVariableDetails.ascx.vb" Inherits="Web.GameHosting.GameCustomVariableDetails" %>
<%@ Register TagPrefix="TCWebControls" Namespace="SolneZa.SDK.Web.UI" Assembly="SolneZa.SDK.Web" %>
<%@ Register TagPrefix="Custom" TagName="TabToolBar" Src="~/Interface/Base/UserControls/tabtoolbar.ascx" %>
<%@ Register TagPrefix="Custom" TagName="RecordInformation" Src="~/Interface/Base/UserControls/recordinformation.ascx" %>
<telerik:radajaxmanagerproxy id="RadAjaxManager1" runat="server">
</telerik:radajaxmanagerproxy>
<TCWebControls:Panel ID="PanelContainer" runat="server" SkinID="Panel" IsHeaderContainer="True">
    <div>
        <telerik:RadTabStrip ID="RadTabStripVariableDetails" runat="server" MultiPageID="RadMultiPageCustomVariableDetails" SelectedIndex="0" SkinID="RadTabStrip" ValidationGroup="Variable">
            <Tabs>
                <telerik:RadTab ID="TabCustomVariableInfo" runat="server" PageViewID="PageViewCustomVariableInformation" Text="Custom Variable">
                </telerik:RadTab>
                <telerik:RadTab ID="TabParameterOptions" runat="server" PageViewID="PageViewParameterOptions" Text="Variable Options">
                </telerik:RadTab>
            </Tabs>
        </telerik:RadTabStrip>
        <Custom:TabToolBar ID="TabToolBar1" runat="server" />
    </div>
    <telerik:RadMultiPage ID="RadMultiPageCustomVariableDetails" runat="server" SkinID="RadMultiPage" SelectedIndex="0">
        <telerik:RadPageView ID="PageViewCustomVariableInformation" runat="server" SkinID="RadPageView" Selected="True">
            <TCWebControls:Panel ID="PanelVarInfo" runat="server">
                <table cellspacing="0" cellpadding="0" border="0" class="Table">
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <TCWebControls:Label ID="LabelVariableName" runat="server" SkinID="Label" Text="Variable Name:" EnableViewState="False"></TCWebControls:Label>
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:TextBox ID="TextBoxVariableName" runat="server" SkinID="TextBox" MaxLength="255" ToolTip="The unformatted name of the variable. You should not change the name if this variable is already in use."></TCWebControls:TextBox>
                            <div class="Validator"><TCWebControls:RequiredFieldValidator ID="RequiredFieldValidatorVariableName" runat="server" Display="Dynamic" ControlToValidate="TextBoxVariableName" ValidationGroup="Variable" ErrorMessage="The variable's name is required." SetFocusOnError="True"></TCWebControls:RequiredFieldValidator></div>
                        </td>
                    </tr>
<TCWebControls:PlaceHolder id="PlaceHolderCustomVariableFields" runat="server">
                    <tr>
                        <td class="FieldName Top">
                            <TCWebControls:Label ID="LabelDefaultValue" runat="server" SkinID="Label" EnableViewState="False" Text="Default Value:"></TCWebControls:Label>
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:TextBox ID="TextBoxDefaultValue" runat="server" SkinID="TextArea" TextMode="MultiLine" ToolTip="The default value for this variable. For example 'changeme'."></TCWebControls:TextBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:CheckBox ID="CheckBoxIsNumeric" runat="server" SkinID="CheckBox" Text="Is numeric" ToolTip="Indicates if the variable's value should be numeric."></TCWebControls:CheckBox>
                        </td>
                    </tr>
                    <tr id="TRPreserveValue" runat="server">
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:CheckBox ID="CheckBoxPreserveValue" runat="server" SkinID="CheckBox" Text="Preserve value" ToolTip="Keeps the variable value when the service is reinstalled." ></TCWebControls:CheckBox>
                        </td>
                    </tr>
                    <tr runat="server" ID="TRMaxMemory">
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:CheckBox ID="CheckBoxMaxMemory" runat="server" SkinID="CheckBox" Text="Max memory" ToolTip="Use the value of this variable for the memory limit in live stats."></TCWebControls:CheckBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <TCWebControls:Label ID="LabelViewOrder" runat="server" SkinID="Label" EnableViewState="False" Text="View Order:"></TCWebControls:Label>
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:NumericTextBox ID="NumericTextBoxViewOrder" runat="server" SkinID="NumericTextBoxUInt" Value="0" ToolTip="Set the order in which the variable is shown. Variables that have the same view order will be ordered by name."></TCWebControls:NumericTextBox>
                        </td>
                    </tr>
                    <Custom:RecordInformation id="RecordInformation1" runat="server" /></TCWebControls:PlaceHolder>
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                </table>
            </TCWebControls:Panel>
        </telerik:RadPageView>
        <telerik:RadPageView ID="PageViewParameterOptions" runat="server" SkinID="RadPageView" >
            <TCWebControls:Panel ID="PanelCmdLineOptions" runat="server">
                <table cellspacing="0" cellpadding="0" border="0" class="Table">
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:CheckBox ID="CheckBoxCmdLineParameter" runat="server" SkinID="CheckBox" Text="Commandline parameter" ToolTip="Specify if this variable will act as a commandline parameter."></TCWebControls:CheckBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:CheckBox ID="CheckBoxSyncCmdLineParameter" runat="server" SkinID="CheckBox" Text="Sync commandline parameter" ToolTip="Specify if this variable will have the same value on all of the game server's custom command lines. For example changing the value of Minecraft's Xmx in one commandline will update all other commandlines."></TCWebControls:CheckBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:CheckBox ID="CheckBoxDisableSpace" runat="server" SkinID="CheckBox" Text="Don't add space after commandline parameter" ToolTip="Don't separate this command line parameter with a space."></TCWebControls:CheckBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:CheckBox ID="CheckBoxScriptParameter" runat="server" SkinID="CheckBox" Text="Script parameter" ToolTip="Specify if this variable will act as a script parameter."></TCWebControls:CheckBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:CheckBox ID="CheckBoxSaveScriptValue" runat="server" SkinID="CheckBox" Text="Save script parameter value" ToolTip="Specify if the value entered by the user is saved to the database after the script is executed."></TCWebControls:CheckBox>
                        </td>
                    </tr>
                    <tr id="TRDockerParameter" runat="server">
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:CheckBox ID="CheckBoxDockerParameter" runat="server" SkinID="CheckBox" Text="Docker parameter" ToolTip="Specify if this variable will act as a docker parameter."></TCWebControls:CheckBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:CheckBox ID="CheckBoxAdminAccess" runat="server" SkinID="CheckBox" Text="Admin access" ToolTip="Specify if administrators are able to set the value of this variable when using the commandline builder/custom script. This allows you to edit parameters that the user can't edit (tickrate, minecraft ram, etc)"></TCWebControls:CheckBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:CheckBox ID="CheckBoxSubAdminAccess" runat="server" SkinID="CheckBox" Text="Sub admin access" ToolTip="Specify if sub administrators are able to set the value of this variable when using the commandline builder/custom script."></TCWebControls:CheckBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:CheckBox ID="CheckBoxResellerAccess" runat="server" SkinID="CheckBox" Text="Reseller access" ToolTip="Specify if the reseller is able to set the value of this variable when using the commandline builder/custom script."></TCWebControls:CheckBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:CheckBox ID="CheckBoxUserAccess" runat="server" SkinID="CheckBox" Text="User access" ToolTip="Specify if the user is able to set the value of this variable when using the commandline builder/custom script."></TCWebControls:CheckBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:CheckBox ID="CheckBoxServerOwnerAccess" runat="server" SkinID="CheckBox" Text="Server owner access" ToolTip="Specify if the owner of the server where the service is located is able to set the value of this variable when using the commandline builder/custom script."></TCWebControls:CheckBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:CheckBox ID="CheckBoxRequired" runat="server" SkinID="CheckBox" Text="Value is required" ToolTip="Specify if the value is required."></TCWebControls:CheckBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <TCWebControls:Label ID="LabelRequiredMessage" runat="server" SkinID="Label" EnableViewState="False" Text="Required Message:"></TCWebControls:Label>
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:TextBox ID="TextBoxRequiredMessage" runat="server" SkinID="TextBox" MaxLength="255" ToolTip="The message shown when the value is required and no value was entered."></TCWebControls:TextBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <TCWebControls:Label ID="LabelItemType" runat="server" SkinID="Label" EnableViewState="False" Text="Item Type:"></TCWebControls:Label>
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:DropDownList ID="DropDownListItemType" runat="server" SkinID="DropDownList" EnumType="SolneZa.SDK.Resources.Objects.DynamicFormItemType" EnumAssembly="SolneZa.SDK" AutoPostBack="True" ToolTip="Select the type of item you want to create.">
                            </TCWebControls:DropDownList>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <TCWebControls:Label ID="LabelParentVariable" runat="server" SkinID="Label" EnableViewState="False" Text="Parent Variable:"></TCWebControls:Label>
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:DropDownList ID="DropDownListParentVariable" runat="server" SkinID="DropDownList" EnableViewState="True" ToolTip="This item's parent variable.">
                            </TCWebControls:DropDownList>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName Top">
                            <TCWebControls:Label ID="LabelParentVariableValue" runat="server" SkinID="Label" EnableViewState="False" Text="Parent Value:"></TCWebControls:Label>
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:TextBox ID="TextBoxParentVariableValue" runat="server" SkinID="TextArea" MaxLength="255" TextMode="MultiLine" ToolTip="The value of the parent variable. This item will only be visible if the parent variable has this value."></TCWebControls:TextBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <TCWebControls:Label ID="LabelItemLabel" runat="server" SkinID="Label" EnableViewState="False" Text="Label:"></TCWebControls:Label>
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:TextBox ID="TextBoxLabel" runat="server" SkinID="TextBox" MaxLength="255" ToolTip="The text shown as a label for this item."></TCWebControls:TextBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName Top">
                            <TCWebControls:Label ID="LabelDescription" runat="server" SkinID="Label" EnableViewState="False" Text="Description:"></TCWebControls:Label>
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:TextBox ID="TextBoxDescription" runat="server" SkinID="TextArea" MaxLength="255" TextMode="MultiLine" ToolTip="The text that is shown to the user to describe this item. HTML is allowed."></TCWebControls:TextBox>
                        </td>
                    </tr>
                    <TCWebControls:PlaceHolder id="PlaceHolderItemConfig" runat="server" EnableViewState="False"></TCWebControls:PlaceHolder>
                    <tr>
                        <td class="FieldName">
                            <TCWebControls:Label ID="LabelCustomCmdLineTemplate" runat="server" SkinID="Label" Text="Parameter Template:" EnableViewState="False"></TCWebControls:Label>
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:TextBox ID="TextBoxCustomCmdLineTemplate" runat="server" SkinID="TextBox" ToolTip="The template used for this commandline parameter.<br/>Examples:<br/>+set fs_game ![CustomVariableName]<br/>+set fs_game $[DefaultVariableName]"></TCWebControls:TextBox>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:CheckBox ID="CheckBoxSkipIfNotSelected" runat="server" SkinID="CheckBox" Text="Skip if not selected" ToolTip="The variable value and template will be blank if the user doesn't select the command line parameter. This also applies when parameter selection is disabled and the selected value is blank"></TCWebControls:CheckBox>
                        </td>
                    </tr>
<TCWebControls:PlaceHolder ID="PlaceHolderDefaultVariableConfig" runat="server">
                    <tr>
                        <td class="FieldName">
                            <TCWebControls:Label ID="LabelCmdLineViewOrder" runat="server" SkinID="Label" EnableViewState="False" Text="View Order:"></TCWebControls:Label>
                        </td>
                        <td class="FieldValue">
                            <TCWebControls:NumericTextBox ID="NumericTextBoxCmdLineViewOrder" runat="server" SkinID="NumericTextBoxUInt" Value="0" ToolTip="Set the order in which the variable is shown. Variables that have the same view order will be ordered by name."></TCWebControls:NumericTextBox>
                        </td>
                    </tr>
</TCWebControls:PlaceHolder>
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                </table>
            </TCWebControls:Panel>
        </telerik:RadPageView>
    </telerik:RadMultiPage>
</TCWebControls:Panel>
