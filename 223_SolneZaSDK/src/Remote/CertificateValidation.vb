Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Net

Namespace Remote
    Public Class CertificateValidation
        ''' <summary>
        ''' Has the shape of RemoteCertificateValidationCallback. It returns True only when there
        ''' are no SSL policy errors, and for HttpWebRequest senders to one fixed host it also logs
        ''' the errors before rejecting.
        ''' </summary>
        Public Shared Function RemoteCertificateValidation(sender As Object, certificate As X509Certificate,
                                                           chain As X509Chain,
                                                           sslPolicyErrors As SslPolicyErrors) As Boolean
            If TypeOf sender Is HttpWebRequest AndAlso
               CType(sender, HttpWebRequest).Address.Host = "vendor.example" Then
                If sslPolicyErrors = System.Net.Security.SslPolicyErrors.None Then
                    Return True
                Else
                    LogManager.Write($"The remote certificate validation callback has returned failed {sslPolicyErrors}",
                        Interfaces.Logging.LogType.Error)
                    Return False
                End If
            End If
            ' All other senders and hosts follow the same rule but are not logged.
            Return sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
        End Function
    End Class
End Namespace
