Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/ErrorHandlerNoDatabase.aspx (ASP.interface_base_errorhandlernodatabase_aspx): the error page
    ''' for errors where the database can't be reached; it shows the error as ErrorHandler does.
    ''' </summary>
    Public Class ErrorHandlerNoDatabase
        Inherits ErrorHandler

        Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

    End Class
End Namespace
