Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Grid/GridSettingsDialog.ascx (ASP.interface_base_usercontrols_grid_gridsettingsdialog_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class GridSettingsDialog1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents LabelMessage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RadTreeViewDatasourceColumns As Telerik.Web.UI.RadTreeView
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
