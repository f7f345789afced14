Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Grid/GridColumns/ServiceManager.ascx (ASP.interface_base_usercontrols_grid_gridcolumns_servicemanager_ascx): the controls its compiled class assigns and the handlers it wires.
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

        Protected Sub LinkButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

    End Class
End Namespace
