<%@ Control Language="vb" AutoEventWireup="false" Inherits="Web.Base.FileManagerSettings" CodeBehind="FileManagerSettings.ascx.vb" %>

<asp:Panel ID="PanelFileManagerSettings" runat="server">
    <table border="0" cellpadding="0" cellspacing="0" class="Table">
        <tr>
            <td class="SolneZa_VerticalSpacer" colspan="2">
            </td>
        </tr>
        <tr>
            <td class="FieldName">
                <asp:Label ID="LabelEditableExtensions" runat="server" EnableViewState="false" SkinId="Label" Text="Editable Extensions:"></asp:Label>
            </td>
            <td class="FieldValue">
                <asp:TextBox ID="TextBoxEditExtensions" runat="server" SkinId="TextBox" ToolTip="Enter the extensions that can be edited with the text editor. You can specify more than one extension by separating with ';'. For example *.log;*.txt"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td class="FieldName">
                <asp:Label ID="LabelMaxEditableSize" runat="server" EnableViewState="false" SkinId="Label" Text="Max Editable Size:"></asp:Label>
            </td>
            <td class="FieldValue">
                <solneza:NumericTextBox ID="NumericTextBoxMaxEditableSize" runat="server" SkinId="NumericTextBoxUInt" MinValue="10" ToolTip="The maximum file size in <b>KB</b> that can be edited. Set to 0 to disable editing.">
                    <numberformat allowrounding="True" />
                </solneza:NumericTextBox>
            </td>
        </tr>
        <tr>
            <td class="FieldName">
                <asp:Label ID="LabelDefaultFileName" runat="server" EnableViewState="false" SkinId="Label" Text="Default File Name:"></asp:Label>
            </td>
            <td class="FieldValue">
                <asp:TextBox ID="TextBoxDefaultFileName" runat="server" SkinId="TextBox" ToolTip="The default file name shown when the user clicks on the 'New File' button."></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td class="FieldName">
            </td>
            <td class="FieldValue">
                <solneza:CheckBox ID="CheckBoxEnableDownloads" runat="server" SkinId="CheckBox" Text="Enable downloads" />
            </td>
        </tr>
        <tr>
            <td class="FieldName">
            </td>
            <td class="FieldValue">
                <solneza:CheckBox ID="CheckBoxEnableUploads" runat="server" SkinId="CheckBox" Text="Enable uploads" />
            </td>
        </tr>
        <tr>
            <td class="FieldName">
            </td>
            <td class="FieldValue">
                <solneza:CheckBox ID="CheckBoxEnableDecompression" runat="server" SkinId="CheckBox" Text="Enable extract of compressed files" />
            </td>
        </tr>
        <tr>
            <td class="FieldName">
            </td>
            <td class="FieldValue">
                <solneza:CheckBox ID="CheckBoxEnableCompression" runat="server" SkinId="CheckBox" Text="Enable zip compression" />
            </td>
        </tr>
        <tr>
            <td class="FieldName">
                <asp:Label ID="LabelMaxCompressSize" runat="server" EnableViewState="false" SkinId="Label" Text="Max Compressed Size:"></asp:Label>
            </td>
            <td class="FieldValue">
                <solneza:NumericTextBox ID="NumericTextBoxMaxCompressSize" runat="server" EmptyMessage="0" MinValue="0" MaxValue="2088960" NumberFormat-DecimalDigits="0" ToolTip="The total allowed size in <b>KB</b> of the files that will be compressed into a single zip file. Set to 0 to have no limit.">
                </solneza:NumericTextBox>
            </td>
        </tr>
        <tr>
            <td class="FieldName">
            </td>
            <td class="FieldValue">
                <solneza:CheckBox ID="CheckBoxWriteBom" runat="server" SkinId="CheckBox" Text="Write text file's byte order mark (BOM)" />
            </td>
        </tr>
        <tr>
            <td class="SolneZa_VerticalSpacer" colspan="2">
            </td>
        </tr>
    </table>
</asp:Panel>
