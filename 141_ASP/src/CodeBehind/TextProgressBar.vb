Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Progress/TextProgressBar.ascx (ASP.interface_base_usercontrols_progress_textprogressbar_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class TextProgressBar
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents DivBar As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents DivText As System.Web.UI.HtmlControls.HtmlGenericControl

    End Class
End Namespace
