Namespace Web.SolneZaFtp

    ''' <summary>
    ''' Code-behind of ~/Interface/SolneZaFtp/UserControls/ServerDetails.ascx (ASP.interface_solnezaftp_usercontrols_serverdetails_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class ServerDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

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

    End Class
End Namespace
