' Answers a status query for a stored service in several steps. It reads the REST port from the
' service's command line and the admin password from the settings file under the service root. It
' then calls the server's info, metrics and players HTTP endpoints with credentials for user
' admin. The three JSON replies are merged into one query_result XML string built by
' String.Format: counts and server name from the dictionaries, every metrics entry as encoded text
' in rules, and one player element per player. Only a positive serviceId is accepted, and failures
' are logged and rethrown rather than turned into an error result.
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Web
Imports Newtonsoft.Json
Imports SolneZa.GameHosting.SDK
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK

Namespace QueryProtocols
    Public Class PalWorld
        Implements IQueryProtocol

        ''' <summary>
        ''' NameKey and MaxPlayersKey are looked up in the metrics reply, while NumPlayersKey is
        ''' looked up in the info reply.
        ''' </summary>
        Public ReadOnly Property NameKey As String = "servername"
        Public ReadOnly Property MaxPlayersKey As String = "maxplayernum"
        Public ReadOnly Property NumPlayersKey As String = "playernum"

        ''' <summary>
        ''' Shape of one entry in the players JSON; Json.NET maps properties by name, and only Name,
        ''' Ping and Level are used below.
        ''' </summary>
        Public Class PalworldPlayer

            Public Property Name As String
            Public Property PlayerID As String
            Public Property UserID As String
            Public Property IP As String
            Public Property Ping As Double
            Public Property Location_X As Double
            Public Property Location_Y As Double
            Public Property Level As Double

        End Class

        ''' <summary>
        ''' Root of the players reply; if the reply has no players array, Players stays Nothing and
        ''' the loop below throws.
        ''' </summary>
        Public Class PalworldPlayers
            Public Property Players As List(Of PalworldPlayer)
        End Class

        Public Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String Implements IQueryProtocol.Query

            Try
                ' The port and password both come from the stored service, so a query without a
                ' service id cannot proceed.
                If serviceId <= 0 Then Throw New Exception("invalid_serviceid")

                Dim s As New Service(serviceId)

                ' Matches the first "-port=N" in the arguments, e.g. "-port=9000 -players=16"
                ' gives 9000; with no match RestPort is 0, and a number too large for Integer
                ' makes Parse throw.
                Dim portMatch As String = "\-port=([0-9]+)"
                Dim rconPortMatch As Match = Regex.Match(s.CommandLineArguments, portMatch)
                Dim RestPort As Integer = If(rconPortMatch.Success, Integer.Parse(rconPortMatch.Groups(1).Value), 0)

                If RestPort <= 0 Then Throw New Exception("invalid_palworld_port")

                ' The settings folder is WindowsServer on Win32NT and LinuxServer otherwise; a
                ' missing file throws.
                Dim palSettingsString As String = File.ReadAllText(
                        Path.Combine(
                            s.RootDirectory,
                            "Pal",
                            "Saved",
                            "Config",
                            IIf(Environment.OSVersion.Platform = PlatformID.Win32NT, "WindowsServer", "LinuxServer").ToString(),
                            "PalWorldSettings.ini"))

                ' The non-greedy capture takes the text between the quotes after AdminPassword=,
                ' stopping at the first closing quote.
                Dim palSettingsMach As String = "AdminPassword=""(.*?)"""

                Dim palSettingsKey As Match = Regex.Match(palSettingsString, palSettingsMach)
                Dim palSettings As String = If(palSettingsKey.Success, palSettingsKey.Groups(1).Value, String.Empty)

                If String.IsNullOrEmpty(palSettings) Then Throw New Exception("no_rcon_password")

                ' The HTTP calls use the service's stored address, not the ipAddress argument;
                ' s.IpAddress also fills the address attribute of the result.
                Dim ipAddressValue As String = s.IpAddress

                Dim infoEndpoint As String = String.Format("http://{0}:{1}/v1/api/info", ipAddressValue, RestPort)
                Dim metricsEndpoint As String = String.Format("http://{0}:{1}/v1/api/metrics", ipAddressValue, RestPort)
                Dim playersEndpoint As String = String.Format("http://{0}:{1}/v1/api/players", ipAddressValue, RestPort)


                Dim JInfos As String
                ' Each endpoint gets its own WebClient; DownloadString throws on a failed request,
                ' which ends the query.
                Using client As New WebClient()
                    client.Credentials = New NetworkCredential("admin", palSettings)
                    JInfos = client.DownloadString(infoEndpoint)
                End Using


                Dim JMetric As String
                Using client As New WebClient()
                    client.Credentials = New NetworkCredential("admin", palSettings)
                    JMetric = client.DownloadString(metricsEndpoint)
                End Using

                Dim JPlayers As String
                Using client As New WebClient()
                    client.Credentials = New NetworkCredential("admin", palSettings)
                    JPlayers = client.DownloadString(playersEndpoint)
                End Using

                ' Metrics and info are read as flat dictionaries whose values are Json.NET
                ' objects, so ToString is applied before parsing.
                Dim metric = JsonConvert.DeserializeObject(Of Dictionary(Of String, Object))(JMetric)
                Dim infos = JsonConvert.DeserializeObject(Of Dictionary(Of String, Object))(JInfos)
                Dim players = JsonConvert.DeserializeObject(Of PalworldPlayers)(JPlayers)

                ' Slot {0} is the address, {3} hostname, {4} protocol, {5} response time, {6} and
                ' {7} the counts, {8} rules, {9} players and {10} timestamp; %port% and %port2%
                ' are left as literal text.
                Dim resultHtml As String = "<query_result><query protocol=""{4}"" timestamp=""{10}"" responsetime=""{5}"" /><server hostname=""{3}"" address=""{0}"" port=""%port%"" port2=""%port2%"" gamename="""" version=""0.1.5.0"" workshopids=""0"" gamemode=""""><numplayers>{6}</numplayers><maxplayers>{7}</maxplayers><players>{9}</players><rules>{8}</rules></server></query_result>"
                Dim status As String = "online"


                Dim ServerNameValue As String = String.Empty

                If metric.ContainsKey(NameKey) Then
                    ServerNameValue = metric(NameKey).ToString()
                End If

                Dim MaxPlayers As Integer
                If metric.ContainsKey(MaxPlayersKey) Then
                    ' MaxPlayers stays 0 when the key is absent; a non-integer value throws.
                    MaxPlayers = Integer.Parse(metric(MaxPlayersKey).ToString())
                End If
                Dim rules = String.Empty
                ' Every metrics entry is added to rules as encoded "key: value" text ending in a
                ' line-break tag, including the entries already read above.
                For Each key In metric.Keys
                    rules &= String.Format("{0}: {1}<br />", HttpUtility.HtmlEncode(key), HttpUtility.HtmlEncode(metric(key).ToString()))
                Next

                Dim NumPlayers As Integer
                If infos.ContainsKey(NumPlayersKey) Then
                    ' The player count comes from info, not metrics, and stays 0 when the key is
                    ' missing.
                    NumPlayers = Integer.Parse(infos(NumPlayersKey).ToString())
                End If
                Dim players_information = String.Empty

                For Each player In players.Players
                    ' The name is encoded; Ping and Level are formatted with the current culture,
                    ' and Level fills the kdr element.
                    players_information &= String.Format("<player><name>{0}</name><ping>{1}</ping><kdr>{2}</kdr></player>", HttpUtility.HtmlEncode(player.Name), player.Ping, player.Level)
                Next

                ' The response time is written as "0" and the timestamp as "1".
                Return String.Format(resultHtml, s.IpAddress, queryPort, status, HttpUtility.HtmlEncode(ServerNameValue), queryProtocol, "0", NumPlayers, MaxPlayers, rules, players_information, "1")
            Catch exp As Exception
                ' The message carries only the service id; the original exception is attached as
                ' the inner exception, and it is then rethrown to the caller.
                LogManager.WriteError(New Exception(String.Format("query_failed_paleworld_{0}", serviceId, exp.ToString()), exp))
                Throw exp
            End Try

        End Function

    End Class
End Namespace
