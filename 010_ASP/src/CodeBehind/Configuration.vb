Namespace Web.Configuration

    ''' <summary>
    ''' Code-behind of ~/Interface/Configuration/UserControls/Configuration.ascx (ASP.interface_configuration_usercontrols_configuration_ascx): the controls its compiled class assigns.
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

    End Class
End Namespace
