Imports System.Web
Imports SolneZa.Monitor.GameHosting.WebServices.Resources

Namespace QueryProtocols
    Public Class EcoGlobalSurvival
        Implements SolneZa.GameHosting.SDK.IQueryProtocol

        Public Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String Implements SolneZa.GameHosting.SDK.IQueryProtocol.Query
            Try
                Dim currentPlayers As Integer = 0
                Dim maxPlayers As Integer = 0
                Dim playerList As New System.Collections.Generic.List(Of String)
                ' Nothing is added to playtime in this method, so it joins to an empty string in
                ' the result.
                Dim playtime As Collections.Generic.List(Of String) = New Collections.Generic.List(Of String)()

                Dim queryUrl As String = String.Format("http://{0}:{1}/api/info", ipAddress, queryPort)
                Dim wc As New SolneZa.SDK.Misc.WebClient
                Dim response As String = String.Empty
                ' If the query port fails, the same path is retried on the service's game port
                ' when serviceId is positive; a failed retry throws to the outer catch, and with
                ' no serviceId the response stays empty.
                Try
                    response = wc.DownloadData(queryUrl)
                Catch
                    'the eco server, still is based on querying the game port.. even though it shouldn't be....

                    If serviceId > 0 Then
                        Dim serverGame As New SolneZa.GameHosting.SDK.Objects.Service(serviceId)
                        queryUrl = String.Format("http://{0}:{1}/api/info", ipAddress, serverGame.GamePort)
                        response = wc.DownloadData(queryUrl)
                    End If


                End Try

                Dim javascriptSolneZa As New System.Web.Script.Serialization.JavaScriptSerializer
                Dim returnValue As String = String.Empty
                ' A top-level JSON object deserializes to Dictionary(Of String, Object); any other
                ' shape fails the conversion and ends in the offline result.
                Dim javascriptResponse As Dictionary(Of String, Object) = javascriptSolneZa.DeserializeObject(response)

                Dim key As String
                For Each key In javascriptResponse.Keys

                    ' Keys are compared in lower case, so "PlayerCount" and "playercount" both
                    ' match.
                    Select Case key.ToLower
                        Case "description"
                            ' The description is wrapped in a root element before parsing; if it
                            ' contains a link, the first link's text becomes the server name,
                            ' otherwise the raw description is used.
                            Dim Parser As New CleverComponents.InetSuite.HtmlParser
                            returnValue = javascriptResponse.Item(key)

                            'parse the html out of the variable.
                            Parser.Parse(String.Format("<root>{0}</root>", returnValue))

                            If Parser.Links.Count > 0 Then
                                returnValue = Parser.Links.Item(0).LinkText
                            End If

                            ' The full description, not the link text, is also kept as an encoded
                            ' <description> entry with CR/LF pairs removed.
                            playerList.Add(String.Format("<{0}>{1}</{0}>", System.Web.HttpUtility.HtmlEncode(key), System.Web.HttpUtility.HtmlEncode(javascriptResponse.Item(key).ToString.Replace(vbNewLine, String.Empty))))
                            ' Skipping to the next key stops the generic add below from recording
                            ' the description a second time.
                            Continue For
                        Case "playercount"
                            ' CInt throws on a non-numeric value, which leads to the offline
                            ' result.
                            currentPlayers = CInt(javascriptResponse.Item(key))
                            Continue For
                        Case "maxplayers"
                            maxPlayers = CInt(javascriptResponse.Item(key))
                            Continue For
                    End Select


                    ' Every other key becomes an element with key and value both HTML-encoded; for
                    ' example, key "uptime" with value 120 gives <uptime>120</uptime>.
                    playerList.Add(String.Format("<{0}>{1}</{0}>", System.Web.HttpUtility.HtmlEncode(key), System.Web.HttpUtility.HtmlEncode(javascriptResponse.Item(key).ToString.Replace(vbNewLine, String.Empty))))
                Next

                ' The server name is encoded here, because the parsing above leaves returnValue
                ' unencoded.
                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, My.Resources.OnlineStatusOnline, HttpUtility.HtmlEncode(returnValue), [String].Empty, [String].Empty, currentPlayers, maxPlayers, 0, 0, 0, 0, String.Join(String.Empty, playerList.ToArray()), String.Join(String.Empty, playtime.ToArray()))

            Catch ex As Exception
                ' The log entry carries all call arguments so a failing server can be identified.
                SolneZa.SDK.LogManager.WriteError(ex, queryProtocol, ipAddress, queryPort, rootDirectory, serviceId)

                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, My.Resources.OnlineStatusOffline, [String].Empty, [String].Empty, [String].Empty, 0, 0, 0, 0, 0, 0, [String].Empty, [String].Empty)
            End Try
        End Function
    End Class
End Namespace
