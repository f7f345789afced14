Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/Logout.aspx (ASP.interface_base_logout_aspx): signs the
    ''' current user out and shows the success text, or the failure text when the sign-out throws.
    ''' </summary>
    Public Class Logout
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents Label1 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HyperLink1 As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents DivLogOutSuccess As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents DivLogOutFailure As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            Try
                SolneZa.SDK.Session.LogOut()
                If Context.Session IsNot Nothing Then Context.Session.Abandon()
                DivLogOutSuccess.Visible = True
                DivLogOutFailure.Visible = False
            Catch ex As Exception
                SolneZa.SDK.LogManager.WriteError(ex)
                DivLogOutSuccess.Visible = False
                DivLogOutFailure.Visible = True
            End Try
        End Sub

    End Class
End Namespace
