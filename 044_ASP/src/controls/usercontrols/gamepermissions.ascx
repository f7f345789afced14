        <td class="Centered" style="text-align:center;display:none;">
            <asp:CheckBox ID="CheckBoxScheduledReinstallResellerOverrides" runat="server" SkinID="CheckBox" />
        </td>
        <td class="Centered" style="text-align:center">
            <asp:CheckBox ID="CheckBoxScheduledReinstallUserAccess" runat="server" SkinID="CheckBox" />
        </td>
    </tr>
    <tr PermissionKey="GameSwitcher">
        <td class="FieldValue">
            <asp:Label ID="LabelGameSwitcher" runat="server" SkinID="Label">Switcher</asp:Label></td>
        <td class="Centered" style="text-align:center">
            <asp:CheckBox ID="CheckBoxGameSwitcherSubAdminAccess" runat="server" SkinID="CheckBox" />
        </td>
        <td class="Centered" style="text-align:center">
            <asp:CheckBox ID="CheckBoxGameSwitcherResellerAccess" runat="server" SkinID="CheckBox" />
        </td>
        <td class="Centered" style="text-align:center;display:none;">
            <asp:CheckBox ID="CheckBoxGameSwitcherResellerOverrides" runat="server" SkinID="CheckBox" />
        </td>
        <td class="Centered" style="text-align:center">
            <asp:CheckBox ID="CheckBoxGameSwitcherUserAccess" runat="server" SkinID="CheckBox" />
        </td>
    </tr>
    <tr PermissionKey="ScheduledSwitcher">
        <td class="FieldValue">
            <asp:Label ID="LabelScheduledGameSwitcher" runat="server" SkinID="Label">Scheduled Switcher</asp:Label></td>
        <td class="Centered" style="text-align:center">
