Imports System.Linq
Imports System.Xml
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK
Imports SolneZa.SDK.File
Imports BattleNET

Namespace GameMonitor
    Public Class ServerQuery
        ''' <summary>
        ''' Queries through the service's own server. A QueryPort of 0 means the game port is
        ''' queried instead, e.g. QueryPort 0 and GamePort 27015 gives 27015.
        ''' </summary>
        Public Shared Function GetQueryResults(ByVal server As SolneZa.SDK.Objects.Server, ByVal game As Game, ByVal service As Service) As QueryResults
            Dim scriptServer As New Objects.Server
            server.CopyTo(scriptServer)

            Dim results As New QueryResults(scriptServer.GameAdminService.GetQueryResult(game.QueryProtocol, service.IpAddress, CInt(IIf(service.QueryPort = 0, service.GamePort, service.QueryPort)), service.RootDirectory, service.ServiceId))
            Return results
        End Function

        ''' <summary>
        ''' Performs a server query using the master
        ''' </summary>
        ''' <param name="queryProtocol">The query protocol to use.</param>
        ''' <param name="ip">The IP Address to query</param>
        ''' <param name="queryPort">The port to query</param>
        ''' <returns>The query results for the specified IP/Port</returns>
        Public Shared Function GetQueryResults(ByVal queryProtocol As String, ByVal ip As String, ByVal queryPort As Integer) As QueryResults
            ' With no service involved, the root directory is empty and the service id is 0.
            Dim masterServer As Objects.Server = Objects.Server.GetServerFromCache(SolneZa.SDK.MonitorConfiguration.MasterServerId)
            Return New QueryResults(masterServer.GameAdminService.GetQueryResult(queryProtocol, ip, queryPort, "", 0))
        End Function

        ''' <summary>
        ''' Creates a <see cref="QueryResults"/> object from an XML result.
        ''' </summary>
        ''' <param name="xmlResults">The XML results to create an object from.</param>
        ''' <returns>A QueryResults object</returns>
        Public Shared Function GetQueryResults(ByVal xmlResults() As Byte) As QueryResults
            Return New QueryResults(xmlResults)
        End Function


        ''' <summary>
        ''' A minimal valid reply: no players or rules, Running is False and the counts are 0.
        ''' </summary>
        Public Shared Function GetOfflineQueryResults() As QueryResults
            Return New QueryResults(System.Text.Encoding.UTF8.GetBytes("<result></result>"))
        End Function

    End Class

    ''' <summary>
    ''' Parses an XML query reply. Players, rules and Name are read once in the constructor. The
    ''' other properties read the result element on each access.
    ''' </summary>
    Public Class QueryResults

        Private _protocol As String = String.Empty
        Private _players As New List(Of PlayerInfo)
        Private _playersXml As String = String.Empty
        Private _serverRules As New Dictionary(Of String, String)
        Private _serverRulesXml As String = String.Empty
        Private _resultNode As XmlNode
        Private _name As String = String.Empty
        Private _rawXml As String

        Friend Sub New(ByVal xmlResults() As Byte)
            ' Null input throws ArgumentNullException. Malformed XML throws an Exception carrying
            ' the raw text. A reply without a result element throws as well.
            If xmlResults Is Nothing Then Throw New ArgumentNullException(Resources.Gaming.ServerQuery.Message_Results_NoData)

            Dim doc As New XmlDocument

            ' The bytes are decoded as UTF-8. ToString returns this text unchanged.
            Me._rawXml = System.Text.Encoding.UTF8.GetString(xmlResults)

            Try
                doc.LoadXml(Me._rawXml)
            Catch ex As XmlException
                Throw New Exception(String.Format(Resources.Gaming.ServerQuery.Message_CorruptData, Me._rawXml))
            End Try

            ' "//result" takes the first result element anywhere in the document, not only at the
            ' root.
            Me._resultNode = doc.SelectSingleNode("//result")

            If Me._resultNode Is Nothing Then Throw New Exception(Resources.Gaming.ServerQuery.Message_CorruptData1)

            ' Get the Protocol (if any)
            If Me._resultNode.Attributes("protocol") IsNot Nothing AndAlso Not String.IsNullOrEmpty(Me._resultNode.Attributes("protocol").Value) Then
                Me._protocol = Me._resultNode.Attributes("protocol").Value
            End If

            ' Read player data if it exists
            Dim playersNode As XmlNode
            playersNode = Me._resultNode.SelectSingleNode("players")

            ' Read rule data if it exists
            Dim rulesNode As XmlNode
            rulesNode = Me._resultNode.SelectSingleNode("rules")

            If playersNode IsNot Nothing Then
                Me._playersXml = playersNode.OuterXml
                ' Every child node is wrapped as a PlayerInfo, not only element nodes.
                For Each player As XmlNode In playersNode.ChildNodes
                    Me._players.Add(New PlayerInfo(player))
                Next
            End If

            If rulesNode IsNot Nothing Then
                Me._serverRulesXml = rulesNode.OuterXml
                For Each rule As XmlNode In rulesNode.ChildNodes
                    ' Rules without a name attribute are skipped. A repeated name keeps the last
                    ' value.
                    If rule.Attributes("name") IsNot Nothing Then
                        Me._serverRules(rule.Attributes("name").Value) = rule.InnerText
                    End If
                Next

                ' maxplayers is copied into the rules only when a rules element exists, the rules
                ' lack it, and the text is numeric.
                If Not Me._serverRules.ContainsKey("maxplayers") Then
                    If Me._resultNode.Item("maxplayers") IsNot Nothing Then
                        If IsNumeric(Me._resultNode.Item("maxplayers").InnerText) Then
                            Me._serverRules("maxplayers") = Me._resultNode.Item("maxplayers").InnerText
                        End If
                    End If
                End If
            End If

            'Get the server name
            Dim content As String
            Dim parser As New CleverComponents.InetSuite.HtmlParser()
            ' HtmlName is wrapped in an anchor and its parsed link text is concatenated into the
            ' text form. If that yields nothing, the raw HtmlName is used.
            parser.Parse(String.Format("<a href="""">{0}</a>", HtmlName))
            For Each link As CleverComponents.InetSuite.HtmlLink In parser.Links
                content &= link.LinkText
            Next
            Me._name = content
            If String.IsNullOrEmpty(Me._name) Then Me._name = HtmlName
        End Sub

        ''' <summary>
        ''' Gets whether the server is running
        ''' </summary>
        ''' <value>True if running, false if not.</value>
        ''' <returns>True if running, false if not.</returns>
        Public ReadOnly Property Running() As Boolean
            Get
                ' Only the exact text "1" counts as running. A missing, empty or any other value
                ' gives False.
                If Me._resultNode.Attributes("running") Is Nothing Then
                    Return False
                ElseIf String.IsNullOrEmpty(Me._resultNode.Attributes("running").InnerText) Then
                    Return False
                Else
                    Return Me._resultNode.Attributes("running").InnerText.Equals("1")
                End If
            End Get
        End Property

        ''' <summary>
        ''' Gets the server HTML Name
        ''' </summary>
        ''' <value>The server HTML Name</value>
        ''' <returns>The server name</returns>
        ''' <remarks>This may be different than <see name="Servername"/></remarks>
        Public ReadOnly Property HtmlName() As String
            Get
                ' A missing or empty name element gives an empty string, never Nothing.
                If Me._resultNode.Item("name") Is Nothing Then
                    Return String.Empty
                ElseIf String.IsNullOrEmpty(Me._resultNode.Item("name").InnerText) Then
                    Return String.Empty
                Else
                    Return Me._resultNode.Item("name").InnerText
                End If
            End Get
        End Property

        ''' <summary>
        ''' Gets the name of the server (this is the text format.)
        ''' </summary>
        ''' <value>The name of the server</value>
        ''' <returns>The servername</returns>
        Public ReadOnly Property Name() As String
            Get
                Return Me._name
            End Get
        End Property

        ''' <summary>
        ''' Gets the map that the server is running.
        ''' </summary>
        ''' <value>The map the server is running</value>
        ''' <returns>The map the server is running</returns>
        Public ReadOnly Property Map() As String
            Get
                Dim mapName As String
                If Me._resultNode.Item("map") Is Nothing OrElse String.IsNullOrEmpty(Me._resultNode.Item("map").InnerText) Then
                    mapName = String.Empty
                Else
                    mapName = Me._resultNode.Item("map").InnerText
                End If
                ' A map equal to the server name, or an empty one, is replaced by GameType, which
                ' may itself be empty.
                If mapName = Me.Name Then mapName = Me.GameType
                If String.IsNullOrEmpty(mapName) Then mapName = Me.GameType
                Return mapName
            End Get
        End Property

        ''' <summary>
        ''' Gets the game type the server is running
        ''' </summary>
        ''' <value>The game type the server is running</value>
        ''' <returns>The game type the server is running</returns>
        Public ReadOnly Property Game() As String
            Get
                ' The gamedir rule wins when present. Otherwise GameType is used.
                If Not Me._serverRules.ContainsKey("gamedir") Then
                    Return Me.GameType
                Else
                    If Me._serverRules.Item("gamedir") Is Nothing Then Return Me.GameType
                    Return Me._serverRules.Item("gamedir")
                End If
            End Get
        End Property

        ''' <summary>
        ''' Gets the game type the server is hosting
        ''' </summary>
        ''' <value>The game type the server is hosting</value>
        ''' <returns>The game type the server is hosting</returns>
        ''' <remarks>This value can be blank if the query does not return the game type</remarks>
        Public ReadOnly Property GameType() As String
            Get
                Dim gameTypeValue As String = String.Empty
                ' The first non-empty source wins, in this order: gametype, g_gametype, GameMode
                ' and WhitelistSet rules, then the gametype element, then the mod_name rule.
                If Rules.ContainsKey("gametype") Then gameTypeValue = Rules("gametype")
                If String.IsNullOrEmpty(gameTypeValue) AndAlso Rules.ContainsKey("g_gametype") Then gameTypeValue = Rules("g_gametype")
                If String.IsNullOrEmpty(gameTypeValue) AndAlso Rules.ContainsKey("GameMode") Then gameTypeValue = Rules("GameMode")
                If String.IsNullOrEmpty(gameTypeValue) AndAlso Rules.ContainsKey("WhitelistSet") Then gameTypeValue = Rules("WhitelistSet")
                If String.IsNullOrEmpty(gameTypeValue) AndAlso Me._resultNode.Item("gametype") IsNot Nothing Then gameTypeValue = Me._resultNode.Item("gametype").InnerText
                If Rules.ContainsKey("mod_name") And String.IsNullOrEmpty(gameTypeValue) Then gameTypeValue = Rules("mod_name")
                ' This is only reached when nothing else named a type, and it needs all five rule
                ' keys present.
                If String.IsNullOrEmpty(gameTypeValue) And
                   Rules.ContainsKey("f2277") And
                   Rules.ContainsKey("dd2277") And
                   Rules.ContainsKey("1b00b") And
                   Rules.ContainsKey("maxplayers") And
                   Rules.ContainsKey("version") Then
                    gameTypeValue = "Natural Selection 2"
                End If

                Return gameTypeValue

            End Get
        End Property

        ''' <summary>
        ''' Gets the maximum number of players the server can support at one time.
        ''' </summary>
        ''' <value>The maximum number of players the server can have at one time</value>
        ''' <returns>The maximum number of players the server can have at one time</returns>
        Public ReadOnly Property MaxPlayers() As Integer
            Get
                ' For protocols starting with "bf", in any case, a numeric maxPlayers rule takes
                ' priority. Dictionary keys are case-sensitive, so "maxplayers" does not match
                ' here.
                If Not String.IsNullOrEmpty(Me._protocol) AndAlso Me._protocol.StartsWith("bf", StringComparison.InvariantCultureIgnoreCase) AndAlso Rules.ContainsKey("maxPlayers") AndAlso IsNumeric(Rules("maxPlayers")) Then
                    Return CInt(Rules("maxPlayers"))
                ElseIf Me._resultNode.Item("maxplayers") Is Nothing Then
                    ' False converts to 0, so a missing or empty element reports 0 players.
                    Return False
                ElseIf String.IsNullOrEmpty(Me._resultNode.Item("maxplayers").InnerText) Then
                    Return False
                Else
                    ' The text is converted implicitly, so non-numeric content throws an
                    ' InvalidCastException.
                    Return Me._resultNode.Item("maxplayers").InnerText
                End If
            End Get
        End Property

        ''' <summary>
        ''' Gets the current number of players playing on the server.
        ''' </summary>
        ''' <value>The current number of players on the server</value>
        ''' <returns>The current number of players on the server</returns>
        ''' <remarks>This number may include observers if the game type supports them.</remarks>
        Public ReadOnly Property NumPlayers() As Integer
            Get
                ' Missing or empty gives 0. Non-numeric text throws from CInt.
                If Me._resultNode.Item("numplayers") Is Nothing Then Return False
                If String.IsNullOrEmpty(Me._resultNode.Item("numplayers").InnerText) Then Return False
                Return CInt(Me._resultNode.Item("numplayers").InnerText)
            End Get
        End Property

        ''' <summary>
        ''' Gets the maximum number of spectators allowed on the server
        ''' </summary>
        ''' <value>The maximum number of spectators allowed on the server</value>
        ''' <returns>The maximum number of spectators allowed on the server</returns>
        Public ReadOnly Property MaxSpectators() As Integer
            Get
                ' Missing or empty gives 0. Non-numeric text throws from CInt.
                If Me._resultNode.Item("maxspectators") Is Nothing Then Return False
                If String.IsNullOrEmpty(Me._resultNode.Item("maxspectators").InnerText) Then Return False
                Return CInt(Me._resultNode.Item("maxspectators").InnerText)
            End Get
        End Property

        ''' <summary>
        ''' Gets the current number of spectators current viewing this server
        ''' </summary>
        ''' <value>The current number of spectators currently viewing this server</value>
        ''' <returns>The current number of spectators currently viewing this server</returns>
        Public ReadOnly Property NumSpectators() As Integer
            Get
                ' Missing or empty gives 0. Non-numeric text throws from CInt.
                If Me._resultNode.Item("numspectators") Is Nothing Then Return False
                If String.IsNullOrEmpty(Me._resultNode.Item("numspectators").InnerText) Then Return False
                Return CInt(Me._resultNode.Item("numspectators").InnerText)
            End Get
        End Property

        ''' <summary>
        ''' Returns the live list, so changes made by callers affect this instance.
        ''' </summary>
        Public ReadOnly Property Players() As List(Of PlayerInfo)
            Get
                Return Me._players
            End Get
        End Property

        ''' <summary>
        ''' Gets a list of the online players as an xml string
        ''' </summary>
        Public ReadOnly Property PlayersXml() As String
            Get
                Return Me._playersXml
            End Get
        End Property

        ''' <summary>
        ''' Returns the live dictionary that GameType, Game and RulesData read from.
        ''' </summary>
        Public ReadOnly Property Rules() As Dictionary(Of String, String)
            Get
                Return Me._serverRules
            End Get
        End Property

        ''' <summary>
        ''' Gets the server rules as an xml string
        ''' </summary>
        Public ReadOnly Property RulesXml() As String
            Get
                Return Me._serverRulesXml
            End Get
        End Property

        ''' <summary>
        ''' Builds a new list on each call, in the dictionary's enumeration order.
        ''' </summary>
        Public ReadOnly Property RulesData As List(Of ServerRule)
            Get
                Dim rules As New List(Of ServerRule)

                For Each rule As String In _serverRules.Keys
                    rules.Add(New ServerRule(rule, _serverRules(rule)))
                Next
                Return rules
            End Get
        End Property

        Public Function GetWebQueryResults() As WebQueryResults
            Return New WebQueryResults With {
                .NumPlayers = Me.NumPlayers,
                .MaxPlayers = Me.MaxPlayers,
                .Protocol = Me._protocol
            }
        End Function

        Public Overrides Function ToString() As String
            Return Me._rawXml
        End Function

        ''' <summary>
        ''' Reads values from the wrapped player node on each access.
        ''' </summary>
        Public Class PlayerInfo
            Private _player As XmlNode

            Public Sub New(ByVal playerNode As XmlNode)
                Me._player = playerNode
            End Sub

            Public ReadOnly Property Name() As String
                Get
                    If Me._player.Item("name") Is Nothing Then
                        Return String.Empty
                    Else
                        Return Me._player.Item("name").InnerText
                    End If
                End Get
            End Property

            Public ReadOnly Property Score() As Integer
                Get
                    ' A missing score gives 0. Non-numeric text throws from CInt.
                    If Me._player.Item("score") Is Nothing Then
                        Return False
                    Else
                        Return CInt(Me._player.Item("score").InnerText)
                    End If
                End Get
            End Property

            Public ReadOnly Property Ping() As Integer
                Get
                    ' A missing ping gives 0. Non-numeric text throws from CInt.
                    If Me._player.Item("ping") Is Nothing Then
                        Return False
                    Else
                        Return CInt(Me._player.Item("ping").InnerText)
                    End If
                End Get
            End Property
        End Class

        Public Class ServerRule
            Private _name As String
            Private _value As String

            Public Sub New(ByVal name As String, ByVal value As String)
                Me._name = name
                Me._value = value
            End Sub

            Public ReadOnly Property Name() As String
                Get
                    Return Me._name
                End Get
            End Property

            Public ReadOnly Property Value() As String
                Get
                    Return Me._value
                End Get
            End Property
        End Class
    End Class
End Namespace
