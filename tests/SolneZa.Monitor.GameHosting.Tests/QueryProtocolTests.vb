Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Xml
Imports SolneZa.Monitor.GameHosting.WebServices.QueryProtocols

''' <summary>
''' Source and SCUM server queries of the monitor's game-hosting web services against a UDP
''' responder on this machine that answers A2S_INFO, A2S_PLAYER and A2S_RULES.
''' </summary>
Public Class QueryProtocolTests

    Private Shared Function Packet(ParamArray parts As Object()) As Byte()
        Dim data As New List(Of Byte) From {&HFF, &HFF, &HFF, &HFF}
        For Each part As Object In parts
            If TypeOf part Is String Then
                data.AddRange(Text.Encoding.UTF8.GetBytes(CStr(part)))
                data.Add(0)
            ElseIf TypeOf part Is Byte() Then
                data.AddRange(CType(part, Byte()))
            Else
                data.Add(CByte(part))
            End If
        Next
        Return data.ToArray()
    End Function

    ''' <summary>Answers each request once by its type byte until the socket is closed.</summary>
    Private Shared Sub Respond(server As UdpClient)
        Try
            Do
                Dim remote As New IPEndPoint(IPAddress.Any, 0)
                Dim request As Byte() = server.Receive(remote)
                Dim answer As Byte() = Nothing
                Select Case request(4)
                    Case &H54
                        answer = Packet(CByte(&H49), CByte(17), "Test Server", "de_dust2", "cstrike", "Counter-Strike", New Byte() {10, 0}, CByte(1), CByte(16), CByte(0), CByte(AscW("d"c)), CByte(AscW("l"c)), CByte(0), CByte(1), "1.0")
                    Case &H55
                        answer = Packet(CByte(&H44), CByte(1), CByte(0), "Alice", BitConverter.GetBytes(7), BitConverter.GetBytes(12.5F))
                    Case &H56
                        answer = Packet(CByte(&H45), New Byte() {1, 0}, "sv_gravity", "800")
                End Select
                If answer IsNot Nothing Then server.Send(answer, answer.Length, remote)
            Loop
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    <Fact>
    Public Sub SourceQueryReturnsServerNamePlayersAndRules()
        Using server As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Dim port As Integer = CType(server.Client.LocalEndPoint, IPEndPoint).Port
            Dim responder As New Thread(Sub() Respond(server)) With {.IsBackground = True}
            responder.Start()

            Dim result As String = New SourceUtf8().Query("source", "127.0.0.1", port, String.Empty, 0)

            Dim doc As New XmlDocument
            doc.LoadXml(result)
            Dim node As XmlNode = doc.SelectSingleNode("//result")
            Assert.Equal("200", node.Attributes("status").Value)
            Assert.Equal("Test Server", node("name").InnerText)
            Assert.Equal("de_dust2", node("map").InnerText)
            Assert.Equal("1", node("numplayers").InnerText)
            Assert.Equal("16", node("maxplayers").InnerText)
            Assert.Equal("800", node("rules")("sv_gravity").InnerText)
            Assert.Equal("Alice", node.SelectSingleNode("players/p/n").InnerText)
        End Using
    End Sub

    <Fact>
    Public Sub ScumQueryReturnsServerNameAndPlayerCounts()
        Using server As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Dim port As Integer = CType(server.Client.LocalEndPoint, IPEndPoint).Port
            Dim responder As New Thread(Sub() Respond(server)) With {.IsBackground = True}
            responder.Start()

            Dim doc As New XmlDocument
            doc.LoadXml(New Scum().Query("scum", "127.0.0.1", port, String.Empty, 0))
            Dim node As XmlNode = doc.SelectSingleNode("//result")
            Assert.Equal("200", node.Attributes("status").Value)
            Assert.Equal("Test Server", node("name").InnerText)
            Assert.Equal("1", node("numplayers").InnerText)
            Assert.Equal("16", node("maxplayers").InnerText)
            Assert.Equal("1.0", node("rules")("Version").InnerText)
        End Using
    End Sub

    <Fact>
    Public Sub SourceQueryOfSilentPortReportsOffline()
        Dim port As Integer
        Using probe As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            port = CType(probe.Client.LocalEndPoint, IPEndPoint).Port
        End Using

        Dim result As String = New SourceUtf8().Query("source", "127.0.0.1", port, String.Empty, 0)

        Dim doc As New XmlDocument
        doc.LoadXml(result)
        Assert.Equal("6", doc.SelectSingleNode("//result").Attributes("status").Value)
    End Sub


    <Fact>
    Public Sub BungeeCordQueryReadsTheServerListPingReply()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        Dim responder As New Thread(
            Sub()
                Using client As TcpClient = listener.AcceptTcpClient()
                    Dim stream As NetworkStream = client.GetStream()
                    stream.Read(New Byte(2) {}, 0, 3)
                    Dim status As String = ChrW(&HA7) & "1" & ChrW(0) & "127" & ChrW(0) & "1.20.4" & ChrW(0) & "A Server" & ChrW(0) & "3" & ChrW(0) & "20"
                    Dim reply As New List(Of Byte) From {&HFF, 0, CByte(status.Length)}
                    reply.AddRange(Text.Encoding.BigEndianUnicode.GetBytes(status))
                    stream.Write(reply.ToArray(), 0, reply.Count)
                End Using
            End Sub) With {.IsBackground = True}
        responder.Start()
        Try
            Dim doc As New XmlDocument
            doc.LoadXml(New BungeeCord().Query("bungeecord", "127.0.0.1", port, String.Empty, 0))
            Dim node As XmlNode = doc.SelectSingleNode("//result")
            Assert.Equal("online", node.Attributes("status").Value)
            Assert.Equal("A Server", node("name").InnerText)
            Assert.Equal("3", node("numplayers").InnerText)
            Assert.Equal("20", node("maxplayers").InnerText)
        Finally
            listener.Stop()
        End Try
    End Sub

End Class
