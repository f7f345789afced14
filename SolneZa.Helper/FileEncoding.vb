''' <summary>Finds the text encoding of a file.</summary>
Public NotInheritable Class FileEncoding

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The file's encoding: from its byte order mark (UTF-8, UTF-16 LE/BE, UTF-32 LE/BE); else
    ''' UTF-8 when the first <paramref name="maxBytes"/> bytes are valid UTF-8; else the system's
    ''' default code page. <paramref name="encodingName"/> receives the encoding's web name.
    ''' </summary>
    Public Shared Function GetFileEncoding2(fileName As String, ByRef encodingName As String, maxBytes As Integer) As Encoding
        Dim head As Byte()
        Using stream As New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Dim length As Integer = CInt(Math.Min(stream.Length, Math.Max(4, maxBytes)))
            head = New Byte(length - 1) {}
            Dim total As Integer = 0
            While total < length
                Dim count As Integer = stream.Read(head, total, length - total)
                If count <= 0 Then Exit While
                total += count
            End While
            If total < length Then Array.Resize(head, total)
        End Using

        Dim result As Encoding = DetectEncoding(head)
        encodingName = result.WebName
        Return result
    End Function

    Friend Shared Function DetectEncoding(bytes As Byte()) As Encoding
        If StartsWith(bytes, &HFF, &HFE, 0, 0) Then Return Encoding.UTF32
        If StartsWith(bytes, 0, 0, &HFE, &HFF) Then Return New UTF32Encoding(True, True)
        If StartsWith(bytes, &HEF, &HBB, &HBF) Then Return Encoding.UTF8
        If StartsWith(bytes, &HFF, &HFE) Then Return Encoding.Unicode
        If StartsWith(bytes, &HFE, &HFF) Then Return Encoding.BigEndianUnicode
        If IsUtf8(bytes) Then Return Encoding.UTF8
        Return Encoding.Default
    End Function

    Private Shared Function StartsWith(bytes As Byte(), ParamArray mark As Integer()) As Boolean
        If bytes.Length < mark.Length Then Return False
        For i As Integer = 0 To mark.Length - 1
            If bytes(i) <> mark(i) Then Return False
        Next
        Return True
    End Function

    ''' <summary>Whether the bytes are valid UTF-8; a sequence cut off at the end still counts.</summary>
    Private Shared Function IsUtf8(bytes As Byte()) As Boolean
        Dim i As Integer = 0
        While i < bytes.Length
            Dim b As Integer = bytes(i)
            Dim following As Integer
            If b < &H80 Then
                following = 0
            ElseIf b >= &HC2 AndAlso b <= &HDF Then
                following = 1
            ElseIf b >= &HE0 AndAlso b <= &HEF Then
                following = 2
            ElseIf b >= &HF0 AndAlso b <= &HF4 Then
                following = 3
            Else
                Return False
            End If
            For j As Integer = 1 To following
                If i + j >= bytes.Length Then Return True
                If (bytes(i + j) And &HC0) <> &H80 Then Return False
            Next
            i += following + 1
        End While
        Return True
    End Function

End Class
