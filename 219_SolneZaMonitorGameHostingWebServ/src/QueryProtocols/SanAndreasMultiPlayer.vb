' Queries a San Andreas Multiplayer server through the GameServerInfo helper and formats the reply
' with QStatResultFormat. An offline server yields status "6", a successful query "200", and any
' exception "10.2" after logging. Server rules become encoded tags, and players become <p>
' entries.
Imports SolneZa.SDK.Web.Handlers
Imports System.Collections
Imports System.Web

Namespace QueryProtocols

    Public Class SanAndreasMultiPlayer
        Implements SolneZa.GameHosting.SDK.IQueryProtocol

        Public Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String Implements SolneZa.GameHosting.SDK.IQueryProtocol.Query
            Dim queryResult As String
            Try
                ' The helper is bound to the endpoint and game type, and QueryServer must run
                ' before IsOnline or any data property is read.
                Dim gameServerQueryInfo As New SolneZa.Helper.GameServerInfo.GameServer(ipAddress, queryPort, SolneZa.Helper.GameServerInfo.GameType.SanAndreasMP)
                gameServerQueryInfo.QueryServer()

                If Not gameServerQueryInfo.IsOnline Then
                    ' Offline is reported as status "6" with empty text and zero counts, and the
                    ' method returns early.
                    queryResult = Resources.GameAdmin.QStatResultFormat(queryProtocol, ipAddress, queryPort, "6", "", "", "", 0, 0, 0, 0, 0, 0, "", "")
                    Return queryResult
                End If

                Dim serverInformationParameters As String = String.Empty
                Dim playerList As String = String.Empty

                ' Each rule key and value is encoded and wrapped as <key>value</key>, for example
                ' <gamemode>x</gamemode>.
                For Each serverData As DictionaryEntry In gameServerQueryInfo.Parameters
                    serverInformationParameters += String.Format("<{0}>{1}</{0}>", System.Web.HttpUtility.HtmlEncode(CStr(serverData.Key)), System.Web.HttpUtility.HtmlEncode(CStr(serverData.Value)))
                Next

                For Each player As SolneZa.Helper.GameServerInfo.Player In gameServerQueryInfo.Players
                    ' Name is encoded, while ping and score are written as numbers.
                    playerList += String.Format("<p><n>{0}</n><t>{1}</t><s>{2}</s></p>", System.Web.HttpUtility.HtmlEncode(player.Name), player.Ping, player.Score)
                Next

                ' The gamemode rule fills the slot that RisingWorld uses for the map, and Map
                ' fills the slot it uses for the password. Indexing Parameters with a missing key
                ' may throw, which leads to the error result.
                queryResult = Resources.GameAdmin.QStatResultFormat(System.Web.HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "200", System.Web.HttpUtility.HtmlEncode(gameServerQueryInfo.Name), System.Web.HttpUtility.HtmlEncode(gameServerQueryInfo.Parameters("gamemode")), System.Web.HttpUtility.HtmlEncode(gameServerQueryInfo.Map), gameServerQueryInfo.NumPlayers, gameServerQueryInfo.MaxPlayers, 0, 0, 0, 0, serverInformationParameters, playerList)
            Catch ex As Exception
                ' Only the exception is logged here, without endpoint details.
                SDK.LogManager.WriteError(ex)
                queryResult = Resources.GameAdmin.QStatResultFormat(System.Web.HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "10.2", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
            End Try
            Return queryResult
        End Function
    End Class
End Namespace
