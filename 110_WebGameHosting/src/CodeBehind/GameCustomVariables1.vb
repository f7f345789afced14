''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameCustomVariables.ascx (ASP.interface_gamehosting_usercontrols_gamecustomvariables_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameCustomVariables1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabCustomVariables As Telerik.Web.UI.RadTab
    Protected WithEvents TabDefaultVariables As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripVariables As Telerik.Web.UI.RadTabStrip
    Protected WithEvents GridCustomVariables As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewCustomVariables As Telerik.Web.UI.RadPageView
    Protected WithEvents GridDefaultVariables As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewDefaultVariables As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageVariables As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
