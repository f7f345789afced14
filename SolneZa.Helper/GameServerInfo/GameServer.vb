Imports System.Globalization
Imports System.Net
Imports System.Net.Sockets

Namespace GameServerInfo

    ''' <summary>
    ''' Query protocols. STV is 18 because 219 GameAdmin compares it with RCONGameType values,
    ''' where 18 is ConsoleInput (write through the service manager).
    ''' </summary>
    Public Enum GameType
        ''' <summary>Steam server queries (A2S_INFO, A2S_PLAYER, A2S_RULES) over UDP.</summary>
        Source = 0
        ''' <summary>Arma 3: Steam server queries on the query port.</summary>
        Arma3 = 1
        ''' <summary>Frostbite (Bad Company 2) "serverInfo" and "listPlayers all" over TCP.</summary>
        BadCompany2 = 2
        ''' <summary>SA-MP queries 'i', 'r' and 'c' over UDP.</summary>
        SanAndreasMP = 3
        ''' <summary>Mumble server UDP ping: version, users, maximum users, bandwidth.</summary>
        Murmur = 4
        ''' <summary>Source TV: Steam server queries.</summary>
        STV = 18
    End Enum

    ''' <summary>One player in a query answer.</summary>
    Public Class Player
        Public Property Name As String
        Public Property Score As Integer
        Public Property Ping As Integer
        ''' <summary>Seconds connected, where the protocol tells it.</summary>
        Public Property Time As Single
    End Class

    ''' <summary>
    ''' Asks a game server for its state. After <see cref="QueryServer"/>, an answering server is
    ''' <see cref="IsOnline"/> with name, map, player counts, players and all other values in
    ''' <see cref="Parameters"/>; a server that does not answer in time is not online.
    ''' </summary>
    Public Class GameServer

        Private ReadOnly _host As String
        Private ReadOnly _port As Integer
        Private ReadOnly _gameType As GameType

        Public Sub New(host As String, port As Integer, gameType As GameType)
            _host = host
            _port = port
            _gameType = gameType
        End Sub

        ''' <summary>Milliseconds to wait for each answer.</summary>
        Public Property Timeout As Integer = 2000
        Public ReadOnly Property IsOnline As Boolean
        Public ReadOnly Property Name As String = String.Empty
        Public ReadOnly Property Map As String = String.Empty
        Public ReadOnly Property NumPlayers As Integer
        Public ReadOnly Property MaxPlayers As Integer
        Public ReadOnly Property Parameters As New Hashtable()
        Public ReadOnly Property Players As New List(Of Player)

        ''' <summary>The name of a query type as the query result shows it.</summary>
        Public Shared Function GameTypeString(gameType As GameType) As String
            Return gameType.ToString()
        End Function

        Public Sub QueryServer()
            _IsOnline = False
            Parameters.Clear()
            Players.Clear()
            Try
                Select Case _gameType
                    Case GameType.BadCompany2
                        QueryFrostbite()
                    Case GameType.SanAndreasMP
                        QuerySanAndreas()
                    Case GameType.Murmur
                        QueryMurmur()
                    Case Else
                        QuerySteam()
                End Select
                _IsOnline = True
            Catch ex As SocketException
                ' No answer in time, or the port is closed: the server is offline.
            Catch ex As IOException
            End Try
        End Sub

#Region "Steam server queries"

        Private Sub QuerySteam()
            Using client As UdpClient = Connect()
                Dim info As BinaryReader = SteamRequest(client, &H54, Encoding.ASCII.GetBytes("Source Engine Query" & ChrW(0)), &H49)
                info.ReadByte() ' protocol
                _Name = ReadString(info)
                _Map = ReadString(info)
                Parameters("hostname") = _Name
                Parameters("map") = _Map
                Parameters("gamedir") = ReadString(info)
                Parameters("gamename") = ReadString(info)
                Parameters("appid") = info.ReadUInt16().ToString(CultureInfo.InvariantCulture)
                _NumPlayers = info.ReadByte()
                _MaxPlayers = info.ReadByte()
                Parameters("numplayers") = _NumPlayers.ToString(CultureInfo.InvariantCulture)
                Parameters("maxplayers") = _MaxPlayers.ToString(CultureInfo.InvariantCulture)
                Parameters("bots") = info.ReadByte().ToString(CultureInfo.InvariantCulture)
                Parameters("dedicated") = ChrW(info.ReadByte()).ToString()
                Parameters("os") = ChrW(info.ReadByte()).ToString()
                Parameters("password") = info.ReadByte().ToString(CultureInfo.InvariantCulture)
                Parameters("secure") = info.ReadByte().ToString(CultureInfo.InvariantCulture)
                If info.BaseStream.Position < info.BaseStream.Length Then Parameters("version") = ReadString(info)

                Dim playerAnswer As BinaryReader = SteamRequest(client, &H55, Nothing, &H44)
                Dim playerCount As Integer = playerAnswer.ReadByte()
                For i As Integer = 1 To playerCount
                    playerAnswer.ReadByte() ' index
                    Players.Add(New Player With {.Name = ReadString(playerAnswer), .Score = playerAnswer.ReadInt32(), .Time = playerAnswer.ReadSingle()})
                Next

                Try
                    Dim rules As BinaryReader = SteamRequest(client, &H56, Nothing, &H45)
                    Dim ruleCount As Integer = rules.ReadUInt16()
                    For i As Integer = 1 To ruleCount
                        Dim key As String = ReadString(rules)
                        Parameters(key) = ReadString(rules)
                    Next
                Catch ex As SocketException
                    ' Many servers do not answer rule queries; name, map and players still count.
                Catch ex As IOException
                End Try
            End Using
        End Sub

        ''' <summary>
        ''' Sends one A2S request (answering a challenge when asked for one) and returns a reader
        ''' placed after the answer's type byte.
        ''' </summary>
        Private Function SteamRequest(client As UdpClient, requestType As Byte, payload As Byte(), answerType As Byte) As BinaryReader
            Dim challenge As Byte() = If(payload Is Nothing, New Byte() {&HFF, &HFF, &HFF, &HFF}, New Byte() {})
            For attempt As Integer = 1 To 3
                Dim request As New List(Of Byte) From {&HFF, &HFF, &HFF, &HFF, requestType}
                If payload IsNot Nothing Then request.AddRange(payload)
                request.AddRange(challenge)
                client.Send(request.ToArray(), request.Count)

                Dim answer As Byte() = ReceiveSteamAnswer(client)
                If answer(0) = &H41 Then
                    challenge = answer.Skip(1).Take(4).ToArray()
                ElseIf answer(0) = answerType Then
                    Dim reader As New BinaryReader(New MemoryStream(answer), Encoding.UTF8)
                    reader.ReadByte()
                    Return reader
                End If
            Next
            Throw New IOException("The server did not answer the query.")
        End Function

        ''' <summary>One answer without its FF FF FF FF header; split answers (FE FF FF FF) are joined.</summary>
        Private Shared Function ReceiveSteamAnswer(client As UdpClient) As Byte()
            Dim remote As New IPEndPoint(IPAddress.Any, 0)
            Dim data As Byte() = client.Receive(remote)
            If BitConverter.ToInt32(data, 0) = -1 Then Return data.Skip(4).ToArray()

            ' Split answer: id (4), total (1), number (1), part size (2), then the part.
            Dim parts As New SortedDictionary(Of Integer, Byte())
            Dim total As Integer = data(8)
            Do
                parts(data(9)) = data.Skip(12).ToArray()
                If parts.Count >= total Then Exit Do
                data = client.Receive(remote)
            Loop
            Return parts.Values.SelectMany(Function(p) p).Skip(4).ToArray()
        End Function

