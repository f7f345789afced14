Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/VirtualServers.ascx (ASP.interface_base_usercontrols_virtualservers_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class VirtualServers
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents GridVirtualServers As ASP.interface_base_usercontrols_grid_grid_ascx
        Protected WithEvents LabelServer As SolneZa.SDK.Web.UI.Label
        Protected WithEvents Servers As ASP.interface_base_usercontrols_objectselection_servers_ascx
        Protected WithEvents LinkButtonNew As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents HyperLinkCancel As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents PanelNewVirtualServer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
