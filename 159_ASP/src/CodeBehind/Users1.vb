Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Users.ascx (ASP.interface_base_usercontrols_users_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class Users1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents GridUsers As ASP.interface_base_usercontrols_grid_grid_ascx

        Public Property AlwaysShowMessage As Boolean
        Public Property CanAddNew As Boolean
        Public Property EnableGridSettings As Boolean

    End Class
End Namespace
