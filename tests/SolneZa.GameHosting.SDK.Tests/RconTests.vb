Imports System.IO
Imports SolneZa.GameHosting.SDK

''' <summary>rconClient against responders on this machine: Source RCON over TCP, GoldSrc and BattlEye over UDP.</summary>
Public Class RconTests

    <Fact>
    Public Sub SourceRcon_CommandOutputComesBack()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        Dim received As New List(Of String)
        ' Responder: accepts "secret", answers the command with its own text.
        Dim responder As New Thread(
            Sub()
                Using client As TcpClient = listener.AcceptTcpClient()
                    Dim stream As NetworkStream = client.GetStream()
                    Try
                        Do
                            Dim packet = ReadPacket(stream)
                            received.Add(packet.Item3)
                            If packet.Item2 = 3 Then
                                WritePacket(stream, If(packet.Item3 = "secret", packet.Item1, -1), 2, String.Empty)
                            Else
                                WritePacket(stream, packet.Item1, 0, "ran " & packet.Item3)
                            End If
                        Loop
                    Catch ex As IOException
                    End Try
                End Using
            End Sub) With {.IsBackground = True}
        responder.Start()

        Dim rcon As New rconClient() With {.Server = "127.0.0.1", .Port = port, .GameType = RCONGameType.CounterStrikeSource}
        Assert.Equal(0, rcon.Send(Nothing, Nothing, "secret", "status"))
        Assert.Equal("ran status", rcon.ReadResponse())
        Assert.Equal({"secret", "status"}, received.ToArray())
        listener.Stop()
    End Sub

    <Fact>
    Public Sub GoldSrcRcon_UsesChallengeFromServer()
        Using server As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Dim port As Integer = CType(server.Client.LocalEndPoint, IPEndPoint).Port
            Dim commandLine As String = Nothing
            ' Responder: hands out challenge 4711, then answers the rcon line.
            Dim responder As New Thread(
                Sub()
                    Dim remote As New IPEndPoint(IPAddress.Any, 0)
                    Dim request As String = Encoding.ASCII.GetString(server.Receive(remote))
                    Dim reply As Byte() = Encoding.ASCII.GetBytes(If(request = "challenge rcon", "challenge rcon 4711" & vbLf, "?"))
                    server.Send(reply, reply.Length, remote)
                    commandLine = Encoding.ASCII.GetString(server.Receive(remote))
                    reply = Encoding.ASCII.GetBytes("map de_dust2")
                    server.Send(reply, reply.Length, remote)
                End Sub) With {.IsBackground = True}
            responder.Start()

            Dim rcon As New rconClient() With {.Server = "127.0.0.1", .Port = port, .GameType = RCONGameType.HalfLife}
            Assert.Equal(0, rcon.Send(Nothing, Nothing, "secret", "status"))
            Assert.Equal("map de_dust2", rcon.ReadResponse())
            Assert.Equal(0, rcon.ResponseStatus)
            Assert.Matches("^rcon 4711 +secret status$", commandLine)
        End Using
    End Sub

    <Fact>
    Public Sub NoReply_IsReportedAsWrongPassword()
        Using server As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Dim port As Integer = CType(server.Client.LocalEndPoint, IPEndPoint).Port
            Dim rcon As New rconClient() With {.Server = "127.0.0.1", .Port = port, .GameType = RCONGameType.MOHAA, .TimeOut = 300}
            Assert.Equal(0, rcon.Send(Nothing, Nothing, "wrong", "status"))
            Assert.Equal("Invalid RCON Password.", rcon.ReadResponse())
            Assert.Equal(-1, rcon.ResponseStatus)
        End Using
    End Sub

    <Fact>
    Public Sub TeamSpeak3Query_LogsInAndRunsCommand()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        ' Responder: a TeamSpeak 3 server query, lines ending in LF CR; password "secret".
        Dim responder As New Thread(
            Sub()
                For connection As Integer = 1 To 2
                    Using client As TcpClient = listener.AcceptTcpClient()
                        Dim reader As New StreamReader(client.GetStream())
                        Dim writer As New StreamWriter(client.GetStream()) With {.AutoFlush = True, .NewLine = vbLf & vbCr}
                        writer.WriteLine("TS3")
                        writer.WriteLine("Welcome to the TeamSpeak 3 ServerQuery interface.")
                        Dim line As String = reader.ReadLine()
                        While line IsNot Nothing AndAlso line <> "quit"
                            If line = "login client_login_name=serveradmin client_login_password=secret" Then
                                writer.WriteLine("error id=0 msg=ok")
                            ElseIf line.StartsWith("login ") Then
                                writer.WriteLine("error id=520 msg=invalid\sloginname\sor\spassword")
                            ElseIf line = "version" Then
                                writer.WriteLine("version=3.13.7 build=1 platform=Linux")
                                writer.WriteLine("error id=0 msg=ok")
                            Else
                                writer.WriteLine("error id=256 msg=command\snot\sfound")
                            End If
                            line = reader.ReadLine()
                        End While
                    End Using
                Next
            End Sub) With {.IsBackground = True}
        responder.Start()

        Dim rcon As New rconClient() With {.Server = "127.0.0.1", .Port = port, .GameType = RCONGameType.TeamSpeak3, .TimeOut = 300}
        Assert.Equal(0, rcon.Send(Nothing, Nothing, "secret", "version"))
        Assert.Equal("version=3.13.7 build=1 platform=Linux" & Environment.NewLine & "Command completed successfully", rcon.ReadResponse())

        Dim refused As New rconClient() With {.Server = "127.0.0.1", .Port = port, .GameType = RCONGameType.TeamSpeak3, .TimeOut = 300}
        refused.Send(Nothing, Nothing, "wrong", "version")
        Assert.Contains("invalid loginname or password", refused.ReadResponse())
        listener.Stop()
    End Sub

    ''' <summary>
    ''' The TeamSpeak server connection unescapes a reply: an escaped backslash before a letter
    ''' stays a backslash, so the path in a refused login's message comes back as sent.
    ''' </summary>
    <Fact>
    Public Sub TeamSpeak3Connection_RefusedLoginMessageKeepsItsBackslashes()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        Dim responder As New Thread(
            Sub()
                Using client As TcpClient = listener.AcceptTcpClient()
                    Dim reader As New StreamReader(client.GetStream())
                    Dim writer As New StreamWriter(client.GetStream()) With {.AutoFlush = True, .NewLine = vbLf & vbCr}
                    writer.WriteLine("TS3")
                    writer.WriteLine("Welcome to the TeamSpeak 3 ServerQuery interface.")
                    reader.ReadLine()
                    writer.WriteLine("error id=520 msg=invalid\sloginname\sC:\\new\\temp")
                    reader.ReadLine()
                End Using
            End Sub) With {.IsBackground = True}
        responder.Start()

        Dim errorMessage As String = Nothing
        Assert.False(New TeamSpeak.TeamSpeakServerConnection().SuperAdminLogin("127.0.0.1", port, "serveradmin", "wrong", errorMessage))
        Assert.Equal("520 [invalid loginname C:\new\temp]", errorMessage)
        listener.Stop()
    End Sub

    <Fact>
    Public Sub BattlEyeRcon_LogsInAndCollectsTheAnswer()
        Using server As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Dim port As Integer = CType(server.Client.LocalEndPoint, IPEndPoint).Port
            ' Responder: "BE", CRC32 of the rest, 0xFF, type, payload; accepts "secret" (type 0) and
            ' answers a command (type 1) under its sequence number.
            Dim responder As New Thread(
                Sub()
                    Try
                        Do
                            Dim remote As New IPEndPoint(IPAddress.Any, 0)
                            Dim payload As Byte() = server.Receive(remote).Skip(6).ToArray()
                            Dim reply As Byte() = If(payload(1) = 0,
                                {If(Encoding.UTF8.GetString(payload, 2, payload.Length - 2) = "secret", CByte(1), CByte(0))},
                                {payload(2)}.Concat(Encoding.UTF8.GetBytes("ran " & Encoding.UTF8.GetString(payload, 3, payload.Length - 3))).ToArray())
                            Dim body As Byte() = {CByte(&HFF), payload(1)}.Concat(reply).ToArray()
                            Dim crc As New ICSharpCode.SharpZipLib.Checksum.Crc32()
                            crc.Update(body)
                            Dim packet As Byte() = Encoding.ASCII.GetBytes("BE").Concat(BitConverter.GetBytes(CUInt(crc.Value))).Concat(body).ToArray()
                            server.Send(packet, packet.Length, remote)
                        Loop
                    Catch ex As SocketException
                    Catch ex As ObjectDisposedException
                    End Try
                End Sub) With {.IsBackground = True}
            responder.Start()

            ' As the game admin web service (219) calls it: the service's address and RCon port.
            Dim service As New Objects.Service() With {.IpAddress = "127.0.0.1", .RConPort = port}
            Dim rcon As New rconClient() With {.Server = "127.0.0.1", .Port = port, .GameType = RCONGameType.BattleEye, .TimeOut = 300}
            Assert.Equal(0, rcon.Send(Nothing, service, "secret", "players"))
            Assert.Equal("ran players" & vbNewLine, rcon.ReadResponse())

            Dim refused As New rconClient() With {.Server = "127.0.0.1", .Port = port, .GameType = RCONGameType.BattleEye, .TimeOut = 300}
            refused.Send(Nothing, service, "wrong", "players")
            Assert.Equal("Invalid RCON Password.", refused.ReadResponse())
        End Using
    End Sub

    <Fact>
    Public Sub BaseCampRcon_RefusedLoginSendsNoCommand()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        Dim afterLogin As String = Nothing
        ' Responder: greeting with challenge "abc", refuses the login, then notes any further line.
        Dim responder As New Thread(
            Sub()
                Using client As TcpClient = listener.AcceptTcpClient()
                    Dim stream As NetworkStream = client.GetStream()
                    Dim reader As New StreamReader(stream, Encoding.ASCII)
                    Dim greeting As Byte() = Encoding.ASCII.GetBytes("S2 V1 abc" & vbNullChar)
                    stream.Write(greeting, 0, greeting.Length)
                    reader.ReadLine()
                    Dim refusal As Byte() = Encoding.ASCII.GetBytes("E1" & vbNullChar)
                    stream.Write(refusal, 0, refusal.Length)
                    stream.ReadTimeout = 2000
                    Try
                        afterLogin = reader.ReadLine()
                    Catch ex As IOException
                    End Try
                End Using
            End Sub) With {.IsBackground = True}
        responder.Start()

        Dim rcon As New rconClient() With {.Server = "127.0.0.1", .Port = port, .GameType = RCONGameType.MOHPacificAssault}
        Dim sending As Task(Of String) = Task.Run(Function() If(rcon.Send(Nothing, Nothing, "wrong", "status") = 0, rcon.ReadResponse(), Nothing))
        Assert.True(sending.Wait(10000))
        Assert.StartsWith("Authentication Failed", sending.Result)
        responder.Join(5000)
        Assert.Null(afterLogin)
        listener.Stop()
    End Sub

    <Fact>
    Public Sub BaseCampRcon_ClosedConnectionEndsTheCall()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        ' Responder: accepts and hangs up without a greeting.
        Dim responder As New Thread(
            Sub()
                listener.AcceptTcpClient().Close()
            End Sub) With {.IsBackground = True}
        responder.Start()

        Dim rcon As New rconClient() With {.Server = "127.0.0.1", .Port = port, .GameType = RCONGameType.MOHPacificAssault}
        Dim sending As Task(Of String) = Task.Run(Function() If(rcon.Send(Nothing, Nothing, "secret", "status") = 0, rcon.ReadResponse(), Nothing))
        Assert.True(sending.Wait(10000))
        Assert.False(String.IsNullOrEmpty(sending.Result))
        listener.Stop()
    End Sub

    ''' <summary>
    ''' The games page lists each game type by its name and number; each name is listed, so a game
    ''' saved as Pacific Assault is not read back as Battlefield 2.
    ''' </summary>
    <Fact>
    Public Sub GameTypes_EachNameIsListed()
        Dim listed = [Enum].GetValues(GetType(RCONGameType)).Cast(Of RCONGameType)().Select(Function(type) type.ToString())
        Assert.Equal([Enum].GetNames(GetType(RCONGameType)).OrderBy(Function(name) name), listed.OrderBy(Function(name) name))
    End Sub

    ''' <summary>Source RCON packet: size, id, type, body, two NULs (little-endian).</summary>
    Private Shared Function ReadPacket(stream As Stream) As Tuple(Of Integer, Integer, String)
        Dim size As Integer = BitConverter.ToInt32(ReadExactly(stream, 4), 0)
        Dim data As Byte() = ReadExactly(stream, size)
        Return Tuple.Create(BitConverter.ToInt32(data, 0), BitConverter.ToInt32(data, 4), Encoding.UTF8.GetString(data, 8, size - 10))
    End Function

    Private Shared Sub WritePacket(stream As Stream, id As Integer, type As Integer, body As String)
        Dim bodyBytes As Byte() = Encoding.UTF8.GetBytes(body)
        Dim data As New List(Of Byte)
        data.AddRange(BitConverter.GetBytes(bodyBytes.Length + 10))
        data.AddRange(BitConverter.GetBytes(id))
        data.AddRange(BitConverter.GetBytes(type))
        data.AddRange(bodyBytes)
        data.AddRange(New Byte() {0, 0})
        stream.Write(data.ToArray(), 0, data.Count)
    End Sub

    Private Shared Function ReadExactly(stream As Stream, count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Dim total As Integer = 0
        While total < count
            Dim read As Integer = stream.Read(buffer, total, count - total)
            If read <= 0 Then Throw New IOException("closed")
            total += read
        End While
        Return buffer
    End Function

End Class
