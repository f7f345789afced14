Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/Logout.aspx (ASP.interface_base_logout_aspx): the controls its compiled class assigns.
    ''' </summary>
    Public Class Logout
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents Label1 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HyperLink1 As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents DivLogOutSuccess As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents DivLogOutFailure As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

    End Class
End Namespace
