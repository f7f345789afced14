<%@ Control Language="vb" AutoEventWireup="false" Inherits="Web.GameHosting.RestartServiceTaskDetails" %>
<%@ Register TagPrefix="TCWeb" TagName="TabToolBar" Src="~/Interface/Base/UserControls/TabToolBar.ascx" %>
<%@ Register TagPrefix="TCWeb" TagName="Trigger" Src="~/Interface/TaskScheduler/UserControls/Trigger.ascx" %>
<%@ Register TagPrefix="TCWeb" TagName="RecordInformation" Src="~/Interface/Base/UserControls/RecordInformation.ascx" %>
<TCWeb:Panel ID="PanelContainer" SkinID="Panel" runat="server" IsHeaderContainer="true">
    <div>
        <telerik:RadTabStrip ID="RadTabStripTaskSettings" SkinID="RadTabStrip" MultiPageID="RadMultiPageTaskSettings" SelectedIndex="0" runat="server">
            <Tabs>
                <telerik:RadTab ID="TabGeneralSettings" Text="Restart Schedule" PageViewID="PageViewTaskSettings" />
                <telerik:RadTab ID="TabAdvanced" Text="Advanced Options" PageViewID="PageViewAdvanced" />
            </Tabs>
        </telerik:RadTabStrip>
        <TCWeb:TabToolBar ID="TabToolBar1" runat="server"></TCWeb:TabToolBar>
    </div>
    <div style="display:block;">
        <telerik:RadMultiPage ID="RadMultiPageTaskSettings" SkinID="RadMultiPage" SelectedIndex="0" runat="server">
            <telerik:RadPageView ID="PageViewTaskSettings" SkinID="RadPageView" Selected="True" runat="server">
                <table cellspacing="0" cellpadding="0" border="0" class="Table">
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <TCWeb:Label ID="LabelName" SkinID="Label" runat="server" EnableViewState="false" Text="Name:"></TCWeb:Label>
                        </td>
                        <td class="FieldValue">
                            <TCWeb:TextBox ID="TextBoxName" SkinID="TextBox" runat="server" ToolTip="The recurring task's name."></TCWeb:TextBox>
                            <div class="Validator"><TCWeb:RequiredFieldValidator ID="RequiredFieldValidatorName" runat="server" Display="Dynamic" SetFocusOnError="True" ControlToValidate="TextBoxName"
                                ErrorMessage="The recurring task's name is required." ValidationGroup="RecurringTask"></TCWeb:RequiredFieldValidator></div>
                        </td>                    
                    </tr>
                    <tr>
                        <td class="FieldName">
                        </td>
                        <td class="FieldValue">
                            <TCWeb:CheckBox ID="CheckBoxEnabled" SkinID="CheckBox" runat="server" Checked="True" Text="Enabled" ToolTip="Enable or disable the recurring task."></TCWeb:CheckBox>
                        </td>
                    </tr>
                    <TCWeb:Trigger ID="Trigger1" runat="server"></TCWeb:Trigger>
                    <TCWeb:RecordInformation ID="RecordInformation1" runat="server"></TCWeb:RecordInformation>
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                </table>
            </telerik:RadPageView>
            <telerik:RadPageView ID="PageViewAdvanced" SkinID="RadPageView" Selected="False" runat="server">
                <table cellspacing="0" cellpadding="0" border="0" class="Table">
                    <tr>
                        <td class="SolneZa_VerticalSpacer" colspan="2">
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <TCWeb:Label ID="LabelAction" SkinID="Label" runat="server" EnableViewState="false" Text="Action:"></TCWeb:Label>
                        </td>
                        <td class="FieldValue">
                            <TCWeb:DropDownList ID="DropDownListAction" SkinID="DropDownList" runat="server">
                                <asp:ListItem Text="Restart" Value="restart"></asp:ListItem>
                                <asp:ListItem Text="Start" Value="start"></asp:ListItem>
                                <asp:ListItem Text="Stop" Value="stop"></asp:ListItem>
                            </TCWeb:DropDownList>
                        </td>
                    </tr>
                    <tr>
                        <td class="FieldName">
                            <TCWeb:Label ID="LabelCommandLine" SkinID="Label" runat="server" EnableViewState="false" Text="Commandline:"></TCWeb:Label>
                        </td>
                        <td class="FieldValue">
                            <TCWeb:DropDownList ID="DropDownListCommandLines" SkinID="DropDownList" runat="server"></TCWeb:DropDownList>
                        </td>
                    </tr>
                    <tr id="TRPlayersConnected" runat="server">
                        <td class="FieldName">
                            <TCWeb:Label ID="LabelPlayersConnected" SkinID="Label" runat="server" EnableViewState="false" Text="If Players are Connected:"></TCWeb:Label>
                        </td>
                        <td class="FieldValue">
                            <TCWeb:RadioButton ID="RadioButtonForceRestart" SkinID="RadioButton" runat="server" GroupName="PlayersConnected" Text="Force restart" Checked="True"
                                ToolTip="Restart the service even if players are connected."></TCWeb:RadioButton>
                            <TCWeb:RadioButton ID="RadioButtonWaitEmpty" SkinID="RadioButton" runat="server" GroupName="PlayersConnected" Text="Wait until empty"
                                ToolTip="Waits until the players have disconnected. This option may cause conflict with other scheduled tasks."></TCWeb:RadioButton>
                            <TCWeb:RadioButton ID="RadioButtonSkipRestart" SkinID="RadioButton" runat="server" GroupName="PlayersConnected" Text="Skip restart"
                                ToolTip="The service is not restarted. The next restart time is scheduled."></TCWeb:RadioButton>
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
</TCWeb:Panel>
