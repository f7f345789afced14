''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameScriptDetails.ascx (ASP.interface_gamehosting_usercontrols_gamescriptdetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameScriptDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabGameScript As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripConfigFileDetails As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelOperatngStem As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownOperatingSystem As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDescription As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorDescription As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelScriptEngine As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListScriptEngines As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelExecutionOrder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxExecutionOrder As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelEvent As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServiceEvent As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents CheckBoxIgnoreExecutionErrors As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckboxAllowScheduling As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckboxSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelIntervalLimit As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxScheduledTasksIntervalLimit As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents CheckboxResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckboxPromptVariables As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckboxUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckboxStopService As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckboxServerOwnerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelImageUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxImageUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RegularExpressionValidatorIconUrl As SolneZa.SDK.Web.UI.RegularExpressionValidator
    Protected WithEvents LabelOutputFilters As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxOutputFilters As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PlaceHolderCustomIcon As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PlaceHolderCustomEvent As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents CheckBoxExecuteAsServiceUser As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelCustomPrompt As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCustomPrompt As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxMVCPopupWindow As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents PlaceHolderMVCPopupWindow As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelHeader As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents CodeEditor1 As SolneZa.SDK.Web.UI.CodeEditor
    Protected WithEvents PageViewGameScript As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageGameScriptDetails As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

End Class
