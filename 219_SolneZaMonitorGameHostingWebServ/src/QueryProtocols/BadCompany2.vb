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
    ''' Queries through the BadCompany2 game type but produces the qstat-style result that the
    ''' shared parser expects.
    ''' </summary>
    Public Class BadCompany2
        Implements IQueryProtocol

        ''' <summary>
        ''' Only ipAddress and queryPort pick the server, and rootDirectory and serviceId are never
        ''' read. Every path returns a formatted result string, and errors are logged rather than
        ''' thrown to the caller.
        ''' </summary>
        Public Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String Implements IQueryProtocol.Query
            Try
                ' The game type is always BadCompany2, whatever queryProtocol holds.
                Dim queryServer As New SolneZa.Helper.GameServerInfo.GameServer(ipAddress, queryPort, SolneZa.Helper.GameServerInfo.GameType.BadCompany2)
                ' QueryServer is called before IsOnline, Parameters or Players is read.
                queryServer.QueryServer()
                ' An offline server returns a DOWN result with zero counts rather than an
                ' exception.
                If queryServer.IsOnline = False Then
                    ' The game type name is still filled in here, while the failure path below
                    ' puts "NO RESPONSE" in that position instead.
                    Return Resources.GameAdmin.QStatResultFormat("DOWN", ipAddress, queryPort, GameServer.GameTypeString(SolneZa.Helper.GameServerInfo.GameType.BadCompany2), String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
                End If
                ' Both strings start empty, so a server with no parameters or no players gives an
                ' empty section rather than a missing one.
                Dim parametersString As String = String.Empty
                Dim playersString As String = String.Empty
                For Each de As DictionaryEntry In queryServer.Parameters
                    ' Keys, values and player names are HTML-encoded because they go into XML
                    ' attribute values.
                    parametersString &= String.Format("<cvar name=""{0}"" value=""{1}"" />", HttpUtility.HtmlEncode(CStr(de.Key)), HttpUtility.HtmlEncode(CStr(de.Value)))
                Next
                For Each player As SolneZa.Helper.GameServerInfo.Player In queryServer.Players
                    ' Only the name is encoded, and score and ping are written as they are.
                    playersString &= String.Format("<player name=""{0}"" score=""{1}"" ping=""{2}"" />", HttpUtility.HtmlEncode(player.Name), player.Score, player.Ping)
                Next
                ' The protocol name is echoed back encoded as the status field, and the game
                ' directory is looked up by the "gamedir" key in Parameters.
                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, GameServer.GameTypeString(SolneZa.Helper.GameServerInfo.GameType.BadCompany2), HttpUtility.HtmlEncode(queryServer.Name), HttpUtility.HtmlEncode(queryServer.Parameters.Item("gamedir")), HttpUtility.HtmlEncode(queryServer.Map), queryServer.NumPlayers, queryServer.MaxPlayers, 0, 0, 0, 0, parametersString, playersString)
            Catch ex As Exception
                ' The exception is logged first, and then a result in the same format is still
                ' returned.
                LogManager.WriteError(ex)
                ' Name, directory and map are empty and all counts are zero, so callers can parse
                ' this result like any other.
                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "NO RESPONSE", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
            End Try
        End Function

    End Class

End Namespace
