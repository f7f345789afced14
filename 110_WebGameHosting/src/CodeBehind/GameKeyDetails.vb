''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameKeyDetails.ascx (ASP.interface_gamehosting_usercontrols_gamekeydetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameKeyDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabKeyInfo As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripKeyDetails As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelKey As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxKey As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorKey As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelServer As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Servers1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelIpAddress As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServerIps As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents CheckBoxHide As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxReusable As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxAssigned As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelInfoContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewKeyInformation As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageKeyDetails As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
