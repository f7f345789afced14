Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Default.aspx, the login page that SolneZa.SDK.Web.UI.Page sends
    ''' unauthenticated users to: the Login master page around the Login control.
    ''' </summary>
    Public Class Login
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents Login1 As Login1

    End Class
End Namespace
