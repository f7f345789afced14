''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameConfigFileFormBuilder.ascx (ASP.interface_gamehosting_usercontrols_gameconfigfileformbuilder_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameConfigFileFormBuilder1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabConfigEditorDesign As Telerik.Web.UI.RadTab
    Protected WithEvents TabConfigEditorPreview As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripConfigEditor As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents FormBuilder1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewConfigEditorDesign As Telerik.Web.UI.RadPageView
    Protected WithEvents FormViewer1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelViewerWrapper As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewConfigEditorPreview As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageConfigurationEditor As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
