Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports SolneZa.Helper
Imports SolneZa.Helper.RCon

''' <summary>RCON clients of 215 rconClient against local responders written here.</summary>
Public Class RconTests

    ''' <summary>A one-connection Source RCON server: checks the password, echoes commands.</summary>
    Private Shared Function StartSourceServer(password As String) As TcpListener
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim serve As New Thread(
            Sub()
                Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                    Dim reader As New BinaryReader(stream)
                    Try
                        Do
                            Dim size As Integer = reader.ReadInt32()
                            Dim id As Integer = reader.ReadInt32()
                            Dim type As Integer = reader.ReadInt32()
                            Dim body As String = Encoding.UTF8.GetString(reader.ReadBytes(size - 10))
                            reader.ReadBytes(2)
                            If type = 3 Then
                                WriteSourcePacket(stream, id, 0, String.Empty)
                                WriteSourcePacket(stream, If(body = password, id, -1), 2, String.Empty)
                            Else
                                WriteSourcePacket(stream, id, 0, "echo: " & body)
                            End If
                        Loop
                    Catch ex As IOException
                    End Try
                End Using
            End Sub) With {.IsBackground = True}
        serve.Start()
        Return listener
    End Function

    Private Shared Sub WriteSourcePacket(stream As Stream, id As Integer, type As Integer, body As String)
        Dim bytes As Byte() = Encoding.UTF8.GetBytes(body)
        Dim packet = BitConverter.GetBytes(bytes.Length + 10).Concat(BitConverter.GetBytes(id)).Concat(BitConverter.GetBytes(type)).Concat(bytes).Concat({CByte(0), CByte(0)}).ToArray()
        stream.Write(packet, 0, packet.Length)
    End Sub

    Private Shared Function WaitFor(condition As Func(Of Boolean)) As Boolean
        Dim until As DateTime = DateTime.UtcNow.AddSeconds(5)
        While Not condition() AndAlso DateTime.UtcNow < until
            Thread.Sleep(10)
        End While
        Return condition()
    End Function

    <Fact>
    Public Sub SourceRcon_LogsInAndReturnsCommandOutput()
        Dim listener As TcpListener = StartSourceServer("secret")
        Dim srcRcon As New SourceRcon()
        Dim output As New List(Of String)
        Try
            Assert.True(srcRcon.Connect(CType(listener.LocalEndpoint, IPEndPoint), "secret"))
            Assert.True(WaitFor(Function() srcRcon.Connected))
            AddHandler srcRcon.ServerOutput, Sub(text)
                                                 SyncLock output
                                                     output.Add(text)
                                                 End SyncLock
                                             End Sub
            srcRcon.ServerCommand("status")
            Assert.True(WaitFor(Function() output.Count > 0))
            Assert.Equal("echo: status", output(0))
        Finally
            srcRcon.Disconnect()
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub SourceRcon_WrongPasswordOrNoServer_Fails()
        Dim listener As TcpListener = StartSourceServer("secret")
        Dim srcRcon As New SourceRcon()
        Try
            Assert.True(srcRcon.Connect(CType(listener.LocalEndpoint, IPEndPoint), "wrong"))
            Assert.True(WaitFor(Function() srcRcon.LoginFailed))
            Assert.False(srcRcon.Connected)
        Finally
            srcRcon.Disconnect()
            listener.Stop()
        End Try
        Dim closedPort As New TcpListener(IPAddress.Loopback, 0)
        closedPort.Start()
        Dim endPoint = CType(closedPort.LocalEndpoint, IPEndPoint)
        closedPort.Stop()
        Assert.False(New SourceRcon().Connect(endPoint, "secret"))
    End Sub

    <Fact>
    Public Sub BadCompany2_HashedLoginThenCommandWords()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim received As New List(Of String())
        Dim serve As New Thread(
            Sub()
                Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                    Dim reader As New BinaryReader(stream)
                    Dim salt As Byte() = {&H1, &HAB, &H7F}
                    Try
                        Do
                            Dim sequence As UInteger = reader.ReadUInt32()
                            reader.ReadUInt32()
                            Dim words = Enumerable.Range(0, CInt(reader.ReadUInt32())).Select(
                                Function(i)
                                    Dim text = Encoding.UTF8.GetString(reader.ReadBytes(CInt(reader.ReadUInt32())))
                                    reader.ReadByte()
                                    Return text
                                End Function).ToArray()
                            received.Add(words)
                            Dim answer As String()
                            If words.Length = 1 AndAlso words(0) = "login.hashed" Then
                                answer = {"OK", "01AB7F"}
                            ElseIf words(0) = "login.hashed" Then
                                Dim expected = String.Concat(MD5.Create().ComputeHash(salt.Concat(Encoding.UTF8.GetBytes("pw")).ToArray()).Select(Function(b) b.ToString("X2")))
                                answer = If(words(1) = expected, {"OK"}, {"InvalidPasswordHash"})
                            Else
                                ' An event sent on the server's own before the answer.
                                Dim eventPacket = BadCompany2Rcon.EncodePacket(&H80000000UI Or 99UI, {"player.onJoin", "x"})
                                stream.Write(eventPacket, 0, eventPacket.Length)
                                answer = {"OK", String.Join("|", words)}
                            End If
                            Dim packet = BadCompany2Rcon.EncodePacket(sequence Or &H40000000UI, answer)
                            stream.Write(packet, 0, packet.Length)
                        Loop
                    Catch ex As IOException
                    End Try
                End Using
            End Sub) With {.IsBackground = True}
        serve.Start()

        Dim bfbc2rcon As New BadCompany2Rcon()
        Try
            bfbc2rcon.Connect("127.0.0.1", CType(listener.LocalEndpoint, IPEndPoint).Port)
            Assert.True(bfbc2rcon.Login("pw"))
            Assert.Equal({"OK", "exec|example.cfg"}, bfbc2rcon.SendCommand({"exec", "example.cfg"}))
        Finally
            bfbc2rcon.Disconnect()
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub SampRcon_SendsPasswordAndCommand_CollectsLines()
        Using server As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Dim port As Integer = CType(server.Client.LocalEndPoint, IPEndPoint).Port
            Dim serve As New Thread(
                Sub()
                    Dim remote As New IPEndPoint(IPAddress.Any, 0)
                    Dim request As Byte() = server.Receive(remote)
                    ' Header: SAMP, 127.0.0.1, port; then 'x', password and command.
                    Dim expected = Encoding.ASCII.GetBytes("SAMP").Concat({CByte(127), CByte(0), CByte(0), CByte(1), CByte(port And &HFF), CByte(port >> 8), CByte(AscW("x"c))}).
                        Concat({CByte(2), CByte(0)}).Concat(Encoding.ASCII.GetBytes("pw")).Concat({CByte(3), CByte(0)}).Concat(Encoding.ASCII.GetBytes("cmd")).ToArray()
                    If Not request.SequenceEqual(expected) Then Return
                    For Each line As String In {"line one", "line two"}
                        Dim text = Encoding.ASCII.GetBytes(line)
                        Dim answer = request.Take(11).Concat({CByte(text.Length), CByte(0)}).Concat(text).ToArray()
                        server.Send(answer, answer.Length, remote)
                    Next
                End Sub) With {.IsBackground = True}
            serve.Start()

            Dim sampRcon As New SampRCONQuery("127.0.0.1", port, "pw") With {.Timeout = 500}
            Assert.True(sampRcon.Send("cmd"))
            Dim count As Integer = sampRcon.Recieve()
            Assert.Equal({"line one", "line two"}, sampRcon.Store(count))
            Assert.Null(sampRcon.Store(0))
        End Using
    End Sub

    ''' <summary>Reads one masked client frame (text up to 64 KB).</summary>
    Private Shared Function ReadClientFrame(stream As Stream) As String
        Dim reader As New BinaryReader(stream)
        reader.ReadByte()
        Dim length As Integer = reader.ReadByte() And &H7F
        If length = 126 Then length = (CInt(reader.ReadByte()) << 8) Or reader.ReadByte()
        Dim mask As Byte() = reader.ReadBytes(4)
        Dim payload As Byte() = reader.ReadBytes(length)
        Return Encoding.UTF8.GetString(payload.Select(Function(b, i) CByte(b Xor mask(i Mod 4))).ToArray())
    End Function

    <Fact>
    Public Sub RustWebRcon_SendsCommandOnPasswordPathAndReturnsItsReply()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim serve As New Thread(
            Sub()
                Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                    Dim head As New StringBuilder()
                    While Not head.ToString().EndsWith(vbCrLf & vbCrLf)
                        head.Append(ChrW(stream.ReadByte()))
                    End While
                    Dim lines As String() = head.ToString().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                    Dim path As String = lines(0).Split(" "c)(1)
                    Dim key As String = lines.First(Function(l) l.StartsWith("Sec-WebSocket-Key:", StringComparison.OrdinalIgnoreCase)).Substring(18).Trim()
                    Dim accept As String = Convert.ToBase64String(SHA1.Create().ComputeHash(Encoding.ASCII.GetBytes(key & "258EAFA5-E914-47DA-95CA-C5AB0DC85B11")))
                    Dim handshake As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 101 Switching Protocols" & vbCrLf & "Upgrade: websocket" & vbCrLf & "Connection: Upgrade" & vbCrLf & "Sec-WebSocket-Accept: " & accept & vbCrLf & vbCrLf)
                    stream.Write(handshake, 0, handshake.Length)

                    Dim request As String = ReadClientFrame(stream)
                    Dim verdict As String = If(request.Contains("""Message"":""status""") AndAlso request.Contains("""Name"":""WebRcon"""), "ok", "bad")
                    For Each reply As String In {"{""Identifier"":-1,""Message"":""chat"",""Type"":""Chat""}",
                                                 String.Format("{{""Identifier"":1001,""Message"":""{0} {1}"",""Type"":""Generic""}}", path, verdict)}
                        Dim payload As Byte() = Encoding.UTF8.GetBytes(reply)
                        Dim frame As Byte() = New Byte() {&H81, CByte(payload.Length)}.Concat(payload).ToArray()
                        stream.Write(frame, 0, frame.Length)
                    Next
                    Try
                        ReadClientFrame(stream)
                    Catch ex As IOException
                    End Try
                End Using
            End Sub) With {.IsBackground = True}
        serve.Start()
        Try
            Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
            Assert.Equal("/pw ok", New RustWebRCon().ExecuteRConCommand("127.0.0.1", port, "pw", "status").Result)
        Finally
            listener.Stop()
        End Try
    End Sub

End Class
