Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/ErrorHandler.aspx (ASP.interface_base_errorhandler_aspx): shows
    ''' the request's last error (the exception, the web exception that wraps it) and the versions the
    ''' site runs on.
    ''' </summary>
    Public Class ErrorHandler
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

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            ShowError(Server.GetLastError())
        End Sub

        ''' <summary>
        ''' Shows the exception: its message on top, the exception itself and, where ASP.NET wrapped it
        ''' in a web exception, that one below; then the environment's versions.
        ''' </summary>
        Protected Sub ShowError(ex As Exception)
            If ex IsNot Nothing Then
                Dim inner As Exception = ex
                If TypeOf ex Is HttpException AndAlso ex.InnerException IsNot Nothing Then
                    inner = ex.InnerException
                    WebExceptionDetails.InnerText = ex.ToString()
                    PlaceHolderWebException.Visible = True
                End If
                LabelErrorMessage.Text = HttpUtility.HtmlEncode(inner.Message)
                ExceptionDetails.InnerText = inner.ToString()
                PlaceHolderException.Visible = True
            End If
            VersionDetails.InnerText = String.Format("OS: {0}{3}CLR: {1}{3}SDK: {2}", Environment.OSVersion, Environment.Version,
                GetType(SolneZa.SDK.Session).Assembly.GetName().Version, Environment.NewLine)
            PlaceHolderVersionInformation.Visible = True
        End Sub

    End Class
End Namespace
