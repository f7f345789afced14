Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Users.ascx (ASP.interface_base_usercontrols_users_ascx): the grid of users
    ''' (SolneZa.SDK.Objects.User), with the settings its container gives handed on to the grid.
    ''' </summary>
    Public Class Users1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents GridUsers As ASP.interface_base_usercontrols_grid_grid_ascx

        Public Property AlwaysShowMessage As Boolean
        Public Property CanAddNew As Boolean
        Public Property EnableGridSettings As Boolean

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            GridUsers.AlwaysShowMessage = AlwaysShowMessage
            GridUsers.CanAddNew = CanAddNew
            GridUsers.EnableGridSettings = EnableGridSettings
        End Sub

    End Class
End Namespace
