''' <summary>
''' Certificate validation callback that accepts a server certificate only when no SSL policy errors
''' were reported; the sender, certificate and chain arguments are ignored.
''' </summary>
Public NotInheritable Class TrustAllCertificates
    Public Shared Function AcceptAnyCertificate(ByVal sender As Object, ByVal certification As System.Security.Cryptography.X509Certificates.X509Certificate, ByVal chain As System.Security.Cryptography.X509Certificates.X509Chain, ByVal policyErrors As System.Net.Security.SslPolicyErrors) As Boolean
        Return policyErrors = System.Net.Security.SslPolicyErrors.None
    End Function
End Class
