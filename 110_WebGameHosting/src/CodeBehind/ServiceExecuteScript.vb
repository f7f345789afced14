''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceExecuteScript.ascx (ASP.interface_gamehosting_usercontrols_serviceexecutescript_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceExecuteScript
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents FormViewer1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelConfig As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewConfig As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageExecuteScript As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
