Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' San Andreas Multiplayer RCON over UDP: "SAMP", server IPv4 (4 bytes), port (2, LE), 'x',
''' password and command each as a 2-byte LE length and text. Each reply line comes back as
''' its own packet with the same 11-byte header, a 2-byte length and the text.
''' </summary>
Public Class SampRCONQuery

    Private ReadOnly _endPoint As IPEndPoint
    Private ReadOnly _password As String
    Private ReadOnly _lines As New List(Of String)
    Private _client As UdpClient

    ''' <summary>Milliseconds to wait for the first reply line and between lines.</summary>
    Public Property Timeout As Integer = 1500

    Public Sub New(server As String, port As Integer, password As String)
        Dim address As IPAddress = Nothing
        If Not IPAddress.TryParse(server, address) Then
            address = Dns.GetHostAddresses(server).First(Function(a) a.AddressFamily = AddressFamily.InterNetwork)
        End If
        _endPoint = New IPEndPoint(address, port)
        _password = password
    End Sub

    ''' <summary>Sends the command; False when it could not be sent.</summary>
    Public Function Send(command As String) As Boolean
        Try
            If _client IsNot Nothing Then _client.Close()
            _client = New UdpClient()
            _client.Client.ReceiveTimeout = Timeout
            _lines.Clear()

            Dim packet As New List(Of Byte)(Header())
            packet.Add(AscW("x"c))
            AddText(packet, _password)
            AddText(packet, command)
            _client.Send(packet.ToArray(), packet.Count, _endPoint)
            Return True
        Catch ex As SocketException
            Return False
        End Try
    End Function

    ''' <summary>Reads reply lines until none comes within the timeout; returns how many were read.</summary>
    Public Function Recieve() As Integer
        If _client Is Nothing Then Return 0
        Try
            Do
                Dim remote As New IPEndPoint(IPAddress.Any, 0)
                Dim data As Byte() = _client.Receive(remote)
                If data.Length < 13 OrElse Encoding.ASCII.GetString(data, 0, 4) <> "SAMP" OrElse data(10) <> AscW("x"c) Then Continue Do
                Dim length As Integer = BitConverter.ToUInt16(data, 11)
                _lines.Add(Encoding.Default.GetString(data, 13, Math.Min(length, data.Length - 13)))
            Loop
        Catch ex As SocketException
            ' Timeout: the reply is complete.
        Finally
            _client.Close()
            _client = Nothing
        End Try
        Return _lines.Count
    End Function

    ''' <summary>The first <paramref name="count"/> reply lines, or Nothing when there are none.</summary>
    Public Function Store(count As Integer) As String()
        If count <= 0 OrElse _lines.Count = 0 Then Return Nothing
        Return _lines.Take(count).ToArray()
    End Function

    Private Function Header() As Byte()
        Dim result As New List(Of Byte)(Encoding.ASCII.GetBytes("SAMP"))
        result.AddRange(_endPoint.Address.GetAddressBytes())
        result.Add(CByte(_endPoint.Port And &HFF))
        result.Add(CByte((_endPoint.Port >> 8) And &HFF))
        Return result.ToArray()
    End Function

    Private Shared Sub AddText(packet As List(Of Byte), text As String)
        Dim bytes As Byte() = Encoding.Default.GetBytes(If(text, String.Empty))
        packet.Add(CByte(bytes.Length And &HFF))
        packet.Add(CByte((bytes.Length >> 8) And &HFF))
        packet.AddRange(bytes)
    End Sub

End Class
