Imports System.IO

Namespace Web.Configuration

    ''' <summary>
    ''' Code-behind of ~/Interface/Configuration/UserControls/Configuration.ascx (ASP.interface_configuration_usercontrols_configuration_ascx):
    ''' the configuration utility's wizard; Finish writes the database settings into the monitor's settings file.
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
            If Not IsPostBack Then
                LoadDatabaseSettings(SolneZa.SDK.Utility.AppSettings)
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
                If RadioButtonMasterServer.Checked Then SaveDatabaseSettings(Path.Combine(SolneZa.SDK.Utility.AppSettings("ConfigPath") & String.Empty, SolneZa.SDK.Utility.MonitorConfigFile))
            Catch ex As Exception
                Message1.ShowErrorMessage(ex)
                Return
            End Try
            If RadioButtonRestartMonitor.Checked Then Response.Redirect("~/Interface/Configuration/RestartMonitor.aspx")
        End Sub

        ''' <summary>
        ''' Shows the wizard's step <paramref name="index"/> and the buttons that fit it.
        ''' </summary>
        Protected Sub ShowStep(index As Integer)
            Dim panels = Steps
            index = Math.Max(0, Math.Min(index, panels.Length - 1))
            For Each panel In New SolneZa.SDK.Web.UI.Panel() {PanelIntro, PanelMasterLicInfo, PanelDBConnection, PanelServerDetails, PanelOverrides, PanelRemoteConfig, PanelFinish}
                panel.Visible = panel Is panels(index)
            Next
            StepIndex = index
            ButtonBack.Visible = index > 0
            ButtonNext.Visible = index < panels.Length - 1
            ButtonFinish.Visible = index = panels.Length - 1
            ShowDatabaseFields()
        End Sub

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
                TextBoxDatabaseFile.Text = CStr(TakeValue(connection, "Data Source"))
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
                                 New KeyValuePair(Of String, String)("IsEncrypted", "false")}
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
