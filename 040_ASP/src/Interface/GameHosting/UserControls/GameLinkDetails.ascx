<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="GameLinkDetails.ascx.vb" Inherits="Web.GameHosting.GameLinkDetails" %>
<%@ Register Src="~/Interface/Base/UserControls/TabToolBar.ascx" TagPrefix="solneza" TagName="TabToolBar" %>
<%@ Register Src="~/Interface/Base/UserControls/ObjectSelection/Variables.ascx" TagPrefix="solneza" TagName="Variables" %>
<solneza:panel ID="PanelContainer" runat="server" SkinID="Panel" IsHeaderContainer="true">
<div>
        <solneza:tabtoolbar ID="TabToolBar1" runat="server" />
</div>
<div style="display:block;">
    <solneza:panel ID="PanelGeneralContainer" runat="server">
        <table cellspacing="0" cellpadding="0" border="0" class="Table">
            <tr>
                <td class="SolneZa_VerticalSpacer" colspan="2">
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <solneza:label ID="LabelName" runat="server" SkinID="Label" EnableViewState="false" Text="Name:" />
                </td>
                <td class="FieldValue">
                    <solneza:textbox ID="TextBoxName" runat="server" SkinID="TextBox" MaxLength="255" ToolTip="The name of your custom link." />
                    <div class="Validator"><solneza:requiredfieldvalidator ID="RequiredFieldValidatorTextBox" runat="server" Display="Dynamic" ControlToValidate="TextBoxName" ValidationGroup="Link" ErrorMessage="The link's name is required." SetFocusOnError="true" /></div>
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <solneza:label ID="LabelDescription" runat="server" SkinID="Label" EnableViewState="false" Text="Description:" />
                </td>
                <td class="FieldValue">
                    <solneza:textbox ID="TextBoxDescription" runat="server" SkinID="TextBox" DefaultFocus="true" MaxLength="255" ToolTip="The tooltip shown when the user places the mouse pointer over the link." />
                    <div class="Validator"><solneza:requiredfieldvalidator ID="RequiredFieldValidatorDescription" runat="server" Display="Dynamic" ControlToValidate="TextBoxDescription" ValidationGroup="Link" ErrorMessage="The link's description is required." SetFocusOnError="true" /></div>
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <solneza:label ID="LabelTemplateVariables" runat="server" SkinID="Label" EnableViewState="false" Text="Variables:" />
                </td>
                <td class="FieldValue" style="width: 100%">
                    <solneza:variables ID="Variables1" runat="server" ToolTip="The variables available for this URL." />
                    <solneza:hyperlink ID="HyperLinkInsertTemplate" runat="server" SkinID="HyperLinkCommand">[ Insert ]</solneza:hyperlink>
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <solneza:label ID="LabelUrl" runat="server" SkinID="Label" Text="Url:" EnableViewState="false" />
                </td>
                <td class="FieldValue">
                    <solneza:textbox ID="TextBoxUrl" runat="server" SkinID="TextBox" MaxLength="1024" ToolTip="This link's url." />
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <solneza:label ID="LabelStyle" runat="server" SkinID="Label" EnableViewState="false" Text="Custom Style:" />
                </td>
                <td class="FieldValue">
                    <solneza:textbox ID="TextBoxStyle" runat="server" SkinID="TextBox" DefaultFocus="true" ToolTip="Custom style for the iframe." />
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <solneza:label ID="LabelImageUrl" runat="server" SkinID="Label" EnableViewState="false" Text="Icon URL:" />
                </td>
                <td class="FieldValue">
                    <solneza:textbox ID="TextBoxImageUrl" runat="server" SkinID="TextBox" MaxLength="1024" ToolTip="The url to the icon's image. The image's size should be 64x64 pixels. If the url is not specified the default icon will be used." />
                    <div class="Validator"><solneza:regularexpressionvalidator ID="RegularExpressionValidatorIconUrl" runat="server" ControlToValidate="TextBoxImageUrl" Display="Dynamic" ValidationExpression="([\w]|http:\/\/|https:\/\/|\/|~\/)(\w+:{0,1}\w*@)?(\S+)(:[0-9]+)?(\/|\/([\w#!:.?+=&%@!\-\/]))?" ValidationGroup="Link" ErrorMessage="The icon url is not valid." /></div></td>
            </tr>
            <tr>
                <td class="FieldName">
                    <solneza:label ID="LabelViewOrder" runat="server" SkinID="Label" EnableViewState="false" Text="View Order:" />
                </td>
                <td class="FieldValue">
                    <solneza:numerictextbox ID="NumericTextBoxViewOrder" runat="server" SkinID="NumericTextBoxUInt" Value="0" />
                </td>
            </tr>
            <tr>
                <td class="FieldName">                        
                </td>
                <td class="FieldValue">
                    <solneza:checkbox ID="CheckBoxNewWindow" runat="server" SkinID="CheckBox" Text="Open in a new window" ToolTip="Check if the link should open in a new window." />
                </td>
            </tr>
            <tr>
                <td class="FieldName">                        
                </td>
                <td class="FieldValue">
                    <solneza:checkbox ID="CheckBoxIframe" runat="server" SkinID="CheckBox" Text="Open in iframe" ToolTip="Check if you want to open the link inside an iframe." />
                    <div class="StaticValidator" id="IframeReminder" style="padding-top:5px;" runat="server" visible="false"><solneza:label EnableViewState="False" ID="LabelTeamSpeak3Reminder" runat="server" Text="Add this to your <HEAD></HEAD> to auto resize the iframe: <script src='https://cdnjs.cloudflare.com/ajax/libs/iframe-resizer/3.6.2/iframeResizer.contentWindow.min.js'></script>" /></div>
                </td>
            </tr>
            <tr>
                <td class="SolneZa_VerticalSpacer" colspan="2">
                </td>
            </tr>
        </table>
    </solneza:panel>
</div>
</solneza:panel>
