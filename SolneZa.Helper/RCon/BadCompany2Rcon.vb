Imports System.Net.Sockets
Imports System.Security.Cryptography

Namespace RCon

    ''' <summary>
    ''' Battlefield: Bad Company 2 (Frostbite) remote administration client. Packets: uint32
    ''' sequence (bit 31 = sent by the server, bit 30 = response), uint32 total size, uint32 word
    ''' count, then each word as uint32 length, bytes and a NUL.
    ''' </summary>
    Public Class BadCompany2Rcon

        Private Const FromServer As UInteger = &H80000000UI
        Private Const IsResponse As UInteger = &H40000000UI

        Private _client As TcpClient
        Private _stream As NetworkStream
        Private _sequence As UInteger

        ''' <summary>Milliseconds to wait for a reply.</summary>
        Public Property Timeout As Integer = 5000

        Public Sub Connect(host As String, port As Integer)
            _client = New TcpClient()
            _client.Connect(host, port)
            _client.ReceiveTimeout = Timeout
            _stream = _client.GetStream()
        End Sub

        ''' <summary>Logs in with a salted MD5 hash ("login.hashed"); True when the server answers OK.</summary>
        Public Function Login(password As String) As Boolean
            Dim saltReply As String() = SendCommand("login.hashed")
            If saltReply.Length < 2 OrElse saltReply(0) <> "OK" Then Return False

            Dim salt As Byte() = Enumerable.Range(0, saltReply(1).Length \ 2).Select(Function(i) Convert.ToByte(saltReply(1).Substring(i * 2, 2), 16)).ToArray()
            Dim passwordBytes As Byte() = Encoding.UTF8.GetBytes(If(password, String.Empty))
            Dim hash As Byte()
            Using md5Hash As MD5 = MD5.Create()
                hash = md5Hash.ComputeHash(salt.Concat(passwordBytes).ToArray())
            End Using
            Dim hashText As String = String.Concat(hash.Select(Function(b) b.ToString("X2")))

            Dim reply As String() = SendCommand("login.hashed", hashText)
            Return reply.Length > 0 AndAlso reply(0) = "OK"
        End Function

        ''' <summary>Sends the words of one command and returns the words of the server's response.</summary>
        Public Function SendCommand(ParamArray words As String()) As String()
            _sequence = (_sequence + 1UI) And &H3FFFFFFFUI
            Dim sequence As UInteger = _sequence
            Dim packet As Byte() = EncodePacket(sequence, If(words, New String() {}))
            _stream.Write(packet, 0, packet.Length)

            Do
                Dim header As UInteger
                Dim reply As String() = ReadPacket(header)
                If (header And IsResponse) <> 0 AndAlso (header And &H3FFFFFFFUI) = sequence Then Return reply
                ' Anything else is an event the server sent on its own; it is skipped.
            Loop
        End Function

        Public Sub Disconnect()
            If _client IsNot Nothing Then _client.Close()
        End Sub

        Friend Shared Function EncodePacket(header As UInteger, words As String()) As Byte()
            Using packet As New MemoryStream()
                Using writer As New BinaryWriter(packet)
                    Dim encoded As Byte()() = words.Select(Function(w) Encoding.UTF8.GetBytes(If(w, String.Empty))).ToArray()
                    writer.Write(header)
                    writer.Write(CUInt(12 + encoded.Sum(Function(w) w.Length + 5)))
                    writer.Write(CUInt(encoded.Length))
                    For Each word As Byte() In encoded
                        writer.Write(CUInt(word.Length))
                        writer.Write(word)
                        writer.Write(CByte(0))
                    Next
                End Using
                Return packet.ToArray()
            End Using
        End Function

        Private Function ReadPacket(ByRef header As UInteger) As String()
            Dim head As Byte() = ReadExactly(12)
            header = BitConverter.ToUInt32(head, 0)
            Dim size As Integer = CInt(BitConverter.ToUInt32(head, 4))
            Dim wordCount As Integer = CInt(BitConverter.ToUInt32(head, 8))
            Dim body As Byte() = ReadExactly(size - 12)

            Dim words As New List(Of String)
            Dim position As Integer = 0
            For i As Integer = 1 To wordCount
                Dim length As Integer = CInt(BitConverter.ToUInt32(body, position))
                words.Add(Encoding.UTF8.GetString(body, position + 4, length))
                position += length + 5
            Next
            Return words.ToArray()
        End Function

        Private Function ReadExactly(count As Integer) As Byte()
            Dim buffer(count - 1) As Byte
            Dim total As Integer = 0
            While total < count
                Dim read As Integer = _stream.Read(buffer, total, count - total)
                If read <= 0 Then Throw New IOException("The server closed the connection.")
                total += read
            End While
            Return buffer
        End Function

    End Class

End Namespace
