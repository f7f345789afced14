Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/CheckUpdates.aspx (ASP.interface_base_checkupdates_aspx): the controls its compiled class assigns.
    ''' </summary>
    Public Class CheckUpdates
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents TabVersionInfo As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripCheckUpdates As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As Web.Base.TabToolBar
        Protected WithEvents LabelMonitorVersion As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelMonitorVersionDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelWebVersion As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelWebVersionDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelWebUser As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelWebUserDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLastUpdated As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLastUpdatedDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents PanelCurrentVersions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents GridAvailableUpdates As Web.Base.Grid
        Protected WithEvents PanelCheckUpdates As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PageViewVersionInformation As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageUpdate As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
