<%@ Control Language="VB" AutoEventWireup="false" CodeBehind="ServerDetailsSftp.ascx.vb" Inherits="Web.SolneZaFtp.ServerDetailsSftp" %>
<table  cellspacing="0" cellpadding="0" border="0" class="Table">
    <tr>
        <td class="SolneZa_VerticalSpacer" colspan="2"></td>
    </tr>
    <tr>
        <td class="FieldName">
        </td>
        <td class="FieldValue">
            <SolneZa:CheckBox ID="CheckBoxEnabled" SkinID="CheckBox" runat="server" Checked="true"  Text="Enable the SolneZa SFTP server"/>
        </td>
    </tr>
    <tr>
        <td class="FieldName">
        </td>
        <td class="FieldValue">
            <SolneZa:CheckBox ID="CheckBoxSeparateProcess" SkinID="CheckBox" runat="server" Text="Start as a separate process"  />
        </td>
    </tr>
      <tr>
        <td class="FieldName"><SolneZa:Label ID="LabelFtpServerIp" runat="server" SkinID="Label" Text="SFTP IP:" EnableViewState="False"/>
        </td>
        <td class="FieldValue">
            <SolneZa:TextBox ID="TextBoxFtpServerIp" Runat="server" SkinID="TextBox" ToolTip="The IP that will be used by the SFTP server. Leave blank to use all available IPs."/>
            <div class="Validator">
            <SolneZa:RegularExpressionValidator ID="RegularExpressionValidatorFtpServerIp" 
                    runat="server" ControlToValidate="TextBoxFtpServerIp" 
                    ErrorMessage="The SFTP server IP is not valid." SetFocusOnError="True" 
                    Display="Dynamic" ValidationGroup="Server" 
                    ValidationExpression="\b(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\b">
            </SolneZa:RegularExpressionValidator>
            </div>
        </td>
    </tr>
    <tr>
        <td class="FieldName">
            <SolneZa:Label ID="LabelFtpServerPort" runat="server" 
                SkinID="Label" EnableViewState="False" Text="SFTP Port:" />
        </td>
        <td class="FieldValue"><SolneZa:NumericTextBox ID="NumericTextBoxFtpServerPort" Runat="server" SkinID="NumericTextBoxUInt" 
                        ToolTip="The port used by the SFTP server."/>
         </td>
    </tr>
    <tr>
        <td class="FieldName">
                <SolneZa:Label ID="LabelBufferSize" runat="server" 
                SkinID="Label" EnableViewState="False" Text="Buffer Size:"  />
        </td>
        <td class="FieldValue"><SolneZa:NumericTextBox ID="NumericTextBoxBufferSize" Runat="server" SkinID="NumericTextBoxMaxInt" 
                        ToolTip="The buffer size in bytes used to upload and download files. A higher buffer will improve speed but use more CPU and memory."/>
        </td>
    </tr>
    <tr>
        <td class="FieldName">
                <SolneZa:Label ID="LabelSessionTimeout" runat="server" 
                SkinID="Label" EnableViewState="False" Text="Session Timeout:"  />
        </td>
        <td class="FieldValue"><SolneZa:NumericTextBox ID="NumericTextBoxSessionTimeout" Runat="server" SkinID="NumericTextBoxUInt" 
                        ToolTip="The time in seconds after a session is disconnected if there is no activity. Set to 0 to disable."/>
         </td>
    </tr>
    <tr>
        <td class="FieldName">
            <SolneZa:Label ID="LabelMaxDownloadSpeed" runat="server" 
                SkinID="Label" EnableViewState="False" Text="Max Download Speed:"  />
         </td>
        <td class="FieldValue"><SolneZa:NumericTextBox ID="NumericTextBoxMaxDownloadSpeed" Runat="server" SkinID="NumericTextBoxMaxInt" 
                        ToolTip="The maximum download speed in kilobytes per second. Set to 0 to disable."/>
        </td>
    </tr>
      <tr>
        <td class="FieldName">
               <SolneZa:Label ID="LabelMaxUploadSpeed" runat="server" 
                SkinID="Label" EnableViewState="False" Text="Max Upload Speed:"  />
         
        </td>
        <td class="FieldValue"><SolneZa:NumericTextBox ID="NumericTextBoxMaxUploadSpeed" Runat="server" 
              SkinID="NumericTextBoxMaxInt" 
                        ToolTip="The maximum upload speed in kilobytes per second. Set to 0 to disable."/></td>
    </tr>
    <tr>
        <td class="FieldName">
        </td>
        <td class="FieldValue">
            <SolneZa:CheckBox ID="CheckBoxEnableCompression" SkinID="CheckBox" runat="server" 
                Checked="True"  Text="Enable support for compression" 
                ToolTip="Specify whether to allow communication compression if the client supports it."/>
        </td>
    </tr>
    <tr>
        <td class="FieldName">
           <SolneZa:Label ID="LabelCompressionLevel" runat="server" 
                SkinID="Label" EnableViewState="False" Text="Compression Level:" />

        </td>
        <td class="FieldValue"><SolneZa:NumericTextBox ID="NumericTextBoxCompressionLevel" Runat="server" SkinID="NumericTextBox09" 
                        ToolTip="Specify the compression level if compression is enabled. 0 is fastest (no compression), 9 is slowest. This only affects outgoing data."/></td>
    </tr>
    <tr>
        <td class="FieldName">
        </td>
        <td class="FieldValue">
            <SolneZa:CheckBox ID="CheckBoxApplyLimitsToAdmin" SkinID="CheckBox" 
                runat="server" Checked="True"  Text="Apply speed limits to admins"  />
        </td>
    </tr>
    <tr>
        <td class="FieldName">
        </td>
        <td class="FieldValue">
            <SolneZa:CheckBox ID="CheckBoxEnableIpV6" SkinID="CheckBox" runat="server" 
                Checked="True"  Text="Enable support for IPv6" AutoPostBack="True" />
        </td>
    </tr>
    <tr>
        <td class="SolneZa_VerticalSpacer" colspan="2"></td>
    </tr>
</table>
