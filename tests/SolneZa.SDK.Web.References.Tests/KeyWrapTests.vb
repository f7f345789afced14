Imports System.Security.Cryptography
Imports SolneZa.SDK.Web.References
Imports Xunit

Public Class KeyWrapTests

    Private Shared Function Bytes(count As Integer, start As Integer) As Byte()
        Dim result(count - 1) As Byte
        For i As Integer = 0 To count - 1
            result(i) = CByte((start + i * 7) Mod 256)
        Next
        Return result
    End Function

    ' AES (128-bit block, 256-bit key) and TripleDES (64-bit block, 192-bit key): a 56-byte key,
    ' a 16-byte IV, and 40 bytes split as 32 for AES and 8 for TripleDES.
    Private Shared Function NewWrap() As Rfc5649WrapAlgorithm
        Dim aes As SymmetricAlgorithm = Aes.Create()
        aes.KeySize = 256
        Return New Rfc5649WrapAlgorithm(aes, TripleDES.Create())
    End Function

    <Fact>
    Public Sub EncryptThenDecryptWithSameKeyGivesInput()
        Dim wrap As Rfc5649WrapAlgorithm = NewWrap()
        Dim key As Byte() = Bytes(56, 1)
        Dim iv As Byte() = Bytes(16, 100)
        Dim plain As Byte() = Bytes(40, 3)

        Dim cipher As Byte() = wrap.CreateEncryptor(key, iv).TransformFinalBlock(plain, 0, plain.Length)
        Assert.NotEqual(plain, cipher)

        Dim back As Byte() = wrap.CreateDecryptor(key, iv).TransformFinalBlock(cipher, 0, cipher.Length)
        Assert.Equal(plain, back)
    End Sub

    <Fact>
    Public Sub WrongKeySizeIsRefused()
        Dim wrap As Rfc5649WrapAlgorithm = NewWrap()
        Assert.Throws(Of ArgumentException)(Function() wrap.CreateEncryptor(Bytes(32, 1), Bytes(16, 100)))
    End Sub

    <Fact>
    Public Sub CompoundStreamWritesSeeksAndReads()
        Dim stream As New CompoundStream()
        stream.Write(New Byte() {1, 2, 3}, 0, 3)
        ' A write after a seek past the end leaves a zero-filled gap.
        stream.Position = 5
        stream.WriteByte(9)
        Assert.Equal(6L, stream.Length)

        stream.Seek(0, System.IO.SeekOrigin.Begin)
        Dim buffer(9) As Byte
        Assert.Equal(6, stream.Read(buffer, 0, 10))
        Assert.Equal(New Byte() {1, 2, 3, 0, 0, 9}, buffer.Take(6).ToArray())
        Assert.Equal(0, stream.Read(buffer, 0, 10))
    End Sub

    <Fact>
    Public Sub CompoundStreamOverFixedArrayDoesNotGrow()
        Dim array(3) As Byte
        Dim stream As New CompoundStream(array)
        stream.Write(New Byte() {7, 8}, 0, 2)
        ' Writes go into the caller's array.
        Assert.Equal(CByte(8), array(1))
        Assert.ThrowsAny(Of Exception)(Sub() stream.Write(New Byte() {1, 2, 3}, 0, 3))
        Assert.Equal(4L, stream.Length)
    End Sub
End Class
