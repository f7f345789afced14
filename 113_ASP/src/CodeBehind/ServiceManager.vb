Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Grid/GridColumns/ServiceManager.ascx (ASP.interface_base_usercontrols_grid_gridcolumns_servicemanager_ascx): the start, restart and stop
    ''' links of a grid row's service.
    ''' </summary>
    Public Class ServiceManager
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents ImageStart As SolneZa.SDK.Web.UI.Image
        Protected WithEvents LabelStart As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LinkButtonStart As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents ImageRestart As SolneZa.SDK.Web.UI.Image
        Protected WithEvents LabelRestart As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LinkButtonRestart As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents ImageStop As SolneZa.SDK.Web.UI.Image
        Protected WithEvents LabelStop As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LinkButtonStop As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents ImageManage As SolneZa.SDK.Web.UI.Image
        Protected WithEvents LabelManage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HyperLinkManage As SolneZa.SDK.Web.UI.HyperLink

        ''' <summary>
        ''' Starts, restarts or stops (the button's CommandName) the row's service (CommandArgument,
        ''' its ServiceId) through the service manager.
        ''' </summary>
        Protected Sub LinkButtonClick(ByVal sender As Object, ByVal e As EventArgs)
            Dim button = CType(sender, IButtonControl)
            Dim svc As New SolneZa.SDK.Objects.Service(CInt(button.CommandArgument))
            Select Case button.CommandName
                Case "Start"
                    svc.Start()
                Case "Restart"
                    svc.Restart()
                Case "Stop"
                    svc.Stop()
            End Select
        End Sub

    End Class
End Namespace
