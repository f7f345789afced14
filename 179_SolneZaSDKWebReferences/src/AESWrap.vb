' Turns a value into bytes and encrypts it block by block with a supplied key-wrap cipher. The
' Object overload flattens the plaintext with ToByteArray, turns the 64-bit IV into eight
' big-endian bytes, and passes both to the Byte() overload. That overload pads the plaintext up to
' whole input blocks with bytes from PaddingDeriveBytes and runs the buffer and IV through
' OctetUtil.SwapOctets. It then encrypts each input block into an output block of the cipher's
' output size.
Imports System.IO
Imports System.Security.Cryptography

Friend Module AESWrap
    Public Function Encrypt(plaintext As Object, iv As ULong, alg As KeyWrapCipher, rng As RandomNumberGenerator) As Byte()
        Return Encrypt(ToByteArray(plaintext), ToByteArrayBig(iv), alg, rng)
    End Function

    Public Function Encrypt(plaintext As Byte(), iv As Byte(), alg As KeyWrapCipher, rng As RandomNumberGenerator) As Byte()
        ' Empty input throws ArgumentException, so the padding arithmetic below always sees at
        ' least one byte.
        If plaintext.Length = 0 Then Throw New ArgumentException()

        Dim kekLen As Integer = alg.GetInputBlockLength()
        Dim icvLen As Integer = alg.GetOutputBlockLength()
        ' Example with 8-byte input blocks and 20 bytes of plaintext: recovery is 4 and blocks
        ' rounds up to 3, so the buffer becomes 24 bytes.
        Dim recovery As Integer = plaintext.Length Mod kekLen
        Dim blocks As Integer = (plaintext.Length + (kekLen - 1))\kekLen

        Dim buf As Byte()
        If recovery = 0 Then
            buf = New Byte(plaintext.Length - 1) {}
            Buffer.BlockCopy(plaintext, 0, buf, 0, plaintext.Length)
        Else
            Dim newIV As Byte() = New PaddingDeriveBytes(plaintext, iv, GetLen(recovery)).GetBytes(kekLen)
            If blocks = 1 Then
                buf = newIV
            Else
                buf = New Byte(kekLen*blocks - 1) {}
                Buffer.BlockCopy(newIV, 0, buf, kekLen*(blocks - 1), kekLen)
            End If
            ' The derived bytes sit in the last block, and the plaintext is then copied over the
            ' front, so only the tail past the plaintext keeps derived bytes; in the 20-byte
            ' example these are bytes 20 to 23.
            Buffer.BlockCopy(plaintext, 0, buf, 0, plaintext.Length)
        End If

        ' The length passed is rounded down to a multiple of 4, e.g. 24 stays 24 and 10 would
        ' become 8.
        OctetUtil.SwapOctets(buf, 0, buf.Length\4*4, iv)

        ' Output blocks may differ in size from input blocks, so the ciphertext is sized from the
        ' output block length and block i is written at icvLen*i.
        Dim ciphertext As Byte() = New Byte(alg.GetOutputBlockLength()*blocks - 1) {}

        For i As Integer = 0 To blocks - 1
            alg.EncryptBlock(buf, kekLen*i, kekLen, ciphertext, icvLen*i, rng)
        Next i

        Return ciphertext
    End Function

    ''' <summary>
    ''' Picks the third PaddingDeriveBytes argument from the remainder alone: 200 for a remainder
    ''' below 8, otherwise 1.
    ''' </summary>
    Private Function GetLen(reminder As Integer) As Integer
        If reminder < 8 Then Return 200
        Return 1
    End Function

    Public Function ToByteArray(items As Object) As Byte()
        ' SByte is masked to its two's-complement byte, so -1 becomes &HFF.
        If TypeOf items Is SByte Then Return New Byte(0) {CByte(DirectCast(items, SByte) And &HFF)}
        If TypeOf items Is Byte Then Return New Byte(0) {DirectCast(items, Byte)}
        If TypeOf items Is Int32 Then Return ToByteArrayBig(DirectCast(items, Int32))
        If TypeOf items Is UInt32 Then Return ToByteArrayBig(DirectCast(items, UInt32))
        If TypeOf items Is Int64 Then Return ToByteArrayBig(DirectCast(items, Int64))
        If TypeOf items Is UInt64 Then Return ToByteArrayBig(DirectCast(items, UInt64))

        ' A Byte() is returned as the same array, not a copy.
        Dim arr As Byte() = TryCast(items, Byte())
        If arr IsNot Nothing Then
            Return arr
        End If

        ' Any other array is flattened element by element through recursion and concatenated, so
        ' an Int32() of {1, 2} gives 00 00 00 01 00 00 00 02; unsupported types and Nothing fall
        ' through to the exception.
        Dim sArr As Array = TryCast(items, Array)
        If sArr IsNot Nothing Then
            Dim buf As New MemoryStream()
            For Each obj As Object In sArr
                Dim tmp As Byte() = ToByteArray(obj)
                buf.Write(tmp, 0, tmp.Length)
            Next obj
            Return buf.ToArray()
        End If

        Throw New InvalidOperationException()
    End Function

    ''' <summary>
    ''' Writes the most significant byte first, so &amp;H01020304 gives 01 02 03 04; masking each
    ''' shift keeps negative values to their two's-complement bytes.
    ''' </summary>
    Private Function ToByteArrayBig(number As Integer) As Byte()
        Dim ret As Byte() = New [Byte](3) {}
        ret(3) = CByte(number And &HFF)
        ret(2) = CByte((number >> 8) And &HFF)
        ret(1) = CByte((number >> 16) And &HFF)
        ret(0) = CByte((number >> 24) And &HFF)

        Return ret
    End Function

    Private Function ToByteArrayBig(number As UInt32) As Byte()
        Dim ret As Byte() = New [Byte](3) {}
        ret(3) = CByte(number And &HFFUI)
        ret(2) = CByte((number >> 8) And &HFFUI)
        ret(1) = CByte((number >> 16) And &HFFUI)
        ret(0) = CByte(number >> 24)

        Return ret
    End Function

    Private Function ToByteArrayBig(number As Int64) As Byte()
        Dim ret As Byte() = New [Byte](7) {}
        ret(7) = CByte(number And &HFFL)
        ret(6) = CByte((number >> 8) And &HFFL)
        ret(5) = CByte((number >> 16) And &HFFL)
        ret(4) = CByte((number >> 24) And &HFFL)
        ret(3) = CByte((number >> 32) And &HFFL)
        ret(2) = CByte((number >> 40) And &HFFL)
        ret(1) = CByte((number >> 48) And &HFFL)
        ret(0) = CByte((number >> 56) And &HFFL)

        Return ret
    End Function

    Private Function ToByteArrayBig(number As UInt64) As Byte()
        Dim ret As Byte() = New [Byte](7) {}
        ret(7) = CByte(number And &HFFUL)
        ret(6) = CByte((number >> 8) And &HFFUL)
        ret(5) = CByte((number >> 16) And &HFFUL)
        ret(4) = CByte((number >> 24) And &HFFUL)
        ret(3) = CByte((number >> 32) And &HFFUL)
        ret(2) = CByte((number >> 40) And &HFFUL)
        ret(1) = CByte((number >> 48) And &HFFUL)
        ret(0) = CByte(number >> 56)

        Return ret
    End Function
End Module
