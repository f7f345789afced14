Imports System.Security.Cryptography

''' <summary>CRC-32 (IEEE 802.3, as in zip and gzip) as a hash algorithm; the hash is the 4 bytes big-endian.</summary>
Public Class Crc32
    Inherits HashAlgorithm

    Private Shared ReadOnly Table As UInteger() = BuildTable()
    Private _crc As UInteger

    Public Sub New()
        HashSizeValue = 32
        Initialize()
    End Sub

    Public Overrides Sub Initialize()
        _crc = &HFFFFFFFFUI
    End Sub

    Protected Overrides Sub HashCore(array() As Byte, ibStart As Integer, cbSize As Integer)
        For i As Integer = ibStart To ibStart + cbSize - 1
            _crc = Table(CInt((_crc Xor array(i)) And &HFFUI)) Xor (_crc >> 8)
        Next
    End Sub

    Protected Overrides Function HashFinal() As Byte()
        Dim value As UInteger = Not _crc
        Return New Byte() {CByte(value >> 24), CByte((value >> 16) And &HFFUI), CByte((value >> 8) And &HFFUI), CByte(value And &HFFUI)}
    End Function

    Private Shared Function BuildTable() As UInteger()
        Dim result(255) As UInteger
        For n As UInteger = 0 To 255UI
            Dim c As UInteger = n
            For k As Integer = 0 To 7
                c = If((c And 1UI) <> 0, &HEDB88320UI Xor (c >> 1), c >> 1)
            Next
            result(CInt(n)) = c
        Next
        Return result
    End Function

End Class
