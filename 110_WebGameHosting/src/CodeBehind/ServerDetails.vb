''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServerDetails.ascx (ASP.interface_gamehosting_usercontrols_serverdetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServerDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents CheckBoxGameHostingEnabled As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxGameMonitorEnabled As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxKeepSteamFilesUpdated As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxDisableNewServices As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelGameFilesPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxGameFilesPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelUserFilesPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxUserFilesPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelFolderTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFolderTemplate As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorTemplate As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents CheckBoxEnableSharing As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelShareMethod As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListShareMethod As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TextBoxFastDownloadSavePath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRFastDownloadSavePath As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelFastDownloadFolderTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFastDownloadFolderTemplate As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRFastDownloadFolderTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelFastDownloadUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFastDownloadUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRFastDownloadUrl As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxEnableTSDNS As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelTSDNSExe As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxTSDNSExe As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRFastDownloadSource As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRKeepCopy As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRSeparateVoiceServices As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRSeparateVoiceSlots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRShareMethod As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRShareSource As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRTSDNSDomains As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRTSDNSExe As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRTSDNSIni As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents ServersFastDownload As Global.Web.Base.ServerSelection
    Protected WithEvents CheckBoxEnableFastDownload As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSeparateVoiceServices As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSeparateVoiceSlots As SolneZa.SDK.Web.UI.CheckBox

    Protected WithEvents LabelFastDownloadSavePath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PanelGameHosting As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

End Class
