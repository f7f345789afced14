''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameCustomVariableDetails.ascx (ASP.interface_gamehosting_usercontrols_gamecustomvariabledetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameCustomVariableDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabCustomVariableInfo As Telerik.Web.UI.RadTab
    Protected WithEvents TabParameterOptions As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripVariableDetails As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelVariableName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxVariableName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorVariableName As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelDefaultValue As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDefaultValue As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxIsNumeric As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxPreserveValue As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRPreserveValue As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxMaxMemory As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRMaxMemory As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelViewOrder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxViewOrder As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PlaceHolderCustomVariableFields As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelVarInfo As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewCustomVariableInformation As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxCmdLineParameter As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSyncCmdLineParameter As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxDisableSpace As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxScriptParameter As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSaveScriptValue As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxDockerParameter As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRDockerParameter As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxServerOwnerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxRequired As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelRequiredMessage As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxRequiredMessage As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelItemType As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListItemType As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelParentVariable As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListParentVariable As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelParentVariableValue As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxParentVariableValue As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelItemLabel As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxLabel As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDescription As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PlaceHolderItemConfig As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelCustomCmdLineTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCustomCmdLineTemplate As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxSkipIfNotSelected As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelCmdLineViewOrder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCmdLineViewOrder As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents PlaceHolderDefaultVariableConfig As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelCmdLineOptions As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewParameterOptions As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageCustomVariableDetails As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
