' Answers a status query for a server of GameType.Murmur through GameServerInfo.GameServer, which
' runs the query and exposes name, counts and a parameter table. Query returns an "offline" result
' when the server does not respond and an "error" result on any exception. For an online server,
' GetOnlineQueryResult chooses the output form. With a positive serviceId it fills the
' ConfigParser XML template, adding each parameter as a rules cvar; otherwise it lists the
' parameters as encoded text inside QStatResultFormat. Results are not cached.
Imports System.Text
Imports System.Web
Imports System.Xml
Imports SolneZa.GameHosting.SDK
Imports SolneZa.Helper
Imports SolneZa.SDK

Namespace QueryProtocols

    Public Class Murmur

        Implements IQueryProtocol

        Public Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String Implements IQueryProtocol.Query

            Try
                Dim gameServer = New GameServerInfo.GameServer(ipAddress, queryPort, GameServerInfo.GameType.Murmur)
                ' QueryServer must run before IsOnline and the other properties are read.
                gameServer.QueryServer()
                If gameServer.IsOnline Then
                    Return GetOnlineQueryResult(gameServer, queryProtocol, ipAddress, queryPort, rootDirectory, serviceId)
                End If
                ' A server that did not answer yields zero counts and an "offline" status rather
                ' than an exception.
                Return Resources.GameAdmin.QStatResultFormat(queryProtocol, ipAddress, queryPort, "offline", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)

            Catch exp As Exception
                LogManager.WriteError(exp)
                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "error", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
            End Try


        End Function

        ''' <summary>
        ''' serviceId decides the format: a positive value gives the XML template, anything else
        ''' gives QStatResultFormat text.
        ''' </summary>
        Private Function GetOnlineQueryResult(ByVal gameServer As GameServerInfo.GameServer, ByVal queryProtocol As String, ByVal ipAddress As String, ByVal queryPort As Integer, ByVal rootDirectory As String, ByVal serviceId As Integer) As String
            Dim configDoc = New XmlDocument
            If serviceId > 0 Then
                ' Load data from config
                Dim configParser = New ConfigParser
                ' The template must hold query_result/server with numplayers, maxplayers and
                ' rules, or a NullReferenceException reaches the catch in Query.
                configDoc.LoadXml(configParser.Query(queryProtocol, ipAddress, queryPort, rootDirectory, serviceId))

                Dim serverNode = configDoc.SelectSingleNode("query_result/server")
                serverNode.Attributes("protocol").Value = queryProtocol
                serverNode("numplayers").InnerText = gameServer.NumPlayers
                serverNode("maxplayers").InnerText = gameServer.MaxPlayers

                Dim rulesNode = serverNode.SelectSingleNode("rules")

                ' Each parameter is appended as a new cvar, even when the template already holds
                ' one with that name.
                For Each item As DictionaryEntry In gameServer.Parameters
                    Dim cvarNode = configDoc.CreateNode(XmlNodeType.Element, "cvar", String.Empty)
                    Dim nameAttr = configDoc.CreateAttribute("name")
                    nameAttr.Value = item.Key
                    cvarNode.Attributes.Append(nameAttr)
                    cvarNode.InnerText = item.Value
                    rulesNode.AppendChild(cvarNode)
                Next

                ' Convert the xml document to a string
                Dim sb = New StringBuilder
                ' Close flushes the writer into sb before the text is read.
                Dim xw = XmlWriter.Create(sb)
                configDoc.WriteTo(xw)
                xw.Close()

                Return sb.ToString
            End If
            Dim playersContent = String.Empty
            Dim defaultContent = String.Empty
            ' Keys and values are HTML-encoded because each "key: value" pair is joined with a
            ' line-break tag into markup.
            For Each item As DictionaryEntry In gameServer.Parameters
                defaultContent &= String.Format("{0}: {1}<br />", HttpUtility.HtmlEncode(item.Key), HttpUtility.HtmlEncode(item.Value))
            Next
            ' The server name fills the hostname slot, and the players section is passed as an
            ' empty string.
            Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "online", HttpUtility.HtmlEncode(gameServer.Name), String.Empty, String.Empty, gameServer.NumPlayers, gameServer.MaxPlayers, 0, 0, 0, 0, defaultContent, playersContent)
        End Function


    End Class

End Namespace
