Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects

Namespace Web.SolneZaFtp

    ''' <summary>
    ''' Code-behind of ~/Interface/SolneZaFtp/UserControls/ServerDetails.ascx (ASP.interface_solnezaftp_usercontrols_serverdetails_ascx):
    ''' the FTP server's settings, a dynamic tab of the server details (DynamicTabsType "ServerDetails"),
    ''' saved when the server is saved.
    ''' </summary>
    Public Class ServerDetails
        Inherits SolneZa.SDK.Web.UI.DynamicUserControl

        Protected WithEvents CheckBoxEnabled As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxSeparateProcess As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelWelcomeMessage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxWelcomeMessage As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorWelcomeMessage As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelFtpServerIp As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFtpServerIp As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RegularExpressionValidatorFtpServerIp As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents LabelFtpServerPort As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxFtpServerPort As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelPassiveModeIp As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxPassiveModeIp As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RegularExpressionValidatorPassiveModeIp As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents LabelPassivePortStart As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxPassivePortStart As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelPassivePortEnd As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxPassivePortEnd As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents CompareValidatorPassivePorts As SolneZa.SDK.Web.UI.CompareValidator
        Protected WithEvents LabelTlsMode As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListTlsMode As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents TRSecureMode As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelDirectoryListingStyle As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListDirectoryListingStyle As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelBufferSize As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxBufferSize As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelSessionTimeout As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxSessionTimeout As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelMaxDownloadSpeed As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxMaxDownloadSpeed As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelMaxUploadSpeed As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxMaxUploadSpeed As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents CheckBoxApplyLimitsBetweenMonitor As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxApplyLimitsToAdmin As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxEnableIpV6 As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxEnableFtps As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TRFtps As System.Web.UI.HtmlControls.HtmlTableRow

        ''' <summary>
        ''' The key the FTP server (213 ServiceV2.ConfigurationKey) reads its settings under in the
        ''' server's app_data.
        ''' </summary>
        Public Const ConfigurationKey As String = "FTPServerV2"

        Private Const UnixListingStyle As String = "Unix Style Listing"

        Public Overrides Sub ParentCallback(sender As Object, e As SolneZa.SDK.Web.UI.DynamicControlCallbackArgs)
            If e.Action = "Save" AndAlso TypeOf e.Object Is Server Then
                Try
                    SaveSettings(CType(e.Object, Server))
                Catch ex As Exception
                    e.ErrorMessage = ex.Message
                    e.ReturnStatus = SolneZa.SDK.Integration.ReturnStatus.AbortError
                End Try
            End If
        End Sub

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                Dim svr As Server = SolneZa.SDK.Objects.Server.GetSelectedServer()
                If svr IsNot Nothing Then LoadSettings(svr)
            End If
        End Sub

        ''' <summary>
        ''' Shows the FTP server settings of the server and whether its FTP component runs in its own process.
        ''' </summary>
        Protected Sub LoadSettings(svr As Server)
            Dim settings As XmlField = svr.GetModuleSettings(ConfigurationKey)
            CheckBoxEnabled.Checked = Not CBool(settings.GetValue("disabled", False))
            TextBoxWelcomeMessage.Text = CStr(settings.GetValue("server_name", String.Empty))
            TextBoxFtpServerIp.Text = CStr(settings.GetValue("bind_address", String.Empty))
            NumericTextBoxFtpServerPort.Value = CInt(settings.GetValue("bind_port", 8821))
            TextBoxPassiveModeIp.Text = CStr(settings.GetValue("general_public_ip", String.Empty))
            NumericTextBoxPassivePortStart.Value = CInt(settings.GetValue("general_data_port_begin", 0))
            NumericTextBoxPassivePortEnd.Value = CInt(settings.GetValue("general_data_port_end", 0))
            NumericTextBoxBufferSize.Value = CInt(settings.GetValue("general_batchsize", 3145728))
            NumericTextBoxSessionTimeout.Value = CInt(settings.GetValue("general_timeout", 300))
            NumericTextBoxMaxDownloadSpeed.Value = CInt(settings.GetValue("max_download", 0))
            NumericTextBoxMaxUploadSpeed.Value = CInt(settings.GetValue("max_upload", 0))
            CheckBoxApplyLimitsBetweenMonitor.Checked = CBool(settings.GetValue("apply_speed_limits_internal", False))
            CheckBoxApplyLimitsToAdmin.Checked = CBool(settings.GetValue("apply_speed_limits_admins", False))
            CheckBoxEnableIpV6.Checked = CBool(settings.GetValue("enable_ipv6", False))
            Dim tlsMode As Integer = CInt(settings.GetValue("use_tls", 0))
            CheckBoxEnableFtps.Checked = tlsMode <> 0
            If DropDownListTlsMode.Items.FindByValue(tlsMode.ToString()) IsNot Nothing Then DropDownListTlsMode.SelectedValue = tlsMode.ToString()
            DropDownListDirectoryListingStyle.SelectedValue = If(CStr(settings.GetValue("DirListingStyle", UnixListingStyle)) = UnixListingStyle, "1", "0")
            Dim component As ServerEnabledComponent = FindComponent(svr.ServerId)
            CheckBoxSeparateProcess.Checked = component IsNot Nothing AndAlso component.SeparateProcess
        End Sub

        ''' <summary>
        ''' Saves the FTP server settings to the server's app_data, where the FTP server reads them at its start.
        ''' </summary>
        Protected Sub SaveSettings(svr As Server)
            Dim settings As XmlField = svr.GetModuleSettings(ConfigurationKey)
            settings.SetValue("disabled", Not CheckBoxEnabled.Checked)
            settings.SetValue("server_name", TextBoxWelcomeMessage.Text)
            settings.SetValue("bind_address", TextBoxFtpServerIp.Text.Trim())
            settings.SetValue("bind_port", IntegerValue(NumericTextBoxFtpServerPort))
            settings.SetValue("general_public_ip", TextBoxPassiveModeIp.Text.Trim())
            settings.SetValue("general_data_port_begin", IntegerValue(NumericTextBoxPassivePortStart))
            settings.SetValue("general_data_port_end", IntegerValue(NumericTextBoxPassivePortEnd))
            settings.SetValue("general_batchsize", IntegerValue(NumericTextBoxBufferSize))
            settings.SetValue("general_timeout", IntegerValue(NumericTextBoxSessionTimeout))
            settings.SetValue("max_download", IntegerValue(NumericTextBoxMaxDownloadSpeed))
            settings.SetValue("max_upload", IntegerValue(NumericTextBoxMaxUploadSpeed))
            settings.SetValue("apply_speed_limits_internal", CheckBoxApplyLimitsBetweenMonitor.Checked)
            settings.SetValue("apply_speed_limits_admins", CheckBoxApplyLimitsToAdmin.Checked)
            settings.SetValue("enable_ipv6", CheckBoxEnableIpV6.Checked)
            If TRSecureMode.Visible AndAlso IsNumeric(DropDownListTlsMode.SelectedValue) Then
                settings.SetValue("use_tls", CInt(DropDownListTlsMode.SelectedValue))
            Else
                settings.SetValue("use_tls", If(CheckBoxEnableFtps.Checked, 1, 0))
            End If
            settings.SetValue("DirListingStyle", If(DropDownListDirectoryListingStyle.SelectedValue = "0", DropDownListDirectoryListingStyle.SelectedItem.Text, UnixListingStyle))
            svr.SaveModuleSettings(ConfigurationKey, settings)

            Dim component As ServerEnabledComponent = FindComponent(svr.ServerId)
            If component IsNot Nothing AndAlso component.SeparateProcess <> CheckBoxSeparateProcess.Checked Then
                component.SeparateProcess = CheckBoxSeparateProcess.Checked
                component.Save()
            End If
        End Sub

        ''' <summary>
        ''' The server's enabled component whose class starts with <paramref name="classPrefix"/>: the
        ''' FTP server's (213) here, the SFTP server's on the SFTP tab.
        ''' </summary>
        Friend Shared Function FindComponent(serverId As Integer, Optional classPrefix As String = "SolneZa.FtpServer.") As ServerEnabledComponent
            For Each component As ServerEnabledComponent In ServerEnabledComponent.GetServerComponents(serverId)
                If component.ComponentClass.StartsWith(classPrefix, StringComparison.OrdinalIgnoreCase) Then Return component
            Next
            Return Nothing
        End Function

        Friend Shared Function IntegerValue(box As SolneZa.SDK.Web.UI.NumericTextBox) As Integer
            Return CInt(box.Value.GetValueOrDefault())
        End Function

    End Class
End Namespace
