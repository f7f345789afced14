Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Grid/GridColumns/ServiceStatus.ascx (ASP.interface_base_usercontrols_grid_gridcolumns_servicestatus_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class ServiceStatus
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelStatus As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HiddenFieldServiceId As SolneZa.SDK.Web.UI.HiddenField
        Protected WithEvents HiddenFieldServiceStatus As SolneZa.SDK.Web.UI.HiddenField

    End Class
End Namespace
