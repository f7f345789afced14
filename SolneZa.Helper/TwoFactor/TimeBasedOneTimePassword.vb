Imports System.Security.Cryptography

Namespace TwoFactor

    ''' <summary>
    ''' Time-based one-time passwords (RFC 6238): HMAC-SHA1, 30-second steps, 6 digits, secrets in
    ''' base32 (RFC 4648), as authenticator apps use them.
    ''' </summary>
    Public NotInheritable Class TimeBasedOneTimePassword

        Private Const StepSeconds As Long = 30
        Private Const Digits As Integer = 6
        Private Const Base32Alphabet As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ234567"

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Whether the code is the current one for the secret, or one of the <paramref name="window"/>
        ''' steps before or after it (to allow for clock drift).
        ''' </summary>
        Public Shared Function IsValid(secret As String, code As String, window As Integer) As Boolean
            Return IsValid(secret, code, window, DateTimeOffset.UtcNow.ToUnixTimeSeconds())
        End Function

        Friend Shared Function IsValid(secret As String, code As String, window As Integer, unixTime As Long) As Boolean
            If String.IsNullOrEmpty(secret) OrElse code Is Nothing Then Return False
            code = code.Replace(" ", String.Empty).Trim()
            If code.Length <> Digits OrElse Not code.All(AddressOf Char.IsDigit) Then Return False

            Dim key As Byte() = DecodeBase32(secret)
            If key Is Nothing OrElse key.Length = 0 Then Return False

            Dim counter As Long = unixTime \ StepSeconds
            For offset As Integer = -Math.Abs(window) To Math.Abs(window)
                If ComputeCode(key, counter + offset) = code Then Return True
            Next
            Return False
        End Function

        ''' <summary>The code for the secret at the given Unix time.</summary>
        Friend Shared Function GetCode(secret As String, unixTime As Long) As String
            Return ComputeCode(DecodeBase32(secret), unixTime \ StepSeconds)
        End Function

        Private Shared Function ComputeCode(key As Byte(), counter As Long) As String
            Dim message(7) As Byte
            For i As Integer = 7 To 0 Step -1
                message(i) = CByte(counter And &HFF)
                counter >>= 8
            Next

            Dim hash As Byte()
            Using hmac As New HMACSHA1(key)
                hash = hmac.ComputeHash(message)
            End Using

            Dim offset As Integer = hash(hash.Length - 1) And &HF
            Dim binary As Integer = ((hash(offset) And &H7F) << 24) Or (CInt(hash(offset + 1)) << 16) Or (CInt(hash(offset + 2)) << 8) Or hash(offset + 3)
            Return (binary Mod 1000000).ToString("D6")
        End Function

        ''' <summary>Decodes base32 text; case, spaces, dashes and padding are ignored. Nothing when invalid.</summary>
        Private Shared Function DecodeBase32(text As String) As Byte()
            Dim bytes As New List(Of Byte)
            Dim buffer As Integer = 0
            Dim bitCount As Integer = 0

            For Each c As Char In text.ToUpperInvariant()
                If c = "="c OrElse c = " "c OrElse c = "-"c Then Continue For
                Dim value As Integer = Base32Alphabet.IndexOf(c)
                If value < 0 Then Return Nothing
                buffer = (buffer << 5) Or value
                bitCount += 5
                If bitCount >= 8 Then
                    bitCount -= 8
                    bytes.Add(CByte((buffer >> bitCount) And &HFF))
                End If
            Next
            Return bytes.ToArray()
        End Function

    End Class

End Namespace
