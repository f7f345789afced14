' Sends and receives ASCII text over an IPv4 UDP socket. Connect fixes the remote host and must be
' called before Write or ReceiveString.
Imports System.Net.Sockets

Namespace Misc
Public Class UDPClient
    Private udpSocket As System.Net.Sockets.Socket

    Public Sub New()
        udpSocket = New System.Net.Sockets.Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
    End Sub

    Private m_ReceiveTimeout As Integer

    Public Property ReceiveTimeout() As Integer
        Get
            Return m_ReceiveTimeout
        End Get
        Set(value As Integer)
            m_ReceiveTimeout = value
        End Set
    End Property

    Public Sub Connect(hostname As String, port As Integer)
        udpSocket.Connect(hostname, port)
    End Sub

    Public Sub Close()
        ' Errors raised while closing are ignored.
        Try
            udpSocket.Close()
        Catch
        End Try
    End Sub

    Public Sub Write(data() As Byte)
        udpSocket.Send(data, System.Net.Sockets.SocketFlags.None)
    End Sub

    Public Sub Write(s As String)
        Dim data() As Byte
        ' Characters outside ASCII are encoded as question marks.
        data = System.Text.ASCIIEncoding.ASCII.GetBytes(s)
        Me.Write(data)
    End Sub

    Public Function ReceiveString() As String
        ' An array bound of 65000 gives 65001 bytes. Only the count of bytes actually received is
        ' decoded.
        Dim data(65000) As Byte
        ' The timeout is applied before each receive; zero leaves the receive blocking until a
        ' datagram arrives.
        udpSocket.ReceiveTimeout = Me.ReceiveTimeout
        Dim count As Integer = udpSocket.Receive(data)
        Return System.Text.ASCIIEncoding.ASCII.GetString(data, 0, count)
    End Function
End Class
End Namespace
