Imports System.Net.WebSockets
Imports System.Threading.Tasks
Imports System.Web.Script.Serialization

Namespace RCon

    ''' <summary>
    ''' Rust WebRCON client: a WebSocket to ws://host:port/password; a command goes out as
    ''' {"Identifier":n,"Message":command,"Name":"WebRcon"} and the reply is the "Message" of the
    ''' first message that carries the same Identifier.
    ''' </summary>
    Public Class RustWebRCon

        Private Const CommandIdentifier As Integer = 1001

        ''' <summary>Milliseconds to wait for the reply.</summary>
        Public Property Timeout As Integer = 10000

        Public Async Function ExecuteRConCommand(host As String, port As Integer, password As String, command As String) As Task(Of String)
            Dim serializer As New JavaScriptSerializer()
            Using socket As New ClientWebSocket()
                Using cancel As New CancellationTokenSource(Timeout)
                    Await socket.ConnectAsync(New Uri(String.Format("ws://{0}:{1}/{2}", host, port, Uri.EscapeDataString(If(password, String.Empty)))), cancel.Token)

                    Dim request As String = serializer.Serialize(New Dictionary(Of String, Object) From {
                        {"Identifier", CommandIdentifier}, {"Message", command}, {"Name", "WebRcon"}})
                    Await socket.SendAsync(New ArraySegment(Of Byte)(Encoding.UTF8.GetBytes(request)), WebSocketMessageType.Text, True, cancel.Token)

                    Dim buffer(8191) As Byte
                    Do
                        Dim message As New MemoryStream()
                        Dim result As WebSocketReceiveResult
                        Do
                            result = Await socket.ReceiveAsync(New ArraySegment(Of Byte)(buffer), cancel.Token)
                            If result.MessageType = WebSocketMessageType.Close Then Throw New IOException("The server closed the connection (wrong password?).")
                            message.Write(buffer, 0, result.Count)
                        Loop Until result.EndOfMessage

                        Dim reply = TryCast(serializer.DeserializeObject(Encoding.UTF8.GetString(message.ToArray())), Dictionary(Of String, Object))
                        If reply IsNot Nothing AndAlso reply.ContainsKey("Identifier") AndAlso Convert.ToInt32(reply("Identifier")) = CommandIdentifier Then
                            Try
                                Await socket.CloseAsync(WebSocketCloseStatus.NormalClosure, String.Empty, CancellationToken.None)
                            Catch ex As WebSocketException
                            End Try
                            Return If(reply.ContainsKey("Message"), CStr(reply("Message")), String.Empty)
                        End If
                    Loop
                End Using
            End Using
        End Function

    End Class

End Namespace
