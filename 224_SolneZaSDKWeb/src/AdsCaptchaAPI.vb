Imports System.IO
Imports System.Net
Imports System.Text

Public Class AdsCaptchaAPI
    ''' <summary>
    ''' Returns the HTML to display the Captcha box.
    ''' </summary>
    ''' <param name="captchaId">The ID of the Captcha you want to display.</param>
    ''' <param name="publicKey">The public key to pass in when displaying the box.</param>
    Public Shared Function GetCaptcha(captchaId As Integer, publicKey As String) As String
        Dim utcDateTime = WebUtility.UrlEncode(DateTime.UtcNow.ToString())
        Dim divClass As String = "adsense-captcha"
        Dim iframeId As String = "adsense-captchaFrame"
        Dim utcQueryString As String = "?cid=" & captchaId.ToString() & "&k=" & publicKey & "&ts=" & utcDateTime

        Return "<div class='" & divClass & utcQueryString & "'></div>" & "<iframe style='border:none;' height='271' width='477' src='http://ads.solneza.com/" & iframeId & utcQueryString & "' scrolling='no' frameborder='0' bordercolor='#E0E9F7'>" & "  </iframe>"
    End Function

    ''' <summary>
    ''' Validates the captcha that was submitted.
    ''' </summary>
    ''' <param name="captchaId">Pass in the captchaId that was submitted with the form.</param>
    ''' <param name="privateKey">Pass in the private key for your captcha.</param>
    ''' <param name="challengeValue">The challenge value that was submitted in ads_captcha_challenge_{captchaId}.</param>
    ''' <param name="responseValue">The response that was submitted in ads_captcha_response_{captchaId}.</param>
    ''' <param name="remoteAddress">The IP address of the remote client.</param>
    Public Shared Function ValidateCaptcha(captchaId As Integer, privateKey As String, challengeValue As String, responseValue As String, remoteAddress As String) As String
        Dim apiUrl As String = "https://api.solneza.com/v1/captcha/validate"
        Dim vsDataString As String = "cid=" & captchaId & "&k=" & WebUtility.UrlEncode(privateKey) & "&challenge=" & WebUtility.UrlEncode(challengeValue) & "&response=" & WebUtility.UrlEncode(responseValue) & "&remoteaddr=" & WebUtility.UrlEncode(remoteAddress)

        Return GetResponse(apiUrl, vsDataString)
    End Function

    Private Shared Function GetResponse(url As String, data As String) As String
        Dim wrMessage As WebRequest = WebRequest.Create(url)
        wrMessage.ContentType = "application/x-www-form-urlencoded"
        wrMessage.Method = "POST"

        Dim byteArray As Byte() = Encoding.UTF8.GetBytes(data)
        wrMessage.ContentLength = byteArray.Length
        Dim dataStream As Stream = wrMessage.GetRequestStream()

        dataStream.Write(byteArray, 0, byteArray.Length)
        dataStream.Close()

        Using response As WebResponse = wrMessage.GetResponse()
            If response IsNot Nothing Then
                Using reader As New StreamReader(response.GetResponseStream())
                    Return reader.ReadToEnd().Trim().ToLower()
                End Using
            End If
        End Using

        Return Nothing
    End Function
End Class
