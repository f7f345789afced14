Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects

Namespace Web.SolneZaFtp

    ''' <summary>
    ''' Code-behind of ~/Interface/SolneZaFtp/UserControls/ServerDetailsSftp.ascx (markup in 098): the SFTP
    ''' server's settings, a dynamic tab of the server details saved when the server is saved, where
    ''' 213's ServiceSftp reads them.
    ''' </summary>
    Public Class ServerDetailsSftp
        Inherits SolneZa.SDK.Web.UI.DynamicUserControl

        Protected CheckBoxEnabled As SolneZa.SDK.Web.UI.CheckBox
        Protected CheckBoxSeparateProcess As SolneZa.SDK.Web.UI.CheckBox
        Protected TextBoxFtpServerIp As SolneZa.SDK.Web.UI.TextBox
        Protected NumericTextBoxFtpServerPort As SolneZa.SDK.Web.UI.NumericTextBox
        Protected NumericTextBoxBufferSize As SolneZa.SDK.Web.UI.NumericTextBox
        Protected NumericTextBoxSessionTimeout As SolneZa.SDK.Web.UI.NumericTextBox
        Protected NumericTextBoxMaxDownloadSpeed As SolneZa.SDK.Web.UI.NumericTextBox
        Protected NumericTextBoxMaxUploadSpeed As SolneZa.SDK.Web.UI.NumericTextBox
        Protected CheckBoxEnableCompression As SolneZa.SDK.Web.UI.CheckBox
        Protected NumericTextBoxCompressionLevel As SolneZa.SDK.Web.UI.NumericTextBox
        Protected CheckBoxApplyLimitsToAdmin As SolneZa.SDK.Web.UI.CheckBox
        Protected CheckBoxEnableIpV6 As SolneZa.SDK.Web.UI.CheckBox

        ''' <summary>
        ''' The key the SFTP server (213 ServiceSftp.ConfigurationKey) reads its settings under.
        ''' </summary>
        Public Const ConfigurationKey As String = "Ftp"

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

        Protected Sub LoadSettings(svr As Server)
            Dim settings As XmlField = svr.GetModuleSettings(ConfigurationKey)
            CheckBoxEnabled.Checked = Not CBool(settings.GetValue("Disable", False))
            TextBoxFtpServerIp.Text = CStr(settings.GetValue("IP", String.Empty))
            NumericTextBoxFtpServerPort.Value = CInt(settings.GetValue("TcpPort", 8822))
            NumericTextBoxBufferSize.Value = CInt(settings.GetValue("BufferSize", 3145728))
            NumericTextBoxSessionTimeout.Value = CInt(settings.GetValue("MaxIdleDuration", 300))
            NumericTextBoxMaxDownloadSpeed.Value = CInt(settings.GetValue("MaxDownloadSpeed", 0))
            NumericTextBoxMaxUploadSpeed.Value = CInt(settings.GetValue("MaxUploadSpeed", 0))
            CheckBoxEnableCompression.Checked = CBool(settings.GetValue("UseCompression", True))
            NumericTextBoxCompressionLevel.Value = CInt(settings.GetValue("CompressionLevel", 5))
            CheckBoxApplyLimitsToAdmin.Checked = CBool(settings.GetValue("ApplySpeedLimitsAdmins", False))
            CheckBoxEnableIpV6.Checked = CBool(settings.GetValue("UseIPv6", False))
            Dim component As ServerEnabledComponent = ServerDetails.FindComponent(svr.ServerId, "SolneZa.FtpServer.ServiceSftp")
            CheckBoxSeparateProcess.Checked = component IsNot Nothing AndAlso component.SeparateProcess
        End Sub

        Protected Sub SaveSettings(svr As Server)
            Dim settings As XmlField = svr.GetModuleSettings(ConfigurationKey)
            settings.SetValue("Disable", Not CheckBoxEnabled.Checked)
            settings.SetValue("IP", TextBoxFtpServerIp.Text.Trim())
            settings.SetValue("TcpPort", ServerDetails.IntegerValue(NumericTextBoxFtpServerPort))
            settings.SetValue("BufferSize", ServerDetails.IntegerValue(NumericTextBoxBufferSize))
            settings.SetValue("MaxIdleDuration", ServerDetails.IntegerValue(NumericTextBoxSessionTimeout))
            settings.SetValue("MaxDownloadSpeed", ServerDetails.IntegerValue(NumericTextBoxMaxDownloadSpeed))
            settings.SetValue("MaxUploadSpeed", ServerDetails.IntegerValue(NumericTextBoxMaxUploadSpeed))
            settings.SetValue("UseCompression", CheckBoxEnableCompression.Checked)
            settings.SetValue("CompressionLevel", ServerDetails.IntegerValue(NumericTextBoxCompressionLevel))
            settings.SetValue("ApplySpeedLimitsAdmins", CheckBoxApplyLimitsToAdmin.Checked)
            settings.SetValue("UseIPv6", CheckBoxEnableIpV6.Checked)
            svr.SaveModuleSettings(ConfigurationKey, settings)

            Dim component As ServerEnabledComponent = ServerDetails.FindComponent(svr.ServerId, "SolneZa.FtpServer.ServiceSftp")
            If component IsNot Nothing AndAlso component.SeparateProcess <> CheckBoxSeparateProcess.Checked Then
                component.SeparateProcess = CheckBoxSeparateProcess.Checked
                component.Save()
            End If
        End Sub

    End Class
End Namespace
