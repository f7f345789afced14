Imports System.Security.Cryptography

''' <summary>
''' A cipher that AESWrap.Encrypt drives block by block: each input block of
''' GetInputBlockLength() bytes becomes an output block of GetOutputBlockLength() bytes.
''' </summary>
Friend MustInherit Class KeyWrapCipher

    Public MustOverride Function GetInputBlockLength() As Integer

    Public MustOverride Function GetOutputBlockLength() As Integer

    ''' <summary>
    ''' Encrypts inLen bytes of input from inOff into output at outOff, drawing any random bytes
    ''' from rng.
    ''' </summary>
    Public MustOverride Sub EncryptBlock(input As Byte(), inOff As Integer, inLen As Integer, output As Byte(), outOff As Integer, rng As RandomNumberGenerator)
End Class

''' <summary>
''' Derives the bytes that fill a partial last block in AESWrap.Encrypt from the plaintext, with the
''' IV as salt. Hands on to the framework's PBKDF2 (Rfc2898DeriveBytes).
''' </summary>
Friend NotInheritable Class PaddingDeriveBytes
    Inherits DeriveBytes

    Private ReadOnly inner As Rfc2898DeriveBytes

    Public Sub New(plaintext As Byte(), salt As Byte(), iterations As Integer)
        inner = New Rfc2898DeriveBytes(plaintext, salt, iterations)
    End Sub

    Public Overrides Function GetBytes(cb As Integer) As Byte()
        Return inner.GetBytes(cb)
    End Function

    Public Overrides Sub Reset()
        inner.Reset()
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then inner.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

Friend NotInheritable Class OctetUtil

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Reverses the octet order of each 4-byte group in buf(offset) to buf(offset + length - 1),
    ''' turning big-endian words into little-endian ones and back. length is a multiple of 4
    ''' (AESWrap rounds it down). The IV takes no part in the swap.
    ''' </summary>
    Public Shared Sub SwapOctets(buf As Byte(), offset As Integer, length As Integer, iv As Byte())
        For i As Integer = offset To offset + length - 4 Step 4
            Dim b0 As Byte = buf(i)
            Dim b1 As Byte = buf(i + 1)
            buf(i) = buf(i + 3)
            buf(i + 1) = buf(i + 2)
            buf(i + 2) = b1
            buf(i + 3) = b0
        Next i
    End Sub
End Class
