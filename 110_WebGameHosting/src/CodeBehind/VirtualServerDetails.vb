''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/VirtualServerDetails.ascx (ASP.interface_gamehosting_usercontrols_virtualserverdetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class VirtualServerDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents CheckBoxDisableNewServices As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelUserFilesPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxUserFilesPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents Label1 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LinuxMountInstructions As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents LabelFolderTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFolderTemplate As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorTemplate As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelServiceLimit As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceLimit As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelSlotLimit As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxSlotLimit As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents CheckBoxSeparateVoiceServices As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelVoiceServiceLimit As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxVoiceServiceLimit As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TRSeparateVoiceServices As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxSeparateVoiceSlots As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelVoiceSlotLimit As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxVoiceSlotLimit As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TRSeparateVoiceSlots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelAllowedGames As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxAllowedGames As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents CheckBoxSkipSuspendedServices As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxCustomGameFilesPath As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelGameFilesPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxGameFilesPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRCustomGameFilesPath As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PanelGameHosting As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

End Class
