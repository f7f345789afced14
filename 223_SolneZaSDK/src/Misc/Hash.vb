' Hashes a string with the chosen digest algorithm and returns the raw bytes or a lowercase hex
' string.
Namespace Misc
Public Class Hash

    Public Shared Function GetHashString(ByVal algorithm As Algorithm, ByVal value As String) As String
        ' The digest bytes AB and 01 become "AB-01" from BitConverter, then "ab01" after the
        ' dashes are removed and the text is lowercased.
        Return BitConverter.ToString(GetHashBytes(algorithm, value)).Replace("-", String.Empty).ToLower()
    End Function

    Public Shared Function GetHashBytes(ByVal algorithm As Algorithm, ByVal value As String) As Byte()
        Using algo As System.Security.Cryptography.HashAlgorithm = GetHashAlgorithm(algorithm)
        ' Encoding.Default depends on the machine, so the same string can hash differently on
        ' systems with different default encodings.
        Dim bytes As Byte() = System.Text.Encoding.Default.GetBytes(value)
        Return algo.ComputeHash(bytes)
        End Using
    End Function

    Private Shared Function GetHashAlgorithm(ByVal algo As Algorithm) As System.Security.Cryptography.HashAlgorithm
        Select Case algo
            Case Algorithm.MD5
                Return New System.Security.Cryptography.MD5CryptoServiceProvider
            Case Algorithm.SHA1
                Return New System.Security.Cryptography.SHA1Managed
            Case Algorithm.SHA256
                Return New System.Security.Cryptography.SHA256Managed
            Case Algorithm.SHA384
                Return New System.Security.Cryptography.SHA384Managed
            Case Algorithm.SHA512
                Return New System.Security.Cryptography.SHA512Managed
            Case Else
                ' Any Algorithm value without a case throws, with the value's name as the message.
                Throw New NotImplementedException(algo.ToString)
        End Select
    End Function

End Class
End Namespace
