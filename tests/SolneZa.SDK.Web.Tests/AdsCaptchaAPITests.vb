Imports System.IO
Imports System.Net
Imports Xunit

Public Class AdsCaptchaAPITests

    ''' <summary>
    ''' Takes the validation request in place of the captcha service and answers "True".
    ''' </summary>
    Private NotInheritable Class CaptchaService
        Inherits WebRequest
        Implements IWebRequestCreate

        Public Requested As Uri
        Public Overrides Property ContentType As String
        Public Overrides Property Method As String
        Public Overrides Property ContentLength As Long

        Public Function Create(ByVal uri As Uri) As WebRequest Implements IWebRequestCreate.Create
            Requested = uri
            Return Me
        End Function

        Public Overrides Function GetRequestStream() As Stream
            Return New MemoryStream()
        End Function

        Public Overrides Function GetResponse() As WebResponse
            Return New Answer()
        End Function
    End Class

    Private NotInheritable Class Answer
        Inherits WebResponse

        Public Overrides Function GetResponseStream() As Stream
            Return New MemoryStream(Text.Encoding.UTF8.GetBytes("True"))
        End Function

        Public Overrides Sub Close()
        End Sub
    End Class

    ''' <summary>
    ''' The private key goes to the captcha service over HTTPS.
    ''' </summary>
    <Fact>
    Public Sub CaptchaIsValidatedOverHttps()
        Dim service As New CaptchaService()
        WebRequest.RegisterPrefix("http://api.solneza.com/", service)
        WebRequest.RegisterPrefix("https://api.solneza.com/", service)

        Assert.Equal("true", SolneZa.SDK.Web.AdsCaptchaAPI.ValidateCaptcha(5, "private", "challenge", "answer", "192.0.2.1"))
        Assert.Equal(Uri.UriSchemeHttps, service.Requested.Scheme)
    End Sub

End Class
