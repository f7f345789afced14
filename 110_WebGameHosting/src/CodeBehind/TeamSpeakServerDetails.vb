''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/TeamSpeakServerDetails.ascx (ASP.interface_gamehosting_usercontrols_teamspeakserverdetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class TeamSpeakServerDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabTeamSpeakServer As Telerik.Web.UI.RadTab
    Protected WithEvents TabDefaultSettings As Telerik.Web.UI.RadTab
    Protected WithEvents TabServiceSettings As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripTeamSpeakServer As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelTeamSpeakServerId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelTeamSpeakServerIdDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelDatacenter As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListDatacenter As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelTeamspeakVersion As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListTeamspeakVersion As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelTeamSpeak3Reminder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TeamSpeak3Reminder As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents CheckBoxEnabled As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorName As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelHostname As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxHostname As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorHostName As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelTelnetPort As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxTelnetPort As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelWebPort As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxWebPort As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelStartPort As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxStartPort As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelSuperAdmin As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxSuperAdmin As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorSuperAdmin As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelSuperAdminPassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxSuperAdminPassword As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorSuperAdminPassword As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelTSDNS As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListTSDNS As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRTSDNS As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServerOwner As SolneZa.SDK.Web.UI.Label
    Protected WithEvents UsersServerOwner As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents CheckBoxResolveHostname As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxEnableSnapShots As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TREnableSnapShots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelMaxSnapShots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxMaxSnapShots As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TRMaxSnapShots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewTeamSpeakServer As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelWebPostPostUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxWebPostPostUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelWebPostLinkUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxWebPostLinkUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelWelcomeMessage As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxWelcomeMessage As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCodecs As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolder1 As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelTS2Settings As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents LabelUploadQuota As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxUploadQuota As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelDownloadQuota As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDownloadQuota As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelTS3WelcomeMessage As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxTS3WelcomeMessage As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PanelTS3Settings As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewDefaultSettings As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxTeamSpeakService As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelTeamSpeakDedicatedServer As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ServersTeamSpeakDedicatedServer As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelTeamSpeakExecutable As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxTeamSpeakExecutable As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelTeamSpeakArguments As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxTeamSpeakArguments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelTeamSpeakWorkingDir As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxTeamSpeakWorkingDir As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PageViewServiceSettings As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageTeamSpeakServer As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
