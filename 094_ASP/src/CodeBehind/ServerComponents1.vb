Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ServerComponents.ascx (ASP.interface_base_usercontrols_servercomponents_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class ServerComponents1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManagerProxy1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents TabServerComponents As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripServerComponents As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents GridComponents As ASP.interface_base_usercontrols_grid_grid_ascx
        Protected WithEvents PageViewServerComponents As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageServerComponents As Telerik.Web.UI.RadMultiPage

    End Class
End Namespace