#End Region

#Region "SA-MP queries"

        Private Sub QuerySanAndreas()
            Using client As UdpClient = Connect()
                Dim info As BinaryReader = SanAndreasRequest(client, "i"c)
                Parameters("password") = info.ReadByte().ToString(CultureInfo.InvariantCulture)
                _NumPlayers = info.ReadUInt16()
                _MaxPlayers = info.ReadUInt16()
                _Name = ReadSanAndreasString(info, 4)
                Parameters("gamemode") = ReadSanAndreasString(info, 4)
                Parameters("language") = ReadSanAndreasString(info, 4)

                Dim rules As BinaryReader = SanAndreasRequest(client, "r"c)
                Dim ruleCount As Integer = rules.ReadUInt16()
                For i As Integer = 1 To ruleCount
                    Dim key As String = ReadSanAndreasString(rules, 1)
                    Parameters(key) = ReadSanAndreasString(rules, 1)
                Next
                If Parameters.ContainsKey("mapname") Then _Map = CStr(Parameters("mapname"))

                Dim clients As BinaryReader = SanAndreasRequest(client, "c"c)
                Dim playerCount As Integer = clients.ReadUInt16()
                For i As Integer = 1 To playerCount
                    Players.Add(New Player With {.Name = ReadSanAndreasString(clients, 1), .Score = clients.ReadInt32()})
                Next
            End Using
        End Sub

        Private Function SanAndreasRequest(client As UdpClient, opcode As Char) As BinaryReader
            Dim address As IPAddress = CType(client.Client.RemoteEndPoint, IPEndPoint).Address
            Dim request As New List(Of Byte)(Encoding.ASCII.GetBytes("SAMP"))
            request.AddRange(address.GetAddressBytes())
            request.Add(CByte(_port And &HFF))
            request.Add(CByte((_port >> 8) And &HFF))
            request.Add(CByte(AscW(opcode)))
            client.Send(request.ToArray(), request.Count)

            Dim remote As New IPEndPoint(IPAddress.Any, 0)
            Dim answer As Byte() = client.Receive(remote)
            Dim reader As New BinaryReader(New MemoryStream(answer), Encoding.Default)
            reader.BaseStream.Position = 11
            Return reader
        End Function

        Private Shared Function ReadSanAndreasString(reader As BinaryReader, lengthSize As Integer) As String
            Dim length As Integer = If(lengthSize = 4, reader.ReadInt32(), reader.ReadByte())
            Return Encoding.Default.GetString(reader.ReadBytes(length))
        End Function

