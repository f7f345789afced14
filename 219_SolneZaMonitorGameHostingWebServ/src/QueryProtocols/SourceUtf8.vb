' Queries a Source engine server through the GameServerInfo helper and formats the outcome with
' QStatResultFormat. QueryServer runs first. An offline server returns status "6", and otherwise
' every rule and player is encoded into tag strings for a "200" result. Exceptions are logged and
' produce "10.2".
Imports SolneZa.SDK.Web.Handlers
Imports System.Collections
Imports System.Web

Namespace QueryProtocols

    Public Class SourceUtf8
        Implements SolneZa.GameHosting.SDK.IQueryProtocol

        Public Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String Implements SolneZa.GameHosting.SDK.IQueryProtocol.Query
            Dim queryResult As String
            Try
                ' The helper must be queried before IsOnline, Parameters or Players hold data.
                Dim gameServerQueryInfo As New SolneZa.Helper.GameServerInfo.GameServer(ipAddress, queryPort, SolneZa.Helper.GameServerInfo.GameType.Source)
                gameServerQueryInfo.QueryServer()

                If Not gameServerQueryInfo.IsOnline Then
                    ' Offline servers get status "6" with empty fields and zero counts.
                    queryResult = Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "6", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
                    Return queryResult
                End If

                Dim serverInformationParameters As String = String.Empty
                Dim playerList As String = String.Empty

                ' Rules are appended in the helper's enumeration order. Each key and value is
                ' HTML-encoded, so characters like "<" cannot break the tag markup.
                For Each serverData As DictionaryEntry In gameServerQueryInfo.Parameters
                    serverInformationParameters += String.Format("<{0}>{1}</{0}>", HttpUtility.HtmlEncode(CStr(serverData.Key)), HttpUtility.HtmlEncode(CStr(serverData.Value)))
                Next

                For Each player As SolneZa.Helper.GameServerInfo.Player In gameServerQueryInfo.Players
                    ' Each player becomes <p><n>name</n><t>ping</t><s>score</s></p>, and only the
                    ' name is encoded.
                    playerList += String.Format("<p><n>{0}</n><t>{1}</t><s>{2}</s></p>", HttpUtility.HtmlEncode(player.Name), player.Ping, player.Score)
                Next

                ' The gamemode rule goes in the map position and Map goes in the password position
                ' of the format call.
                queryResult = Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "200", HttpUtility.HtmlEncode(gameServerQueryInfo.Name), HttpUtility.HtmlEncode(gameServerQueryInfo.Parameters("gamemode")), HttpUtility.HtmlEncode(gameServerQueryInfo.Map), gameServerQueryInfo.NumPlayers, gameServerQueryInfo.MaxPlayers, 0, 0, 0, 0, serverInformationParameters, playerList)
                Return queryResult
            Catch ex As Exception
                ' Only the exception is logged, and the method falls through to return the error
                ' result.
                SDK.LogManager.WriteError(ex)
                queryResult = Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "10.2", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
            End Try
            Return queryResult
        End Function
    End Class
End Namespace
