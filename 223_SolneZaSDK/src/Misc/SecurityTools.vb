Namespace Misc
    ''' <summary>
    ''' Helpers for values passed in URLs.
    ''' </summary>
    Public NotInheritable Class SecurityTools

        ''' <summary>
        ''' A query-string or route value in plain form: a whole number passes unchanged, any other
        ''' value is read as written by Encryption.EncryptString128Bit and decrypted.
        ''' </summary>
        Public Shared Function UnsecureQueryString(value As Object) As String
            Dim text As String = CStr(value)
            Dim number As Long
            If String.IsNullOrEmpty(text) OrElse Long.TryParse(text, number) Then Return text
            Return Security.Encryption.DecryptString128Bit(text)
        End Function

    End Class
End Namespace
