''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameUpdateDetails.ascx (ASP.interface_gamehosting_usercontrols_gameupdatedetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameUpdateDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabUpdateInfo As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripUpdateDetails As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelUpdateName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxUpdateName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorUpdateName As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelImageUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxImageUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRImageUrl As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelUpdateGroup As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxUpdateGroup As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelComments As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxComments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelWinFile As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxWinFile As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelLinFile As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxLinFile As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelExtractPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxExtractPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxInstalledByDefault As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxReinstallable As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelViewOrder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxViewOrder As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelInfoContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewUpdateInformation As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageUpdateDetails As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
