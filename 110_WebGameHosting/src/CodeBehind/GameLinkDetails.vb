''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameLinkDetails.ascx (ASP.interface_gamehosting_usercontrols_gamelinkdetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameLinkDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorTextBox As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDescription As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorDescription As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelTemplateVariables As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Variables1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents HyperLinkInsertTemplate As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents LabelUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelStyle As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxStyle As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelImageUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxImageUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RegularExpressionValidatorIconUrl As SolneZa.SDK.Web.UI.RegularExpressionValidator
    Protected WithEvents LabelViewOrder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxViewOrder As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents CheckBoxNewWindow As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxIframe As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelTeamSpeak3Reminder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents IframeReminder As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents PanelGeneralContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
