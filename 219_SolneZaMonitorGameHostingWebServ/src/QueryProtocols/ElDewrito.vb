Imports System.Web
Imports SolneZa.Monitor.GameHosting.WebServices.Resources

Namespace QueryProtocols
    Public Class ElDewrito


        Implements SolneZa.GameHosting.SDK.IQueryProtocol

        ''' <summary>
        ''' There is no Try here, so a failed download, bad JSON or failed cast reaches the caller
        ''' instead of producing an offline result.
        ''' </summary>
        Public Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String Implements SolneZa.GameHosting.SDK.IQueryProtocol.Query

            Dim queryUrl As String = String.Format("http://{0}:{1}/api/v1/info", ipAddress, queryPort)
            Dim wc As New SolneZa.SDK.Misc.WebClient
            Dim toDownload As String = wc.DownloadData(queryUrl)

            Dim javascriptSolneZa As New System.Web.Script.Serialization.JavaScriptSerializer

            Dim ServerName As String = String.Empty
            Dim Description As String = String.Empty
            Dim currentPlayers As Integer = 0
            Dim maxPlayers As Integer = 0
            Dim playerList As New System.Collections.Generic.List(Of String)
            Dim playtime As New System.Collections.Generic.List(Of String)

            ' The response must be a top-level JSON object, which deserializes to a string-keyed
            ' dictionary.
            Dim javascriptResponse As Dictionary(Of String, Object) = javascriptSolneZa.DeserializeObject(toDownload)

            Dim i As Integer
            Dim key As String
            For Each key In javascriptResponse.Keys

                ' Keys are matched case-insensitively by lower-casing them.
                Select Case key.ToLower
                    Case "name"
                        ' Name and description are encoded on assignment because they are passed
                        ' straight into the result.
                        ServerName = HttpUtility.HtmlEncode(CStr(javascriptResponse.Item(key)))
                        Continue For
                    Case "description"
                        Description = HttpUtility.HtmlEncode(CStr(javascriptResponse.Item(key)))
                        Continue For
                    Case "numplayers"
                        currentPlayers = CInt(javascriptResponse.Item(key))
                        Continue For
                    Case "maxplayers"
                        maxPlayers = CInt(javascriptResponse.Item(key))
                        Continue For
                    Case "players"
                        ' The players value must be a JSON array; each element must be an object
                        ' with "name" and "timeConnected", where the name is encoded and
                        ' timeConnected is formatted unchanged into the PlayerTimeAndPing
                        ' resource.
                        Dim players() As Object = javascriptResponse.Item(key)
                        For i = 0 To players.Length - 1
                            Dim Player As Dictionary(Of String, Object) = CType(players(i), Dictionary(Of String, Object))
                            playtime.Add(String.Format(My.Resources.PlayerTimeAndPing, _
                                                       HttpUtility.HtmlEncode(CStr(Player.Item("name"))), _
                                                       Player.Item("timeConnected")))
                        Next


                        ' Players feed only the playtime list and are never added as a generic
                        ' element.
                        Continue For
                End Select

                ' Other keys become <key>value</key> entries, both encoded, with CR/LF pairs
                ' removed.
                playerList.Add(String.Format("<{0}>{1}</{0}>", System.Web.HttpUtility.HtmlEncode(key), System.Web.HttpUtility.HtmlEncode(javascriptResponse.Item(key).ToString.Replace(vbNewLine, String.Empty))))
            Next

            ' This success path always reports the server as online.
            Return Resources.GameAdmin.QStatResultFormat(System.Web.HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, My.Resources.OnlineStatusOnline, ServerName, [String].Empty, Description, currentPlayers, maxPlayers, 0, 0, 0, 0, String.Join(String.Empty, playerList.ToArray()), String.Join(String.Empty, playtime.ToArray()))
        End Function
    End Class
End Namespace
