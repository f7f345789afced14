<%@ Control Language="VB" Inherits="Web.Base.ProcessBackupConfig" AutoEventWireup="false" %>
<tr>
    <td class="FieldName"><asp:Label ID="LabelSavePath" EnableViewState="False" runat="server" SkinID="Label" Text="Save Path:" /></td>
    <td class="FieldValue">
        <asp:TextBox ID="TextBoxSavePath" runat="server" SkinID="TextBox" ToolTip="Specify the path where the database backup will be saved. Leave blank to save to the SolneZa Temp folder." />
    </td>
</tr>
<tr>
    <td class="FieldName"><asp:Label ID="LabelSaveFileName" EnableViewState="False" runat="server" SkinID="Label" Text="Save Filename:" /></td>
    <td class="FieldValue">
        <asp:TextBox ID="TextBoxSaveFileName" runat="server" SkinID="TextBox" ToolTip="Specify the name of the database backup file. Leave blank to autogenerate based on the current date." />
    </td>
</tr>
<tr>
    <td class="FieldName"></td>
    <td class="FieldValue"><asp:CheckBox ID="CheckBoxIncludeStats" runat="server" SkinID="CheckBox" Text="Backup statistical data" ToolTip="Specify if you want to backup statistical data. This will increase the time it takes to create the backup." /></td>
</tr>
<tr>
    <td class="FieldName"></td>
    <td class="FieldValue"><asp:CheckBox ID="CheckBoxDeleteBackups" runat="server" SkinID="CheckBox" Text="Delete previous backups" /></td>
</tr>
<tr>
    <td class="FieldName"><asp:Label ID="LabelDeleteBackups" EnableViewState="False" runat="server" SkinID="Label" Text="Older than:" /></td>
    <td class="FieldValue NoWrap">
        <Interface:NumericTextBox ID="NumericTextBoxDeleteDays" SkinID="NumericTextBoxUInt" runat="server" Value="30" />&nbsp;
        <asp:Label ID="LabelDeleteDays" runat="server" SkinID="Label" Text="Days" EnableViewState="False" />
    </td>
</tr>
