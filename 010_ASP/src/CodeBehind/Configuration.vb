Imports System.IO

Namespace Web.Configuration

    ''' <summary>
    ''' Code-behind of ~/Interface/Configuration/UserControls/Configuration.ascx (ASP.interface_configuration_usercontrols_configuration_ascx):
    ''' the configuration utility's wizard; Finish writes the database settings into the monitor's settings file
    ''' (for a remote server, the uploaded settings file) and this server's details into its row.
    ''' </summary>
    Public Class Configuration
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents Logo As SolneZa.SDK.Web.UI.Image
        Protected WithEvents LabelSolneZaVersion As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelHeader As SolneZa.SDK.Web.UI.Label
        Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
        Protected WithEvents RadioButtonMasterServer As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents RadioButtonRemoteServer As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents PanelIntro As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelLicenseKey As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxLicenseKey As SolneZa.SDK.Web.UI.MaskedTextBox
        Protected WithEvents LabelLicenseName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxLicenseName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelLicenseCompany As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxLicenseCompany As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents PanelMasterLicInfo As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelDBMS As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListDBMS As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelDatabaseServer As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDatabaseServer As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelDatabaseServerUser As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDatabaseServerUser As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelDatabaseServerPassword As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDatabaseServerPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelDatabaseName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDatabaseName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelDatabaseServerAdditionalParameters As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDatabaseServerAdditionalParameters As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents PlaceHolderDatabaseServer As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelDatabaseFile As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDatabaseFile As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelDatabaseFileAdditionalParameters As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDatabaseFileAdditionalParameters As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents PlaceHolderDatabaseFile As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents PanelDBConnection As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelMonitorIp As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListPrimaryIp As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelFirewallIp As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFirewallIp As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelStandardPort As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxStandardPort As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelSecurePort As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxSecurePort As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents CheckBoxWindowsFirewallSupport As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TRWindowsFirewall As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents CheckBoxuPnPRouterSupport As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxCustomCertificate As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TRUseCustomCert As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelCustomCertificate As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListCertificates As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents TRCustomCert As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents PanelServerDetails As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents RadioButtonRestartMonitor As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents RadioButtonDontRestartMonitor As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents PanelFinish As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelConfigFileInstructions As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelConfigFile As SolneZa.SDK.Web.UI.Label
        Protected WithEvents FileUploadConfigFile As System.Web.UI.WebControls.FileUpload
        Protected WithEvents PanelRemoteConfig As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelRestrictedFiles As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxRestrictedFiles As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents CheckBoxPreventServiceChanges As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxDisableManualServices As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxDisableCustomFtpDirectories As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxRestrictServiceExecutables As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxRestrictLinuxExecutables As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TRRestrictLinuxExecutables As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents CheckBoxDisableScripting As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxDisableUnsafeTasks As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxDisableExternalDownloads As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PanelOverrides As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents MasterPanel As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents ButtonBack As SolneZa.SDK.Web.UI.Button
        Protected WithEvents ButtonNext As SolneZa.SDK.Web.UI.Button
        Protected WithEvents ButtonFinish As SolneZa.SDK.Web.UI.Button
        Protected WithEvents PanelButtons As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PanelConfiguration As SolneZa.SDK.Web.UI.Panel

        Private Const MySqlDatabaseClass As String = "SolneZa.DatabaseProviders.MySql.MySqlConnectorManager, SolneZa.DatabaseProviders.MySql"
        Private Const SqLiteDatabaseClass As String = "SolneZa.DatabaseProviders.SqLite.SqLiteManager, SolneZa.DatabaseProviders.SqLite"

        ''' <summary>
        ''' The wizard's steps in order: the master server's, or a remote server's.
        ''' </summary>
        Private ReadOnly Property Steps As SolneZa.SDK.Web.UI.Panel()
            Get
                If RadioButtonRemoteServer.Checked Then Return {PanelIntro, PanelRemoteConfig, PanelFinish}
                Return {PanelIntro, PanelMasterLicInfo, PanelDBConnection, PanelServerDetails, PanelOverrides, PanelFinish}
            End Get
        End Property

        Private Property StepIndex As Integer
            Get
                Return If(ViewState("StepIndex") Is Nothing, 0, CInt(ViewState("StepIndex")))
            End Get
            Set(value As Integer)
                ViewState("StepIndex") = value
            End Set
        End Property

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            ' The utility runs before anyone can sign in: this request reads and saves this server's
            ' row without a user's permissions.
            SolneZa.SDK.Objects.ObjectBase.GlobalSkipSecurityCheck = True
            If Not IsPostBack Then
                LoadDatabaseSettings(MonitorSettings())
                ShowStep(0)
            End If
        End Sub

        Private Sub ButtonNext_Click(sender As Object, e As EventArgs) Handles ButtonNext.Click
            ShowStep(StepIndex + 1)
        End Sub

        Private Sub ButtonBack_Click(sender As Object, e As EventArgs) Handles ButtonBack.Click
            ShowStep(StepIndex - 1)
        End Sub

        Private Sub DropDownListDBMS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DropDownListDBMS.SelectedIndexChanged
            ShowDatabaseFields()
        End Sub

        Private Sub CheckBoxCustomCertificate_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCustomCertificate.CheckedChanged
            TRCustomCert.Visible = CheckBoxCustomCertificate.Checked
        End Sub

        Private Sub ButtonFinish_Click(sender As Object, e As EventArgs) Handles ButtonFinish.Click
            Try
                If RadioButtonMasterServer.Checked Then
                    SaveDatabaseSettings(MonitorExePath)
                    If ViewState(PanelServerDetails.ID) IsNot Nothing Then SaveServerDetails()
                    If ViewState(PanelOverrides.ID) IsNot Nothing Then SaveOverrides()
                ElseIf ViewState(FileUploadConfigFile.ID) IsNot Nothing Then
                    File.WriteAllText(MonitorExePath & ".config", CStr(ViewState(FileUploadConfigFile.ID)))
                End If
            Catch ex As Exception
                Message1.ShowErrorMessage(ex)
                Return
            End Try
            If RadioButtonRestartMonitor.Checked Then Response.Redirect("~/Interface/Configuration/RestartMonitor.aspx")
            If RadioButtonDontRestartMonitor.Checked AndAlso SolneZa.SDK.Resources.Objects.Server.Message_Saved IsNot Nothing Then Message1.ShowMessage(SolneZa.SDK.Resources.Objects.Server.Message_Saved)
        End Sub

        ''' <summary>
        ''' Shows the wizard's step <paramref name="index"/> and the buttons that fit it.
        ''' </summary>
        Protected Sub ShowStep(index As Integer)
            Dim panels = Steps
            ' The remote server's settings file comes with the request that leaves its step.
            If panels(StepIndex) Is PanelRemoteConfig AndAlso FileUploadConfigFile.HasFile Then
                ViewState(FileUploadConfigFile.ID) = New StreamReader(FileUploadConfigFile.FileContent).ReadToEnd()
            End If
            index = Math.Max(0, Math.Min(index, panels.Length - 1))
            ' This server's details and the overrides are read when their step first opens (the
            ' database step comes before them).
            If ViewState(panels(index).ID) Is Nothing Then
                Try
                    If panels(index) Is PanelServerDetails Then LoadServerDetails()
                    If panels(index) Is PanelOverrides Then LoadOverrides()
                    ViewState(panels(index).ID) = True
                Catch ex As Exception
                    Message1.ShowErrorMessage(ex)
                End Try
            End If
            For Each panel In New SolneZa.SDK.Web.UI.Panel() {PanelIntro, PanelMasterLicInfo, PanelDBConnection, PanelServerDetails, PanelOverrides, PanelRemoteConfig, PanelFinish}
                panel.Visible = panel Is panels(index)
            Next
            StepIndex = index
            ButtonBack.Visible = index > 0
            ButtonNext.Visible = index < panels.Length - 1
            ButtonFinish.Visible = index = panels.Length - 1
            ShowDatabaseFields()
        End Sub

        ''' <summary>
        ''' The monitor's settings file that Finish writes (ConfigPath), without its ".config".
        ''' </summary>
        Private Shared ReadOnly Property MonitorExePath As String
            Get
                Return Path.Combine(SolneZa.SDK.Utility.AppSettings("ConfigPath") & String.Empty, SolneZa.SDK.Utility.MonitorConfigFile)
            End Get
        End Property

        ''' <summary>
        ''' The settings of the monitor's settings file, so that what Finish wrote shows again;
        ''' the site's own settings while the file doesn't exist.
        ''' </summary>
        Private Shared Function MonitorSettings() As NameValueCollection
            If Not File.Exists(MonitorExePath & ".config") Then Return SolneZa.SDK.Utility.AppSettings
            Dim settings As New NameValueCollection
            For Each setting As KeyValueConfigurationElement In ConfigurationManager.OpenExeConfiguration(MonitorExePath).AppSettings.Settings
                settings(setting.Key) = setting.Value
            Next
            Return settings
        End Function

        ''' <summary>
        ''' This server's row (the site's ThisServerId setting, else the master server's).
        ''' </summary>
        Private Shared Function ThisServer() As SolneZa.SDK.Objects.Server
            Dim serverId As Integer
            If Not Integer.TryParse(SolneZa.SDK.Utility.AppSettings("ThisServerId"), serverId) OrElse serverId < 1 Then serverId = SolneZa.SDK.MonitorConfiguration.MasterServerId
            Return New SolneZa.SDK.Objects.Server(serverId)
        End Function

        ''' <summary>
        ''' Shows the certificates of the machine's store with the one the monitor's settings name,
        ''' and this server's details with its primary IP among this machine's addresses.
        ''' </summary>
        Protected Sub LoadServerDetails()
            Dim thumbprint As String = MonitorSettings()("SolneZaCertThumbPrint") & String.Empty
            DropDownListCertificates.Items.Clear()
            Dim store As New System.Security.Cryptography.X509Certificates.X509Store(System.Security.Cryptography.X509Certificates.StoreName.My, System.Security.Cryptography.X509Certificates.StoreLocation.LocalMachine)
            Try
                store.Open(System.Security.Cryptography.X509Certificates.OpenFlags.ReadOnly)
                For Each certificate In store.Certificates
                    DropDownListCertificates.Items.Add(New ListItem(certificate.Subject, certificate.Thumbprint))
                Next
            Finally
                store.Close()
            End Try
            If thumbprint <> String.Empty AndAlso DropDownListCertificates.Items.FindByValue(thumbprint) Is Nothing Then DropDownListCertificates.Items.Add(thumbprint)
            If thumbprint <> String.Empty Then DropDownListCertificates.SelectedValue = thumbprint
            CheckBoxCustomCertificate.Checked = thumbprint <> String.Empty
            TRCustomCert.Visible = CheckBoxCustomCertificate.Checked

            Dim svr As SolneZa.SDK.Objects.Server = ThisServer()
            DropDownListPrimaryIp.Items.Clear()
            For Each ip As String In SolneZa.SDK.Misc.Network.GetIPAddresses().Union({svr.PrimaryIp}).Where(Function(a) a <> String.Empty)
                DropDownListPrimaryIp.Items.Add(ip)
            Next
            If svr.PrimaryIp <> String.Empty Then DropDownListPrimaryIp.SelectedValue = svr.PrimaryIp
            TextBoxFirewallIp.Text = svr.FirewallIp
            NumericTextBoxStandardPort.Value = svr.StandardPort
            NumericTextBoxSecurePort.Value = svr.SecurePort
            CheckBoxWindowsFirewallSupport.Checked = svr.WindowsFirewallEnabled
            CheckBoxuPnPRouterSupport.Checked = svr.uPnPPortForwardingEnabled
        End Sub

        ''' <summary>
        ''' Saves the step's fields into this server's row, as the server details page saves them.
        ''' </summary>
        Protected Sub SaveServerDetails()
            Dim svr As SolneZa.SDK.Objects.Server = ThisServer()
            svr.PrimaryIp = DropDownListPrimaryIp.SelectedValue
            svr.FirewallIp = TextBoxFirewallIp.Text.Trim()
            svr.StandardPort = CInt(NumericTextBoxStandardPort.Value.GetValueOrDefault())
            svr.SecurePort = CInt(NumericTextBoxSecurePort.Value.GetValueOrDefault())
            svr.WindowsFirewallEnabled = CheckBoxWindowsFirewallSupport.Checked
            svr.uPnPPortForwardingEnabled = CheckBoxuPnPRouterSupport.Checked
            svr.Save()
        End Sub

        ''' <summary>
        ''' The overrides the FTP server reads (restricted files, service and Linux executables) from
        ''' SecurityConfig/OverridePopup in the monitor's folder; unsafe tasks from the settings.
        ''' </summary>
        Protected Sub LoadOverrides()
            Dim popup As New SolneZa.SDK.Database.XmlField()
            If File.Exists(OverridesFile) Then popup.LoadFromFile(OverridesFile)
            TextBoxRestrictedFiles.Text = CStr(popup.GetValue("Blacklist", String.Empty))
            CheckBoxRestrictServiceExecutables.Checked = CBool(popup.GetValue("RestrictServiceExe", False))
            CheckBoxRestrictLinuxExecutables.Checked = CBool(popup.GetValue("RestrictLinuxExe", False))
            CheckBoxDisableUnsafeTasks.Checked = CBool(SolneZa.SDK.Utility.GetDatabaseValue("DisableUnsafeTasks", CStr(False)))
        End Sub

        Protected Sub SaveOverrides()
            Dim popup As New SolneZa.SDK.Database.XmlField()
            popup("Blacklist") = TextBoxRestrictedFiles.Text.Trim()
            popup("RestrictServiceExe") = CheckBoxRestrictServiceExecutables.Checked
            popup("RestrictLinuxExe") = CheckBoxRestrictLinuxExecutables.Checked
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(OverridesFile)))
            popup.SaveToFile(OverridesFile)
            SolneZa.SDK.Utility.SetDatabaseValue("DisableUnsafeTasks", CheckBoxDisableUnsafeTasks.Checked.ToString())
        End Sub

        Private Shared ReadOnly Property OverridesFile As String
            Get
                Return Path.Combine(SolneZa.SDK.Utility.AppSettings("ConfigPath") & String.Empty, "SecurityConfig", "OverridePopup")
            End Get
        End Property

        Private Sub ShowDatabaseFields()
            PlaceHolderDatabaseServer.Visible = DropDownListDBMS.SelectedValue <> "SqLite"
            PlaceHolderDatabaseFile.Visible = DropDownListDBMS.SelectedValue = "SqLite"
        End Sub

        ''' <summary>
        ''' Shows the database the settings name (provider class and connection string).
        ''' </summary>
        Protected Sub LoadDatabaseSettings(settings As NameValueCollection)
            Dim connection As New Data.Common.DbConnectionStringBuilder()
            connection.ConnectionString = settings("ConnectionString") & String.Empty
            If (settings("DatabaseClass") & String.Empty).StartsWith("SolneZa.DatabaseProviders.SqLite.", StringComparison.OrdinalIgnoreCase) Then
                DropDownListDBMS.SelectedValue = "SqLite"
                TextBoxDatabaseFile.Text = TakeValue(connection, "Data Source")
                TextBoxDatabaseFileAdditionalParameters.Text = connection.ConnectionString
            Else
                DropDownListDBMS.SelectedValue = "MySql"
                TextBoxDatabaseServer.Text = TakeValue(connection, "Server")
                Dim port As String = TakeValue(connection, "Port")
                If port <> String.Empty Then TextBoxDatabaseServer.Text &= ":" & port
                TextBoxDatabaseServerUser.Text = TakeValue(connection, "User ID")
                TakeValue(connection, "Password")
                TextBoxDatabaseName.Text = TakeValue(connection, "Database")
                TextBoxDatabaseServerAdditionalParameters.Text = connection.ConnectionString
            End If
        End Sub

        ''' <summary>
        ''' Writes the provider class and connection string the wizard's fields give into the
        ''' monitor's settings file <paramref name="exePath"/> (as 220 SetMonitorAppSetting does);
        ''' an empty password keeps the stored one.
        ''' </summary>
        Protected Sub SaveDatabaseSettings(exePath As String)
            Dim config As System.Configuration.Configuration = ConfigurationManager.OpenExeConfiguration(exePath)
            Dim settings As KeyValueConfigurationCollection = config.AppSettings.Settings
            Dim connection As New Data.Common.DbConnectionStringBuilder()
            Dim databaseClass As String
            If DropDownListDBMS.SelectedValue = "SqLite" Then
                databaseClass = SqLiteDatabaseClass
                connection.ConnectionString = TextBoxDatabaseFileAdditionalParameters.Text.Trim()
                connection("Data Source") = TextBoxDatabaseFile.Text.Trim()
            Else
                databaseClass = MySqlDatabaseClass
                connection.ConnectionString = TextBoxDatabaseServerAdditionalParameters.Text.Trim()
                Dim server As String() = TextBoxDatabaseServer.Text.Trim().Split(":"c)
                connection("Server") = server(0)
                If server.Length > 1 Then connection("Port") = server(1)
                connection("Database") = TextBoxDatabaseName.Text.Trim()
                connection("User ID") = TextBoxDatabaseServerUser.Text.Trim()
                Dim password As String = TextBoxDatabaseServerPassword.Text
                If password = String.Empty AndAlso settings("ConnectionString") IsNot Nothing Then
                    Dim stored As New Data.Common.DbConnectionStringBuilder()
                    stored.ConnectionString = settings("ConnectionString").Value
                    password = TakeValue(stored, "Password")
                End If
                connection("Password") = password
            End If
            For Each setting In {New KeyValuePair(Of String, String)("DatabaseClass", databaseClass),
                                 New KeyValuePair(Of String, String)("ConnectionString", connection.ConnectionString),
                                 New KeyValuePair(Of String, String)("IsEncrypted", "false"),
                                 New KeyValuePair(Of String, String)("SolneZaCertThumbPrint", If(CheckBoxCustomCertificate.Checked, DropDownListCertificates.SelectedValue, String.Empty))}
                settings.Remove(setting.Key)
                settings.Add(setting.Key, setting.Value)
            Next
            config.Save()
        End Sub

        Private Shared Function TakeValue(connection As Data.Common.DbConnectionStringBuilder, key As String) As String
            Dim value As Object = Nothing
            If Not connection.TryGetValue(key, value) Then Return String.Empty
            connection.Remove(key)
            Return CStr(value)
        End Function

    End Class
End Namespace
