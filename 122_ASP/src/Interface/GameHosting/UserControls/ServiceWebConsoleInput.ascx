<%@ Control Language="VB" Inherits="Web.GameHosting.ServiceWebConsoleInput1" CodeBehind="ServiceWebConsoleInput.ascx.designer.vb" %>
<asp:Panel ID="PanelContainer" runat="server" Height="100%">
    <table width="100%">
        <tr>
            <td class="NoWrap"><asp:Label ID="LabelRConPassword" runat="server" Text="RCon Password:" Visible="false"></asp:Label><asp:Label ID="LabelRConCommand" runat="server" Text="Command:"></asp:Label></td>
            <td style="width:100%"><asp:RadTextBox ID="TextBoxCommand" runat="server" Width="100%" AutoPostBack="true" AutoCompleteType="Disabled"></asp:RadTextBox><asp:CheckBox ID="CheckBoxSaveRConPassword" runat="server" Text="Save" ForeColor="White" Visible="false"></asp:CheckBox></td>
        </tr>
    </table>
    <asp:HiddenField ID="HiddenField1" runat="server" />

<script type="text/javascript">
    function loadpwd() {
        var value = document.getElementById("<%= HiddenField1.ClientID %>").value;
        $find("<%= TextBoxCommand.ClientID %>").set_autoPostBack(false);
        $find("<%= TextBoxCommand.ClientID %>").set_value(value);
        $find("<%= TextBoxCommand.ClientID %>").set_autoPostBack(false);
        document.getElementById("<%= TextBoxCommand.ClientID %>").focus();
    }

    document.getElementById("<%= TextBoxCommand.ClientID %>").onkeydown = function (e) {  
        if (e.keyCode == 13) {
            $find("<%= TextBoxCommand.ClientID %>").set_autoPostBack(true);
        } else {
            $find("<%= TextBoxCommand.ClientID %>").set_autoPostBack(false);
        }
    }

    if (window.MVCEnabled) {
        window.top.$(".detail").css("position", "relative");
        window.top.kendo.ui.progress(window.top.$(".detail"), false);
    }
</script>

</asp:Panel>
