Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Source RCON client (TCP; packets: int32 size, int32 id, int32 type, body, two NULs).
''' Connect sends the password and returns at once; a background reader then sets
''' <see cref="Connected"/> or <see cref="LoginFailed"/> and raises <see cref="ServerOutput"/> for
''' each non-empty reply.
''' </summary>
Public Class SourceRcon

    Private Const SERVERDATA_AUTH As Integer = 3
    Private Const SERVERDATA_AUTH_RESPONSE As Integer = 2
    Private Const SERVERDATA_EXECCOMMAND As Integer = 2
    Private Const SERVERDATA_RESPONSE_VALUE As Integer = 0

    Private _client As TcpClient
    Private _stream As NetworkStream
    Private _nextId As Integer = 1
    Private _authId As Integer
    Private ReadOnly _sendLock As New Object()

    Public Event ServerOutput(output As String)

    ''' <summary>True once the server accepted the password.</summary>
    Public Property Connected As Boolean

    ''' <summary>True when the server refused the password.</summary>
    Public Property LoginFailed As Boolean

    ''' <summary>Opens the connection and sends the password; False when the server cannot be reached.</summary>
    Public Function Connect(server As IPEndPoint, password As String) As Boolean
        Try
            _client = New TcpClient(server.AddressFamily)
            _client.Connect(server)
            _stream = _client.GetStream()
        Catch ex As SocketException
            Return False
        End Try

        ' The password goes out before the reader starts, so the reply finds the id already set.
        _authId = Send(SERVERDATA_AUTH, password)
        Dim reader As New Thread(AddressOf ReadPackets) With {.IsBackground = True}
        reader.Start()
        Return True
    End Function

    ''' <summary>Sends a console command; its output arrives through ServerOutput.</summary>
    Public Sub ServerCommand(command As String)
        Send(SERVERDATA_EXECCOMMAND, command)
    End Sub

    Public Sub Disconnect()
        Connected = False
        If _client IsNot Nothing Then _client.Close()
    End Sub

    Private Function Send(type As Integer, body As String) As Integer
        SyncLock _sendLock
            Dim id As Integer = _nextId
            _nextId += 1
            Dim bodyBytes As Byte() = Encoding.UTF8.GetBytes(If(body, String.Empty))
            Using packet As New MemoryStream()
                Using writer As New BinaryWriter(packet)
                    writer.Write(bodyBytes.Length + 10)
                    writer.Write(id)
                    writer.Write(type)
                    writer.Write(bodyBytes)
                    writer.Write(New Byte() {0, 0})
                End Using
                Dim data As Byte() = packet.ToArray()
                _stream.Write(data, 0, data.Length)
            End Using
            Return id
        End SyncLock
    End Function

    Private Sub ReadPackets()
        Try
            Do
                Dim size As Integer = BitConverter.ToInt32(ReadExactly(4), 0)
                If size < 10 OrElse size > 1024 * 1024 Then Exit Do
                Dim packet As Byte() = ReadExactly(size)
                Dim id As Integer = BitConverter.ToInt32(packet, 0)
                Dim type As Integer = BitConverter.ToInt32(packet, 4)
                Dim body As String = Encoding.UTF8.GetString(packet, 8, size - 10)

                If type = SERVERDATA_AUTH_RESPONSE Then
                    If id = -1 Then
                        LoginFailed = True
                    ElseIf id = _authId Then
                        Connected = True
                    End If
                ElseIf type = SERVERDATA_RESPONSE_VALUE AndAlso body.Length > 0 Then
                    RaiseEvent ServerOutput(body)
                End If
            Loop
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        End Try
        ' The connection is gone (closed by either side).
        Connected = False
    End Sub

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
