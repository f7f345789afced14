Namespace ASP
    ''' <summary>
    ''' The monitor site's application class, which its compiled upload page names as the type of its
    ''' ApplicationInstance; the source holds no Global.asax for that site, so it adds nothing to
    ''' HttpApplication.
    ''' </summary>
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class
End Namespace