#End Region

#Region "Frostbite and Mumble"

        Private Sub QueryFrostbite()
            Dim connection As New RCon.BadCompany2Rcon() With {.Timeout = Timeout}
            Try
                connection.Connect(_host, _port)
                Dim info As String() = connection.SendCommand("serverInfo")
                If info.Length < 6 OrElse info(0) <> "OK" Then Throw New IOException("The server refused serverInfo.")
                _Name = info(1)
                _NumPlayers = Integer.Parse(info(2), CultureInfo.InvariantCulture)
                _MaxPlayers = Integer.Parse(info(3), CultureInfo.InvariantCulture)
                Parameters("gamemode") = info(4)
                _Map = info(5)
                Parameters("map") = _Map

                ' listPlayers: OK, field count, field names, player count, then the values row by row.
                Dim list As String() = connection.SendCommand("listPlayers", "all")
                If list.Length >= 2 AndAlso list(0) = "OK" Then
                    Dim fieldCount As Integer = Integer.Parse(list(1), CultureInfo.InvariantCulture)
                    Dim fields As List(Of String) = list.Skip(2).Take(fieldCount).Select(Function(f) f.ToLowerInvariant()).ToList()
                    Dim playerCount As Integer = Integer.Parse(list(2 + fieldCount), CultureInfo.InvariantCulture)
                    For i As Integer = 0 To playerCount - 1
                        Dim row As String() = list.Skip(3 + fieldCount + i * fieldCount).Take(fieldCount).ToArray()
                        Dim player As New Player With {.Name = FieldOf(fields, row, "name")}
                        Integer.TryParse(FieldOf(fields, row, "score"), player.Score)
                        Integer.TryParse(FieldOf(fields, row, "ping"), player.Ping)
                        Players.Add(player)
                    Next
                End If
            Finally
                connection.Disconnect()
            End Try
        End Sub

        Private Shared Function FieldOf(fields As List(Of String), row As String(), name As String) As String
            Dim index As Integer = fields.IndexOf(name)
            Return If(index >= 0 AndAlso index < row.Length, row(index), String.Empty)
        End Function

        Private Sub QueryMurmur()
            Using client As UdpClient = Connect()
                Dim request(11) As Byte
                Dim ident As Byte() = BitConverter.GetBytes(DateTime.UtcNow.Ticks)
                Array.Copy(ident, 0, request, 4, 8)
                client.Send(request, request.Length)

                Dim remote As New IPEndPoint(IPAddress.Any, 0)
                Dim answer As Byte() = client.Receive(remote)
                If answer.Length < 24 Then Throw New IOException("Short answer from the voice server.")
                Parameters("version") = String.Format("{0}.{1}.{2}", answer(1), answer(2), answer(3))
                _NumPlayers = BigEndianInt32(answer, 12)
                _MaxPlayers = BigEndianInt32(answer, 16)
                Parameters("bandwidth") = BigEndianInt32(answer, 20).ToString(CultureInfo.InvariantCulture)
            End Using
        End Sub

        Private Shared Function BigEndianInt32(data As Byte(), offset As Integer) As Integer
            Return (CInt(data(offset)) << 24) Or (CInt(data(offset + 1)) << 16) Or (CInt(data(offset + 2)) << 8) Or data(offset + 3)
        End Function

#End Region

        Private Function Connect() As UdpClient
            Dim client As New UdpClient()
            client.Client.ReceiveTimeout = Timeout
            client.Connect(_host, _port)
            Return client
        End Function

        Private Shared Function ReadString(reader As BinaryReader) As String
            Dim bytes As New List(Of Byte)
            Do
                Dim b As Byte = reader.ReadByte()
                If b = 0 Then Exit Do
                bytes.Add(b)
            Loop
            Return Encoding.UTF8.GetString(bytes.ToArray())
        End Function

    End Class

End Namespace
