' Queries an Arma 3 server directly and renders the answer through a resource format string into
' the same qstat-style text the external tool path produces. Server parameters become cvar
' elements and players become player elements, with text HTML-encoded. An offline server yields a
' DOWN record, and any exception is logged and turned into a NO RESPONSE record instead of being
' thrown.
Imports System.Net
Imports System.Web
Imports System.Web.Services
Imports SolneZa.Helper.GameServerInfo
Imports SolneZa.GameHosting.SDK
Imports SolneZa.GameHosting.SDK.GameMonitor
Imports SolneZa.SDK
Imports SolneZa.SDK.Remote
Namespace QueryProtocols

    ''' <summary>
    ''' GameAdmin creates this class through Activator.CreateInstance for QueryProtocols rows of
    ''' type 0, so it needs a public parameterless constructor.
    ''' </summary>
    Public Class Arma3
        Implements IQueryProtocol

        Public Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String Implements IQueryProtocol.Query
            Try
                Dim queryServer As New SolneZa.Helper.GameServerInfo.GameServer(ipAddress, queryPort, SolneZa.Helper.GameServerInfo.GameType.Arma3)
                queryServer.QueryServer()
                If queryServer.IsOnline = False Then
                    Return Resources.GameAdmin.QStatResultFormat("DOWN", ipAddress, queryPort, "Arma3", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
                End If
                Dim parametersString As String = String.Empty
                Dim playersString As String = String.Empty
                For Each de As DictionaryEntry In queryServer.Parameters
                    ' Keys and values are HTML-encoded because they are placed inside attribute
                    ' values.
                    parametersString &= String.Format("<cvar name=""{0}"" value=""{1}"" />", HttpUtility.HtmlEncode(CStr(de.Key)), HttpUtility.HtmlEncode(CStr(de.Value)))
                Next
                For Each player As SolneZa.Helper.GameServerInfo.Player In queryServer.Players
                    playersString &= String.Format("<player name=""{0}"" score=""{1}"" ping=""{2}"" />", HttpUtility.HtmlEncode(player.Name), player.Score, player.Ping)
                Next
                ' The game directory field comes from the gamedir parameter, and the four numeric
                ' fields after the player counts are passed as 0.
                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, GameServer.GameTypeString(SolneZa.Helper.GameServerInfo.GameType.Arma3), HttpUtility.HtmlEncode(queryServer.Name), HttpUtility.HtmlEncode(queryServer.Parameters.Item("gamedir")), HttpUtility.HtmlEncode(queryServer.Map), queryServer.NumPlayers, queryServer.MaxPlayers, 0, 0, 0, 0, parametersString, playersString)
            Catch ex As Exception
                LogManager.WriteError(ex)
                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "NO RESPONSE", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
            End Try
        End Function

    End Class

End Namespace
