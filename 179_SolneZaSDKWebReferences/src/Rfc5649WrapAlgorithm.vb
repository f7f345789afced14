' Combines one or more block ciphers into a single SymmetricAlgorithm that chains blocks like CBC
' by hand. The constructor sorts the ciphers largest block first and puts each in ECB mode without
' padding. It sets the combined key size to the sum of their key sizes, the block size to the
' smallest block and the IV length to the largest. CreateEncryptor and CreateDecryptor check the
' key and IV sizes and build a private Transform, which lazily creates one inner transform per
' cipher from consecutive key slices. Each cipher in turn processes the whole blocks of its size
' that remain, and one chaining value is carried across all of them.
Imports System.Security.Cryptography

Friend NotInheritable Class Rfc5649WrapAlgorithm
    Inherits SymmetricAlgorithm

    Private ReadOnly algFactory As SymmetricAlgorithm()
    Private ReadOnly icvLen As Integer

    Public Sub New(ParamArray algFactory As SymmetricAlgorithm())
        ' Array.Clone copies only the array, so sorting leaves the caller's array order alone, but
        ' the cipher objects are shared and get their Mode and Padding changed below.
        algFactory = DirectCast(algFactory.Clone(), SymmetricAlgorithm())
        ' The descending BlockSize order fixes both the key layout and which cipher handles which
        ' part of the data.
        Array.Sort(algFactory, Function(x, y) y.BlockSize.CompareTo(x.BlockSize))
        Me.algFactory = algFactory

        Dim sum As Integer = 0
        For Each alg As SymmetricAlgorithm In algFactory
            sum += alg.KeySize
            alg.Mode = CipherMode.ECB
            alg.Padding = PaddingMode.None
        Next alg

        ' After the sort the last cipher has the smallest block, which becomes the reported block
        ' size; the first has the largest, which sets the IV length.
        BlockSizeValue = algFactory(algFactory.Length - 1).BlockSize
        LegalBlockSizesValue = {New KeySizes(BlockSizeValue, BlockSizeValue, 0)}

        KeySizeValue = sum
        LegalKeySizesValue = {New KeySizes(sum, sum, 0)}

        icvLen = algFactory(0).BlockSize
        Mode = CipherMode.ECB
        Padding = PaddingMode.None
    End Sub

    ''' <summary>
    ''' Returns the IV length in bits, which CreateCryptoTransform compares against rgbIV.Length*8.
    ''' </summary>
    Public Function GetICVLen() As Integer
        Return icvLen
    End Function

    Public Overrides Property IV As Byte()
        Get
            Return MyBase.IV
        End Get
        Set(value As Byte())
            ' Stores a copy directly in IVValue.
            IVValue = DirectCast(value.Clone(), Byte())
        End Set
    End Property

    Public Overrides Function CreateDecryptor(rgbKey As Byte(), rgbIV As Byte()) As ICryptoTransform
        Return CreateCryptoTransform(rgbKey, rgbIV, False)
    End Function

    Public Overrides Function CreateEncryptor(rgbKey As Byte(), rgbIV As Byte()) As ICryptoTransform
        Return CreateCryptoTransform(rgbKey, rgbIV, True)
    End Function

    Private Function CreateCryptoTransform(rgbKey As Byte(), rgbIV As Byte(), enc As Boolean) As ICryptoTransform
        ' The key must match the summed key sizes exactly, e.g. two 128-bit ciphers need 32 bytes,
        ' and the IV must be as long as the largest block.
        If rgbKey.Length*8 <> KeySize Then Throw New ArgumentException("Incorrect key size.", "rgbKey")
        If rgbIV.Length*8 <> GetICVLen() Then Throw New ArgumentException("Incorrect iv size.", "rgbIV")

        Return New Transform(algFactory, rgbKey, rgbIV, enc)
    End Function

    ''' <summary>
    ''' The caller must supply keys and IVs; generating them is refused.
    ''' </summary>
    Public Overrides Sub GenerateIV()
        Throw New NotSupportedException()
    End Sub

    Public Overrides Sub GenerateKey()
        Throw New NotSupportedException()
    End Sub

    Private NotInheritable Class Transform
        Implements ICryptoTransform, IDisposable

        Private ReadOnly integ As Byte()
        Private ReadOnly key As Byte()
        Private ReadOnly algFactory As SymmetricAlgorithm()
        Private algs As ICryptoTransform()
        Private ReadOnly enc As Boolean
        Private ReadOnly blockSize As Integer

        Public Sub New(algFactory As SymmetricAlgorithm(), key As Byte(), integ As Byte(), enc As Boolean)
            Me.key = key
            Me.integ = integ
            Me.algFactory = algFactory
            Me.enc = enc
            ' Input and output block size is the smallest cipher block, in bytes.
            Me.blockSize = algFactory(algFactory.Length - 1).BlockSize\8
        End Sub

        Public ReadOnly Property InputBlockSize As Integer Implements ICryptoTransform.InputBlockSize
            Get
                Return blockSize
            End Get
        End Property

        Public ReadOnly Property OutputBlockSize As Integer Implements ICryptoTransform.OutputBlockSize
            Get
                Return blockSize
            End Get
        End Property

        Public ReadOnly Property CanTransformMultipleBlocks As Boolean Implements ICryptoTransform.CanTransformMultipleBlocks
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property CanReuseTransform As Boolean Implements ICryptoTransform.CanReuseTransform
            Get
                Return True
            End Get
        End Property

        ''' <summary>
        ''' Only the inner transforms are released; a later TransformBlock rebuilds them through
        ''' EnsureCreated.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If algs Is Nothing Then Exit Sub

            For Each c As ICryptoTransform In algs
                If c IsNot Nothing Then c.Dispose()
            Next c
            algs = Nothing
        End Sub

        Private Sub EnsureCreated()
            Dim algFactory As SymmetricAlgorithm() = Me.algFactory
            Dim factoryLen As Integer = algFactory.Length

            If algs IsNot Nothing Then Exit Sub

            ' Each cipher gets the next KeySize\8 bytes of the key in sorted order, plus an IV
            ' buffer sized to its block, because chaining is done by hand in Encrypt and Decrypt.
            Dim algsNew As ICryptoTransform() = New ICryptoTransform(factoryLen - 1) {}
            Dim ofs As Integer = 0
            For i As Integer = 0 To factoryLen - 1
                Dim alg As SymmetricAlgorithm = algFactory(i)
                Dim n As Integer = alg.KeySize\8
                Dim key As Byte() = New Byte(n - 1) {}
                Buffer.BlockCopy(Me.key, ofs, key, 0, n)
                ofs += n

                Dim iv As Byte() = New Byte(alg.BlockSize\8 - 1) {}
                Dim c As ICryptoTransform = If(enc, alg.CreateEncryptor(key, iv), alg.CreateDecryptor(key, iv))
                algsNew(i) = c
            Next i

            algs = algsNew
        End Sub

        Public Function TransformFinalBlock(inputBuffer As Byte(), inputOffset As Integer, inputCount As Integer) As Byte() Implements ICryptoTransform.TransformFinalBlock
            ' The output is the same length as the input; no padding is added or checked.
            Dim outBuf As Byte() = New Byte(inputCount - 1) {}
            TransformBlock(inputBuffer, inputOffset, inputCount, outBuf, 0)
            Return outBuf
        End Function

        Public Function TransformBlock(inputBuffer As Byte(), inputOffset As Integer, inputCount As Integer, outputBuffer As Byte(), outputOffset As Integer) As Integer Implements ICryptoTransform.TransformBlock
            ' Copies first and then transforms outputBuffer in place, so inputBuffer is unchanged
            ' unless it is the same region.
            Buffer.BlockCopy(inputBuffer, inputOffset, outputBuffer, outputOffset, inputCount)
            EnsureCreated()

            If enc Then
                Encrypt(outputBuffer, outputOffset, inputCount)
            Else
                Decrypt(outputBuffer, outputOffset, inputCount)
            End If

            Return inputCount
        End Function

        Private Sub Encrypt(output As Byte(), outputOffset As Integer, len As Integer)
            ' myIntes is the chaining value; it starts as a copy of the IV so the stored IV is not
            ' altered.
            Dim myIntes As Byte() = New Byte(integ.Length - 1) {}
            Buffer.BlockCopy(integ, 0, myIntes, 0, myIntes.Length)

            Dim pos As Integer = 0
            For Each c As ICryptoTransform In algs
                Dim blockSize As Integer = c.InputBlockSize
                ' Rounds the remaining length down to whole blocks of this cipher, which relies on
                ' power-of-two block sizes. Example with 16- and 8-byte blocks and 40 bytes: the
                ' first cipher takes 32 bytes and the second the last 8, and once every byte is
                ' used the later ciphers are skipped.
                Dim n As Integer = (len - pos) And (Not (blockSize - 1))
                Dim e As Integer = pos + n

                Dim i As Integer = pos
                While i < e
                    Dim off As Integer = i + outputOffset
                    ' XOR with the previous ciphertext, encrypt in place, then keep that
                    ' ciphertext as the next chaining value; smaller ciphers use only the front of
                    ' the chaining buffer.
                    [Xor](output, off, myIntes, 0, blockSize)
                    c.TransformBlock(output, off, blockSize, output, off)
                    Buffer.BlockCopy(output, off, myIntes, 0, blockSize)
                    i += blockSize
                End While

                pos = e
                If e = len Then Exit For
            Next c
        End Sub

        Private Sub Decrypt(output As Byte(), outputOffset As Integer, len As Integer)
            Dim myIntes As Byte() = New Byte(integ.Length - 1) {}
            Buffer.BlockCopy(integ, 0, myIntes, 0, myIntes.Length)

            Dim r As Byte() = New Byte(myIntes.Length - 1) {}

            Dim pos As Integer = 0
            For Each c As ICryptoTransform In algs
                Dim blockSize As Integer = c.InputBlockSize
                Dim n As Integer = (len - pos) And (Not (blockSize - 1))
                Dim e As Integer = pos + n

                Dim i As Integer = pos
                While i < e
                    Dim off As Integer = i + outputOffset
                    ' The ciphertext is saved in r before decryption overwrites it, because it
                    ' becomes the chaining value for the next block.
                    Buffer.BlockCopy(output, off, r, 0, blockSize)
                    c.TransformBlock(output, off, blockSize, output, off)
                    [Xor](output, off, myIntes, 0, blockSize)
                    Buffer.BlockCopy(r, 0, myIntes, 0, blockSize)
                    i += blockSize
                End While
                pos = e
                If e = len Then Exit For
            Next c
        End Sub

        ''' <summary>
        ''' XORs len bytes of key into input in place.
        ''' </summary>
        Private Shared Sub [Xor](input As Byte(), inputOffset As Integer, key As Byte(), keyOffset As Integer, len As Integer)
            For i As Integer = 0 To len - 1
                input(inputOffset + i) = input(inputOffset + i) Xor key(keyOffset + i)
            Next i
        End Sub
    End Class
End Class
