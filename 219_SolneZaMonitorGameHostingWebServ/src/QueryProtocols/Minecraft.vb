' Answers a status query for a game server by asking a subclass's TelnetQuery for player counts,
' message of the day and player names. It then renders them in one of two forms: with a positive
' serviceId, as XML built on the ConfigParser template; otherwise, as a text block passed through
' QStatResultFormat. MinecraftBase holds the shared flow and a process-wide cache keyed by
' address, port and service id, so a repeated query for the same service within 60 seconds returns
' the stored string without contacting the server. Minequery supplies TelnetQuery by sending one
' line over TCP and reading a JSON reply. Failures are logged and turned into an "error" result
' string instead of being thrown.
Imports System.Net.Sockets
Imports System.Text
Imports System.Web.Script.Serialization
Imports System.Web
Imports System.Xml
Imports SolneZa.GameHosting.SDK
Imports SolneZa.SDK

Namespace QueryProtocols

    Public MustInherit Class MinecraftBase
        Implements IQueryProtocol

        ''' <summary>
        ''' Carries what TelnetQuery read from the server; MOTD and players may be Nothing, and
        ''' Query checks both before using them.
        ''' </summary>
        Protected Structure MinecraftResults
            Public MOTD As String
            Public NumPlayers As Integer
            Public MaxPLayers As Integer
            Public players As List(Of String)
        End Structure

        ''' <summary>
        ''' A stored result string plus the UTC time it was built; Query reuses an entry for up to
        ''' 60 seconds after Timestamp.
        ''' </summary>
        Private Structure CacheItem
            Public Timestamp As DateTime
            Public Content As String

            Public Sub New(content As String)
                Me.Content = content
                ' UTC is used both here and in the age check in Query, so the comparison is not
                ' shifted by local time changes.
                Me.Timestamp = Now.ToUniversalTime
            End Sub
        End Structure

        ''' <summary>
        ''' Subclasses contact the server and fill MinecraftResults; any exception thrown here is
        ''' caught by Query and becomes an error result.
        ''' </summary>
        Protected MustOverride Function TelnetQuery(ipAddress As String, port As Integer) As MinecraftResults

        ''' <summary>
        ''' Shared by every instance and subclass, so each read and write happens under SyncLock on
        ''' the dictionary itself; entries are overwritten but never removed.
        ''' </summary>
        Private Shared cache As New Dictionary(Of String, CacheItem)

        Public Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String Implements IQueryProtocol.Query

            Try
                ' The key joins address, port and serviceId, e.g. queryPort 25565 and serviceId 7
                ' give "ip:25565:7"; the cache is read only when serviceId is positive.
                Dim cacheKey = String.Format("{0}:{1}:{2}", ipAddress, queryPort, serviceId)
                If serviceId > 0 Then
                    SyncLock cache
                        If cache.ContainsKey(cacheKey) AndAlso DateDiff(DateInterval.Second, cache(cacheKey).Timestamp, Now.ToUniversalTime) <= 60 Then
                            Return cache(cacheKey).Content
                        End If
                    End SyncLock
                End If

                Dim configDoc As New XmlDocument

                ' A positive serviceId selects the XML template output; zero or negative selects
                ' the plain formatted text.
                If serviceId > 0 Then

                    ' Load data from config
                    Dim configParser As New SolneZa.Monitor.GameHosting.WebServices.QueryProtocols.ConfigParser
                    ' The template must contain query_result/server with a protocol attribute and
                    ' numplayers, maxplayers, rules, players, name, port2 and workshopids
                    ' children, or a NullReferenceException reaches the catch below.
                    configDoc.LoadXml(configParser.Query(queryProtocol, ipAddress, queryPort, rootDirectory, serviceId))

                    ' Run server query
                    Dim results = TelnetQuery(ipAddress, queryPort)

                    Dim serverNode = configDoc.SelectSingleNode("query_result/server")
                    serverNode.Attributes("protocol").Value = queryProtocol
                    serverNode("numplayers").InnerText = results.NumPlayers
                    serverNode("maxplayers").InnerText = results.MaxPLayers
                    Dim rulesNode = serverNode.SelectSingleNode("rules")

                    If results.MOTD IsNot Nothing Then
                        ' An existing motd cvar from the template is updated in place so the rules
                        ' list never holds two of them.
                        Dim cvarNode = rulesNode.SelectSingleNode("cvar[@name=""motd""]")
                        If cvarNode Is Nothing Then
                            cvarNode = configDoc.CreateNode(XmlNodeType.Element, "cvar", String.Empty)
                            Dim nameAttr = configDoc.CreateAttribute("name")
                            nameAttr.Value = "motd"
                            cvarNode.Attributes.Append(nameAttr)
                            ' Section signs and ampersands are stripped, so "§aHi&b" becomes
                            ' "aHib"; the character following a section sign is kept.
                            cvarNode.InnerText = results.MOTD.Replace("§", String.Empty).Replace("&", String.Empty)
                            rulesNode.AppendChild(cvarNode)
                        Else
                            ' Update the MOTD if it already exists
                            cvarNode.InnerText = results.MOTD.Replace("§", String.Empty).Replace("&", String.Empty)
                        End If
                    End If

                    ' Add players
                    If results.players IsNot Nothing Then
                        Dim playersNode = serverNode.SelectSingleNode("players")
                        ' Each name becomes a player element with ping and kdr fixed at "0", since
                        ' MinecraftResults holds only names.
                        For Each player In results.players
                            Dim playerNode = configDoc.CreateNode(XmlNodeType.Element, "player", String.Empty)
                            Dim nameNode = configDoc.CreateNode(XmlNodeType.Element, "name", String.Empty)
                            Dim pingNode = configDoc.CreateNode(XmlNodeType.Element, "ping", String.Empty)
                            Dim kdrNode = configDoc.CreateNode(XmlNodeType.Element, "kdr", String.Empty)

                            nameNode.InnerText = player
                            pingNode.InnerText = "0"
                            kdrNode.InnerText = "0"

                            playerNode.AppendChild(nameNode)
                            playerNode.AppendChild(pingNode)
                            playerNode.AppendChild(kdrNode)
                            playersNode.AppendChild(playerNode)
                        Next
                    End If

                    ' port_num is copied into the server name element and rcon_port into port2,
                    ' writing "0" when the cvar is absent or empty.
                    Dim port1 = rulesNode.SelectSingleNode("cvar[@name='port_num']")
                    Dim port2 = rulesNode.SelectSingleNode("cvar[@name='rcon_port']")
                    If port1 IsNot Nothing AndAlso Not String.IsNullOrEmpty(port1.InnerText) Then
                        serverNode("name").InnerText = port1.InnerText
                    Else
                        serverNode("name").InnerText = "0"
                    End If
                    If port2 IsNot Nothing AndAlso Not String.IsNullOrEmpty(port2.InnerText) Then
                        serverNode("port2").InnerText = port2.InnerText
                    Else
                        serverNode("port2").InnerText = "0"
                    End If
                    serverNode("workshopids").InnerText = "0"

                    ' Convert the xml document to a string
                    Dim sb As New StringBuilder
                    ' Close flushes the XmlWriter into sb; reading sb before Close could return
                    ' incomplete text.
                    Dim xw = XmlWriter.Create(sb)
                    configDoc.WriteTo(xw)
                    xw.Close()

                    Dim ct = sb.ToString

                    ' Stores the serialized XML so the freshness check at the top can return it
                    ' for the next 60 seconds.
                    If serviceId > 0 Then
                        SyncLock cache
                            cache(cacheKey) = New CacheItem(ct)
                        End SyncLock
                    End If

                    Return ct
                Else
                    ' Run server query
                    Dim results = TelnetQuery(ipAddress, queryPort)

                    ' The MOTD is HTML-encoded because the block is emitted as markup joined with
                    ' line-break tags.
                    Dim ct = String.Format("MOTD: {0}<br />Plugins: %port%<br />Players: ({1} max: {2})<br />", HttpUtility.HtmlEncode(results.MOTD), results.NumPlayers, results.MaxPLayers)

                    Dim playersContent = String.Empty
                    If results.players IsNot Nothing Then
                        For Each player In results.players
                            ' Each player name is encoded and listed with a trailing " ms" and a
                            ' line break.
                            playersContent &= String.Format("{0} ms<br />", HttpUtility.HtmlEncode(player))
                        Next
                    End If

                    Dim retVal = Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "online", HttpUtility.HtmlEncode(results.MOTD), "0", String.Empty, results.NumPlayers, results.MaxPLayers, 0, 0, 0, 0, ct, playersContent)

                    If serviceId > 0 Then
                        SyncLock cache
                            cache(cacheKey) = New CacheItem(retVal)
                        End SyncLock
                    End If

                    Return retVal
                End If
            Catch exp As XPath.XPathException
                LogManager.WriteError(New Exception(String.Format("minecraft xpath error, ipaddress: {0}, port: {1}", ipAddress, queryPort), exp))
                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "error", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
            Catch exp As Exception
                LogManager.WriteError(exp, queryProtocol, ipAddress, queryPort, rootDirectory, serviceId)
                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "error", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
            End Try

        End Function

    End Class

    Public Class Minequery

        Inherits MinecraftBase

        Protected Overrides Function TelnetQuery(ipAddress As String, port As Integer) As MinecraftBase.MinecraftResults

            Dim response As String
            ' TcpClient connects in its constructor, so an unreachable host throws here, before
            ' the timeouts below take effect.
            Using socket As New TcpClient(ipAddress, port)
                ' Reads and writes give up after 3 seconds.
                socket.ReceiveTimeout = 3000
                socket.SendTimeout = 3000
                socket.NoDelay = True

                Using stream As NetworkStream = socket.GetStream()
                    Using writer As New IO.StreamWriter(stream)
                        ' AutoFlush sends the command line at once; ReadToEnd then blocks until
                        ' the server closes the connection or the receive timeout fires.
                        writer.AutoFlush = True
                        writer.WriteLine("GET_BASIC_INFO")
                        Using reader As New IO.StreamReader(stream)
                            response = reader.ReadToEnd()
                        End Using
                    End Using
                End Using

                socket.Close()

                ' An empty reply is treated as a failure, so Query returns an error result.
                If String.IsNullOrEmpty(response) Then Throw New Exception("no reply_from_server")
            End Using

            Dim serializer As New JavaScriptSerializer
            ' JavaScriptSerializer maps a JSON object to Dictionary(Of String, Object); a reply
            ' that is not an object fails the DirectCast.
            Dim results = DirectCast(serializer.DeserializeObject(response), Dictionary(Of String, Object))

            Dim retVal As New SolneZa.Monitor.GameHosting.WebServices.QueryProtocols.MinecraftBase.MinecraftResults
            ' The reply supplies no MOTD, so it is set empty rather than Nothing; Query therefore
            ' still writes a motd cvar, with empty text.
            retVal.MOTD = String.Empty
            ' Values arrive as Object and are converted to Integer implicitly; a missing key
            ' throws KeyNotFoundException.
            retVal.NumPlayers = results("playersnum")
            retVal.MaxPLayers = results("maxplayers")
            retVal.players = New List(Of String)
            If results("players") IsNot Nothing Then
                ' A JSON array deserializes to Object(), and each element is converted to String
                ' as it is added.
                For Each player In CType(results("players"), Object())
                    retVal.players.Add(player)
                Next
            End If

            Return retVal

        End Function

    End Class

End Namespace
