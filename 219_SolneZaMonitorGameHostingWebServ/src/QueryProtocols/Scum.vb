' Reads a SCUM server's status through the OpenGSQ Scum protocol, blocking until the task
' completes. It then builds a QStatResultFormat result. Version, password flag and time become
' parameter tags, the map and password slots get a fixed text, and no players are listed. Any
' failure is logged and returns the "10.2" error result.
Imports SolneZa.SDK.Web.Handlers
Imports System.Web
Imports OpenGSQ.Protocols
Imports OpenGSQ.Responses
Imports OpenGSQ.Responses.Scum
Imports System.Threading.Tasks

Namespace QueryProtocols

    Public Class Scum
        Implements SolneZa.GameHosting.SDK.IQueryProtocol

        Public Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String Implements SolneZa.GameHosting.SDK.IQueryProtocol.Query
            Try

                Dim queryClient As New OpenGSQ.Protocols.Scum(ipAddress, queryPort, 5000)
                ' The task is started and waited on synchronously, so the request thread blocks
                ' until the status arrives or an exception ends it. An exception surfaces from
                ' Wait and is caught below.
                Dim fetchTask As Task(Of OpenGSQ.Responses.Scum.Status) = queryClient.GetStatus(Nothing)
                fetchTask.Start()
                fetchTask.Wait()

                Dim gameServerQueryInfo As OpenGSQ.Responses.Scum.Status = fetchTask.Result
                Dim queryResult As String

                Dim name As String = gameServerQueryInfo.Name
                ' Both slots get the same constant text rather than values from the response.
                Dim map As String = "Nemrut"
                Dim password As String = "Nemrut"

                Dim playerCount As Integer = gameServerQueryInfo.NumPlayers
                Dim maxPlayerCount As Integer = gameServerQueryInfo.MaxPlayers

                Dim serverInformationParameters As New List(Of String)
                ' The player list is never filled, so the result always carries an empty player
                ' section.
                Dim playerList As New List(Of String)

                ' Version is converted with Convert.ToString before encoding, so a non-string
                ' value still produces text.
                serverInformationParameters.Add(String.Format("<{0}>{1}</{0}>", "Version", HttpUtility.HtmlEncode(Convert.ToString(gameServerQueryInfo.Version))))
                ' The password flag is lowercased, so a Boolean True is written as "true". It is
                ' not HTML-encoded.
                serverInformationParameters.Add(String.Format("<{0}>{1}</{0}>", "Password", gameServerQueryInfo.Password.ToString.ToLower))
                serverInformationParameters.Add(String.Format("<{0}>{1}</{0}>", "Time", gameServerQueryInfo.Time.ToString))

                ' Player counts come straight from the response, and the four trailing numeric
                ' slots are 0.
                queryResult = Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "200", HttpUtility.HtmlEncode(name), HttpUtility.HtmlEncode(map), HttpUtility.HtmlEncode(password), playerCount, maxPlayerCount, 0, 0, 0, 0, String.Join(String.Empty, serverInformationParameters.ToArray()), String.Join(String.Empty, playerList.ToArray()))
                Return queryResult
            Catch ex As Exception
                ' Failures are logged with full context, and the shared "10.2" result is returned.
                SDK.LogManager.WriteError(ex, queryProtocol, ipAddress, queryPort, rootDirectory, serviceId)
                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "10.2", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
            End Try

        End Function
    End Class
End Namespace
