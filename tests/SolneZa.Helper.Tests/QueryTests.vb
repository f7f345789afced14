Imports System.Net
Imports System.Net.Sockets
Imports SolneZa.Helper.GameServerInfo
Imports SolneZa.Helper.Steam

''' <summary>Game-server queries (219 QueryProtocols) and Steam workshop details (214, 215).</summary>
Public Class QueryTests

    Private Shared Function Text(value As String) As Byte()
        Return Encoding.UTF8.GetBytes(value & ChrW(0))
    End Function

    <Fact>
    Public Sub SteamQuery_AnswersChallengesAndReadsInfoPlayersRules()
        Using server As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Dim port As Integer = CType(server.Client.LocalEndPoint, IPEndPoint).Port
            Dim header As Byte() = {&HFF, &HFF, &HFF, &HFF}
            Dim challenge As Byte() = {1, 2, 3, 4}
            Dim serve As New Thread(
                Sub()
                    Dim remote As New IPEndPoint(IPAddress.Any, 0)
                    Try
                        Do
                            Dim request As Byte() = server.Receive(remote)
                            Dim answer As IEnumerable(Of Byte)
                            If Not request.Skip(request.Length - 4).SequenceEqual(challenge) Then
                                answer = header.Concat({CByte(&H41)}).Concat(challenge)
                            ElseIf request(4) = &H54 Then
                                answer = header.Concat({CByte(&H49), CByte(17)}).Concat(Text("My Server")).Concat(Text("de_dust2")).Concat(Text("cstrike")).Concat(Text("Counter-Strike")).
                                    Concat(BitConverter.GetBytes(CUShort(240))).Concat({CByte(1), CByte(16), CByte(0), CByte(AscW("d"c)), CByte(AscW("l"c)), CByte(0), CByte(1)}).Concat(Text("1.0"))
                            ElseIf request(4) = &H55 Then
                                answer = header.Concat({CByte(&H44), CByte(1), CByte(0)}).Concat(Text("Alice")).Concat(BitConverter.GetBytes(12)).Concat(BitConverter.GetBytes(3.5F))
                            Else
                                answer = header.Concat({CByte(&H45)}).Concat(BitConverter.GetBytes(CUShort(1))).Concat(Text("gamemode")).Concat(Text("casual"))
                            End If
                            server.Send(answer.ToArray(), answer.Count(), remote)
                        Loop
                    Catch ex As SocketException
                    Catch ex As ObjectDisposedException
                    End Try
                End Sub) With {.IsBackground = True}
            serve.Start()

            Dim queryServer As New GameServer("127.0.0.1", port, GameType.Source)
            queryServer.QueryServer()
            Assert.True(queryServer.IsOnline)
            Assert.Equal("My Server", queryServer.Name)
            Assert.Equal("de_dust2", queryServer.Map)
            Assert.Equal(1, queryServer.NumPlayers)
            Assert.Equal(16, queryServer.MaxPlayers)
            Assert.Equal("cstrike", queryServer.Parameters("gamedir"))
            Assert.Equal("casual", queryServer.Parameters("gamemode"))
            Assert.Equal("Alice", queryServer.Players(0).Name)
            Assert.Equal(12, queryServer.Players(0).Score)
        End Using
    End Sub

    <Fact>
    Public Sub SanAndreasQuery_ReadsInfoRulesAndClients()
        Using server As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Dim serve As New Thread(
                Sub()
                    Dim remote As New IPEndPoint(IPAddress.Any, 0)
                    For i As Integer = 1 To 3
                        Dim request As Byte() = server.Receive(remote)
                        Dim answer As New List(Of Byte)(request.Take(11))
                        Select Case ChrW(request(10))
                            Case "i"c
                                answer.AddRange({CByte(0), CByte(2), CByte(0), CByte(50), CByte(0)})
                                For Each value As String In {"SA Server", "Freeroam", "English"}
                                    answer.AddRange(BitConverter.GetBytes(value.Length).Concat(Encoding.ASCII.GetBytes(value)))
                                Next
                            Case "r"c
                                answer.AddRange({CByte(1), CByte(0), CByte(7)}.Concat(Encoding.ASCII.GetBytes("mapname")).Concat({CByte(9)}).Concat(Encoding.ASCII.GetBytes("San Fierr")))
                            Case Else
                                answer.AddRange({CByte(1), CByte(0), CByte(3)}.Concat(Encoding.ASCII.GetBytes("Bob")).Concat(BitConverter.GetBytes(77)))
                        End Select
                        server.Send(answer.ToArray(), answer.Count, remote)
                    Next
                End Sub) With {.IsBackground = True}
            serve.Start()

            Dim gameServerQueryInfo As New GameServer("127.0.0.1", CType(server.Client.LocalEndPoint, IPEndPoint).Port, GameType.SanAndreasMP)
            gameServerQueryInfo.QueryServer()
            Assert.True(gameServerQueryInfo.IsOnline)
            Assert.Equal("SA Server", gameServerQueryInfo.Name)
            Assert.Equal("Freeroam", gameServerQueryInfo.Parameters("gamemode"))
            Assert.Equal("San Fierr", gameServerQueryInfo.Map)
            Assert.Equal(2, gameServerQueryInfo.NumPlayers)
            Assert.Equal(50, gameServerQueryInfo.MaxPlayers)
            Assert.Equal(77, gameServerQueryInfo.Players.Single(Function(p) p.Name = "Bob").Score)
        End Using
    End Sub

    <Fact>
    Public Sub SilentServer_IsOffline()
        Using silent As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Dim queryServer As New GameServer("127.0.0.1", CType(silent.Client.LocalEndPoint, IPEndPoint).Port, GameType.Arma3) With {.Timeout = 300}
            queryServer.QueryServer()
            Assert.False(queryServer.IsOnline)
        End Using
    End Sub

    <Fact>
    Public Sub WorkshopBrowser_PostsIdsToSteamApiAndReturnsJson()
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim listener As New HttpListener()
        listener.Prefixes.Add(String.Format("http://127.0.0.1:{0}/", port))
        listener.Start()
        Dim requests As New List(Of String)
        Dim serve As New Thread(
            Sub()
                For i As Integer = 1 To 2
                    Dim context As HttpListenerContext = listener.GetContext()
                    Using reader As New StreamReader(context.Request.InputStream)
                        requests.Add(context.Request.HttpMethod & " " & context.Request.Url.AbsolutePath & " " & reader.ReadToEnd())
                    End Using
                    Dim body As Byte() = Encoding.UTF8.GetBytes("{""response"":{""result"":1}}")
                    context.Response.OutputStream.Write(body, 0, body.Length)
                    context.Response.Close()
                Next
            End Sub) With {.IsBackground = True}
        serve.Start()

        Dim previous As String = WorkshopBrowser.ApiBaseUrl
        WorkshopBrowser.ApiBaseUrl = String.Format("http://127.0.0.1:{0}/", port)
        Try
            Assert.Equal("{""response"":{""result"":1}}", WorkshopBrowser.GetFileDetails(CUInt(123)))
            WorkshopBrowser.GetCollectionDetails(456UL)
        Finally
            WorkshopBrowser.ApiBaseUrl = previous
            listener.Close()
        End Try
        Assert.Equal("POST /ISteamRemoteStorage/GetPublishedFileDetails/v1/ itemcount=1&publishedfileids[0]=123", requests(0))
        Assert.Equal("POST /ISteamRemoteStorage/GetCollectionDetails/v1/ collectioncount=1&publishedfileids[0]=456", requests(1))
    End Sub

End Class
