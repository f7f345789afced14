''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameConfigFileDetails.ascx (ASP.interface_gamehosting_usercontrols_gameconfigfiledetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameConfigFileDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabConfigFileInfo As Telerik.Web.UI.RadTab
    Protected WithEvents TabConfigFileTemplate As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripConfigFileDetails As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelRelativePath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxRelativePath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorRelativePath As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDescription As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelViewOrder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxViewOrder As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents CheckBoxEnableConfigurationEditor As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxReadValues As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxHideFilePath As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxHideVariablesMessage As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelFileEncoding As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListEncoding As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents CheckBoxUpdateAutomatically As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelInfoContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewConfigurationFileInformation As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelTemplateVariables As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Variables1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents HyperLinkInsertTemplate As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents CodeEditor1 As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PageViewTemplate As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageConfigurationFileDetails As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

End Class
