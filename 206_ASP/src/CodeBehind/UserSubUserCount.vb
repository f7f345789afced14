Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Grid/GridColumns/UserSubUserCount.ascx (ASP.interface_base_usercontrols_grid_gridcolumns_usersubusercount_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class UserSubUserCount
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelSubUserCount As SolneZa.SDK.Web.UI.Label

    End Class
End Namespace
