' Queries a game server over TCP, treats its whole reply as XML and turns that reply into a status
' string through Resources.GameAdmin.QStatResultFormat. A connection or read failure gives an
' "Offline" result without logging. A reply without a queryresponse root, or any later failure, is
' logged and gives "Error". Otherwise the result is "Online", with values taken from the root's
' child elements.
Imports System.Xml
Imports SolneZa.GameHosting.SDK
Imports System.Web

Namespace QueryProtocols
    Public Class WarBand
        Implements IQueryProtocol


        Public Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String Implements IQueryProtocol.Query
            Try
                Dim xmlString As String = String.Empty
                Dim xmlData As String = String.Empty
                Dim tcpClient As New SDK.Misc.TCPClient
                Try
                    tcpClient.Connect(ipAddress, queryPort)
                    ' The read timeout is set only after Connect succeeds, so it covers ReadToEnd
                    ' and not the connection attempt.
                    tcpClient.ReadTimeout = 6000
                    xmlString = tcpClient.ReadToEnd()
                    tcpClient.Close()
                Catch
                    tcpClient.Close()
                    Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "Offline", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
                End Try
                Dim xmlDocument As New XmlDocument
                ' With no resolver, LoadXml does not fetch external DTDs or entities named in the
                ' server's reply.
                xmlDocument.XmlResolver = Nothing
                xmlDocument.LoadXml(xmlString)
                Dim rootNode As XmlNode = xmlDocument.SelectSingleNode("queryresponse")
                If (rootNode Is Nothing) Then
                    ' The outer Catch takes this exception, logs it and returns the "Error"
                    ' result.
                    Throw New Exception("Count not query server!  Please try again or notify SolneZa Support")
                End If
                Dim xmlData2 As String = String.Empty
                Dim hostname As String = String.Empty
                Dim gametype As String = String.Empty
                Dim mapname As String = String.Empty
                Dim currentPlayers As Integer = 0
                Dim maxPlayers As Integer = 0
                For Each node As XmlNode In rootNode.ChildNodes
                    ' Every child is listed here, including unmatched ones, with name and text
                    ' HTML-encoded; for example, <map>X</map> adds "map: X<br />".
                    xmlData += String.Format("{0}: {1}<br />", HttpUtility.HtmlEncode(node.Name), HttpUtility.HtmlEncode(node.InnerText))
                    Select Case node.Name
                        Case "name"
                            hostname = node.InnerText
                        Case "gametype"
                            gametype = node.InnerText
                        Case "map"
                            mapname = node.InnerText
                        Case "nbot"
                            ' The nbot value is used as the current player count. CInt throws on
                            ' non-numeric text, which ends in "Error". A repeated element
                            ' overwrites the earlier value.
                            currentPlayers = CInt(node.InnerText)
                        Case "maxclients"
                            maxPlayers = CInt(node.InnerText)
                        Case Else
                    End Select
                Next
                ' Max players is passed before current players.
                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "Online", HttpUtility.HtmlEncode(hostname), HttpUtility.HtmlEncode(gametype), HttpUtility.HtmlEncode(mapname), maxPlayers, currentPlayers, 0, 0, 0, 0, xmlData, xmlData2)
            Catch ex As Exception
                SolneZa.SDK.LogManager.WriteError(ex)
                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "Error", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
            End Try
        End Function

    End Class
End Namespace
