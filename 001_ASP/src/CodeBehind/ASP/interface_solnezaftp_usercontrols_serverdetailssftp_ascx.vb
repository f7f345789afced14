Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/SolneZaFtp/UserControls/ServerDetailsSftp.ascx (absent from the
    ''' source), built from its markup (098): the SFTP server's switch, address, port, limits and
    ''' compression.
    ''' </summary>
    Public Class interface_solnezaftp_usercontrols_serverdetailssftp_ascx
        Inherits Global.Web.SolneZaFtp.ServerDetailsSftp

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/SolneZaFtp/UserControls/ServerDetailsSftp.ascx"
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            CheckBoxEnabled = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnabled", .SkinID = "CheckBox", .Checked = True, .Text = "Enable the SolneZa SFTP server"}
            CheckBoxSeparateProcess = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxSeparateProcess", .SkinID = "CheckBox", .Text = "Start as a separate process"}
            Dim labelFtpServerIp As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelFtpServerIp", .SkinID = "Label", .Text = "SFTP IP:", .EnableViewState = False}
            TextBoxFtpServerIp = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxFtpServerIp", .SkinID = "TextBox", .ToolTip = "The IP that will be used by the SFTP server. Leave blank to use all available IPs."}
            Dim regularExpressionValidatorFtpServerIp As New Global.SolneZa.SDK.Web.UI.RegularExpressionValidator() With {.ID = "RegularExpressionValidatorFtpServerIp", .ControlToValidate = "TextBoxFtpServerIp", .ErrorMessage = "The SFTP server IP is not valid.", .SetFocusOnError = True, .Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic, .ValidationGroup = "Server", .ValidationExpression = "\b(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\b"}
            Dim labelFtpServerPort As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelFtpServerPort", .SkinID = "Label", .EnableViewState = False, .Text = "SFTP Port:"}
            NumericTextBoxFtpServerPort = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxFtpServerPort", .SkinID = "NumericTextBoxUInt", .ToolTip = "The port used by the SFTP server."}
            Dim labelBufferSize As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelBufferSize", .SkinID = "Label", .EnableViewState = False, .Text = "Buffer Size:"}
            NumericTextBoxBufferSize = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxBufferSize", .SkinID = "NumericTextBoxMaxInt", .ToolTip = "The buffer size in bytes used to upload and download files. A higher buffer will improve speed but use more CPU and memory."}
            Dim labelSessionTimeout As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelSessionTimeout", .SkinID = "Label", .EnableViewState = False, .Text = "Session Timeout:"}
            NumericTextBoxSessionTimeout = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxSessionTimeout", .SkinID = "NumericTextBoxUInt", .ToolTip = "The time in seconds after a session is disconnected if there is no activity. Set to 0 to disable."}
            Dim labelMaxDownloadSpeed As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelMaxDownloadSpeed", .SkinID = "Label", .EnableViewState = False, .Text = "Max Download Speed:"}
            NumericTextBoxMaxDownloadSpeed = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxMaxDownloadSpeed", .SkinID = "NumericTextBoxMaxInt", .ToolTip = "The maximum download speed in kilobytes per second. Set to 0 to disable."}
            Dim labelMaxUploadSpeed As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelMaxUploadSpeed", .SkinID = "Label", .EnableViewState = False, .Text = "Max Upload Speed:"}
            NumericTextBoxMaxUploadSpeed = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxMaxUploadSpeed", .SkinID = "NumericTextBoxMaxInt", .ToolTip = "The maximum upload speed in kilobytes per second. Set to 0 to disable."}
            CheckBoxEnableCompression = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnableCompression", .SkinID = "CheckBox", .Checked = True, .Text = "Enable support for compression", .ToolTip = "Specify whether to allow communication compression if the client supports it."}
            Dim labelCompressionLevel As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelCompressionLevel", .SkinID = "Label", .EnableViewState = False, .Text = "Compression Level:"}
            NumericTextBoxCompressionLevel = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxCompressionLevel", .SkinID = "NumericTextBox09", .ToolTip = "Specify the compression level if compression is enabled. 0 is fastest (no compression), 9 is slowest. This only affects outgoing data."}
            CheckBoxApplyLimitsToAdmin = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxApplyLimitsToAdmin", .SkinID = "CheckBox", .Checked = True, .Text = "Apply speed limits to admins"}
            CheckBoxEnableIpV6 = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnableIpV6", .SkinID = "CheckBox", .Checked = True, .Text = "Enable support for IPv6", .AutoPostBack = True}
            AddParsed(Me,
                " <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table""> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""></td> </tr> <tr> <td class=""FieldName""> </td> <td class=""FieldValue""> ",
                CheckBoxEnabled, " </td> </tr> <tr> <td class=""FieldName""> </td> <td class=""FieldValue""> ", CheckBoxSeparateProcess,
                " </td> </tr> <tr> <td class=""FieldName"">", labelFtpServerIp, " </td> <td class=""FieldValue""> ", TextBoxFtpServerIp,
                " <div class=""Validator""> ", regularExpressionValidatorFtpServerIp, " </div> </td> </tr> <tr> <td class=""FieldName""> ", labelFtpServerPort,
                " </td> <td class=""FieldValue"">", NumericTextBoxFtpServerPort, " </td> </tr> <tr> <td class=""FieldName""> ", labelBufferSize,
                " </td> <td class=""FieldValue"">", NumericTextBoxBufferSize, " </td> </tr> <tr> <td class=""FieldName""> ", labelSessionTimeout,
                " </td> <td class=""FieldValue"">", NumericTextBoxSessionTimeout, " </td> </tr> <tr> <td class=""FieldName""> ", labelMaxDownloadSpeed,
                " </td> <td class=""FieldValue"">", NumericTextBoxMaxDownloadSpeed, " </td> </tr> <tr> <td class=""FieldName""> ", labelMaxUploadSpeed,
                " </td> <td class=""FieldValue"">", NumericTextBoxMaxUploadSpeed, "</td> </tr> <tr> <td class=""FieldName""> </td> <td class=""FieldValue""> ",
                CheckBoxEnableCompression, " </td> </tr> <tr> <td class=""FieldName""> ", labelCompressionLevel, " </td> <td class=""FieldValue"">",
                NumericTextBoxCompressionLevel, "</td> </tr> <tr> <td class=""FieldName""> </td> <td class=""FieldValue""> ", CheckBoxApplyLimitsToAdmin,
                " </td> </tr> <tr> <td class=""FieldName""> </td> <td class=""FieldValue""> ", CheckBoxEnableIpV6,
                " </td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""></td> </tr> </table> ")
        End Sub

    End Class
End Namespace
