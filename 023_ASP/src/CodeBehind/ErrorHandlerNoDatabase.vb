Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/ErrorHandlerNoDatabase.aspx (ASP.interface_base_errorhandlernodatabase_aspx): the controls its compiled class assigns.
    ''' </summary>
    Public Class ErrorHandlerNoDatabase
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents LabelErrorMessage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelExceptionStack As SolneZa.SDK.Web.UI.Label
        Protected WithEvents ExceptionDetails As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents PlaceHolderException As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelWebExceptionStack As SolneZa.SDK.Web.UI.Label
        Protected WithEvents WebExceptionDetails As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents PlaceHolderWebException As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents Label2 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents VersionDetails As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents PlaceHolderVersionInformation As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

    End Class
End Namespace
