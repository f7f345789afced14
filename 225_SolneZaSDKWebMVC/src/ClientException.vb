Namespace Global.SolneZa.Web.MVC
    ''' <summary>
    ''' An error whose message is meant for the user (access denied, a mod that cannot be
    ''' installed, ...); ExceptionHandlerAttribute hands the message to the browser.
    ''' </summary>
    Public Class ClientException
        Inherits Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub

    End Class
End Namespace
