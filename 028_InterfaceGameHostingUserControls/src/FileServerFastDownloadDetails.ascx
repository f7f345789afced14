<%@ Control Language="VB" AutoEventWireup="false" Inherits="Web.GameHosting.FileServerFastDownloadDetails" %>

<asp:Panel ID="PanelFastDownloadDetails" runat="server" SkinID="Panel">
<table cellspacing="0" cellpadding="0" border="0" class="Table">
    <tr>
        <td class="SolneZa_VerticalSpacer" colspan="2">
        </td>
    </tr>
    <tr>
        <td class="FieldName">
        </td>
        <td class="FieldValue">
            <asp:CheckBox ID="CheckBoxEnableFastDownload" runat="server" 
                SkinID="CheckBox" Text="Enable fast downloads" 
                ToolTip="Enable fast downloads on this server." />
        </td>
    </tr>
    <tr id="TRFastDownloadSavePath" runat="server">
        <td class="FieldName">
            <asp:Label ID="LabelFastDownloadSavePath" EnableViewState="false" 
                runat="server" SkinID="Label" Text="Fast Downloads Save Path:" />
        </td>
        <td class="FieldValue">
            <asp:TextBox ID="TextBoxFastDownloadSavePath" runat="server" SkinID="TextBox" 
                Text="" 
                ToolTip="The path where the fast download files will be saved. The files should be accessible from a website." />
        </td>
    </tr>
    <tr id="TRFastDownloadFolderTemplate" runat="server">
        <td class="FieldName">
            <asp:Label ID="LabelFastDownloadFolderTemplate" EnableViewState="false" 
                runat="server" SkinID="Label" Text="Fast Downloads Folder Template:" />
        </td>
        <td class="FieldValue">
            <asp:TextBox ID="TextBoxFastDownloadFolderTemplate" runat="server" 
                SkinID="TextBox" MaxLength="255" 
                ToolTip="The template used to determine the folder where the fast download files will be saved." />
        </td>
    </tr>
    <tr id="TRFastDownloadUrl" runat="server">
        <td class="FieldName">
            <asp:Label ID="LabelFastDownloadUrl" EnableViewState="false" runat="server" 
                SkinID="Label" Text="Fast Downloads URL:" />
        </td>
        <td class="FieldValue">
            <asp:TextBox ID="TextBoxFastDownloadUrl" runat="server" SkinID="TextBox" 
                ToolTip="The base URL pointing to the fast download save path. <span style='font-weight:bold;color:red'><p>For security reasons it is recommended that the website does not have any server side scripting enabled (ASP, ASP.NET, PHP, etc)</p></span>" />
        </td>
    </tr>
    <tr>
        <td class="SolneZa_VerticalSpacer" colspan="2">
        </td>
    </tr>
</table>
</asp:Panel>
