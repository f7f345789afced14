''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameMailTemplates.ascx (ASP.interface_gamehosting_usercontrols_gamemailtemplates_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameMailTemplates1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadSpell1 As Telerik.Web.UI.RadSpell
    Protected WithEvents TabInstallTemplate As Telerik.Web.UI.RadTab
    Protected WithEvents TabReinstallTemplate As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripMailTemplates As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents CheckBoxEnableCustomInstallTemplate As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents MailTemplateUserInstall As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents MailTemplateAdminInstall As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewInstallTemplate As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxEnableCustomReinstallTemplate As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents MailTemplateUserReinstall As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents MailTemplateAdminReinstall As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewReinstallTemplate As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageTemplates As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
