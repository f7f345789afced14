' Web service for game-server administration. It sends RCON commands to a hosted service, queries
' server status, registers servers with the GameTracker listing service and reads a Minecraft
' jar's version. Most methods open a per-thread database connection on entry, load the Service and
' Game records, and release the connection in Finally. Status queries go from the serviceId
' overload to the direct overload. The direct overload looks the protocol up in a QueryProtocols
' table cached once per process, then either runs an IQueryProtocol class or the qstat tool, and
' returns the text as UTF-8 bytes. Failures are logged and rethrown wrapped in RemoteException.
Imports System.Net
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml
Imports SolneZa.Monitor.GameHosting.WebServices.QueryProtocols
Imports SolneZa.GameHosting.SDK
Imports SolneZa.GameHosting.SDK.GameMonitor
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Remote
Imports SolneZa.SDK.Remote.WebServices
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Web.References.FileSystem
Imports System.IO
Imports System.Text.RegularExpressions
Imports SolneZa.SDK.Web.References
Imports System.Text.Json
Imports System.Net.Http
Imports System.Text
Imports Newtonsoft.Json
<WebService(Namespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin")>
Public Class GameAdmin
    Inherits Remote.WebServiceBase
    ''' <summary>
    ''' Cached QueryProtocols rows shared by all instances. The first constructor call fills it, and
    ''' GetQueryResultDirect reads it through Rows.Find.
    ''' </summary>
    Private Shared queryProtocolTable As Data.DataTable

    Sub New()
        ' Locking on the type means concurrent first requests load the table once, and the check
        ' inside the lock skips reloading after that.
        SyncLock GetType(GameAdmin)
            If queryProtocolTable Is Nothing Then
                Dim table As Data.DataTable = DatabaseManager.CreateDatabaseManager.TableSelect(New SolneZa.Interfaces.Database.TableList("QueryProtocols"), New Interfaces.Database.WhereList)
                ' Making Name the primary key is what lets Rows.Find look up a protocol by its
                ' name string.
                table.PrimaryKey = {table.Columns("Name")}
                ' The shared field is assigned only after the key is set, so it holds the table
                ' only once it is ready for lookups.
                queryProtocolTable = table
            End If
        End SyncLock
    End Sub

    <WebMethod()>
    Public Function ExecuteRConCommand(serviceId As Integer, password As String, command As String) As String
        ' Records what CreateDatabaseManagerForThread returned. Finally disconnects only when this
        ' is True, which lets nested calls such as GetQueryWebResult into GetQueryResult share one
        ' lease.
        Dim hasConnectionLease As Boolean = False
        Try
            hasConnectionLease = DatabaseManager.CreateDatabaseManagerForThread()
            Dim service As New Service(serviceId)
            Dim game As New Game(service.GameId)

            ' RConProtocol picks the path. Disabled returns Nothing, STV writes to the service
            ' console through the service manager, and any other value goes through an rcon
            ' client.
            Select Case game.RConProtocol
                Case RCONGameType.Disabled
                    Return Nothing
                ' STV commands are written to the console of the service on its host, so there is
                ' no reply text and an empty string is returned.
                Case Helper.GameServerInfo.GameType.STV
                    SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(service.ServerId).ServiceManagerService.WriteConsoleCommand(serviceId, command)
                    Return String.Empty
                Case Else
                    Dim rcon As New SolneZa.GameHosting.SDK.rconClient
                    rcon.GameType = game.RConProtocol
                    rcon.Server = service.IPAddress
                    rcon.Port = service.RConPort

                    ' A Send result of -1 counts as failure and is reported as Nothing, which
                    ' keeps it distinct from the empty string used for no reply.
                    If rcon.Send(game, service, password, command, False) = -1 Then
                        Return Nothing
                    End If

                    rcon.ReadResponse()
                    ' An empty string here means the send worked but no reply arrived, as opposed
                    ' to Nothing for disabled or failed sends.
                    If (rcon.ResposeText Is Nothing) Then
                        Return String.Empty
                    End If
                    ' Null characters are stripped from the reply before it is returned as text.
                    Return rcon.ResposeText.Replace(vbNullChar, String.Empty)
            End Select

        Catch ex As Exception
            ' Failures are logged with the service id and rethrown as RemoteException for the
            ' remote caller.
            LogManager.WriteError(ex, serviceId)
            Throw New Remote.RemoteException(ex)
        Finally
            If hasConnectionLease Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Function

    <WebMethod()>
    Public Function GetQueryResult(serviceId As Integer) As Byte()
        Dim hasConnectionLease As Boolean = False
        Try
            hasConnectionLease = DatabaseManager.CreateDatabaseManagerForThread()
            Dim service As New Service(serviceId)
            Dim game As New Game(service.GameId)
            ' A game with no query protocol has nothing to query. Returning Nothing lets
            ' GetQueryWebResult return Nothing too.
            If String.IsNullOrEmpty(game.QueryProtocol) Then Return Nothing
            ' The query port falls back to the game port when it is 0. For example, QueryPort 0
            ' and GamePort 27015 queries port 27015.
            Return GetQueryResult(game.QueryProtocol, service.IPAddress, IIf(service.QueryPort = 0, service.GamePort, service.QueryPort), service.RootDirectory, serviceId)
        Catch ex As SolneZa.SDK.Remote.RemoteException
            Throw
        Catch ex As Exception
            LogManager.WriteError(ex, serviceId)
            Throw New Remote.RemoteException(ex)
        Finally
            If hasConnectionLease Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Exposed under its own message name because SOAP needs distinct names for overloads. It can
    ''' be called with a target given directly instead of a service record.
    ''' </summary>
    <WebMethod(MessageName:="GetQueryResultDirect")>
    Public Function GetQueryResult(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As Byte()
        Dim hasConnectionLease As Boolean = False
        Try
            ' An empty protocol is rejected before any lookup. The thrown exception is then logged
            ' and wrapped by the Catch below.
            If String.IsNullOrEmpty(queryProtocol) Then
                Throw New ArgumentNullException("queryProtocol")
            End If

            hasConnectionLease = DatabaseManager.CreateDatabaseManagerForThread()

            ' Find uses the Name key set in the constructor. An unknown name yields Nothing, and
            ' indexing it on the next line fails into the Catch block.
            Dim queryDr = queryProtocolTable.Rows.Find(queryProtocol)

            ' Type 0 rows name an IQueryProtocol class, and type 1 rows hold an argument template
            ' for the qstat tool. Any other type falls through to the final Return Nothing.
            Select Case CInt(queryDr("Type"))
                Case 0
                    ' Type.GetType with True throws if ClassName cannot be resolved. A new
                    ' protocol instance is created for each call.
                    Dim protocol As IQueryProtocol = Activator.CreateInstance(Type.GetType(CStr(queryDr("ClassName")), True))
                    Return Encoding.UTF8.GetBytes(protocol.Query(queryProtocol, ipAddress, queryPort, rootDirectory, serviceId))
                Case 1
                    ' Before the address goes into a command line it is limited to letters,
                    ' digits, dot, underscore, colon, hyphen and brackets, which covers hostnames,
                    ' IPv4 and IPv6. An empty address skips the check.
                    If Not String.IsNullOrEmpty(ipAddress) AndAlso Not Regex.IsMatch(ipAddress, "^[A-Za-z0-9._:\-\[\]]+$") Then
                        Throw New ArgumentException("Invalid address.", "ipAddress")
                    End If
                    Using proc As New Process
                        ' The tool file name gets the .exe suffix on every system except Linux.
                        Dim executable As String = CStr(IIf(SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Linux, "qstat", "qstat.exe"))
                        proc.StartInfo.FileName = IO.Path.Combine(MonitorConfiguration.MonitorToolsDirectory, executable)
                        ' Fills the placeholders in the row's Arguments template. For example,
                        ' '-%PROTOCOL% %IP%:%PORT%' with protocol q3s, host game1 and port 27015
                        ' becomes '-q3s game1:27015'.
                        proc.StartInfo.Arguments = CStr(queryDr("Arguments")).Replace("%PROTOCOL%", queryProtocol).Replace("%PROTOCOL%", queryProtocol).Replace("%IP%", ipAddress).Replace("%PORT%", queryPort)
                        proc.StartInfo.WorkingDirectory = MonitorConfiguration.MonitorToolsDirectory
                        ' Output redirection requires UseShellExecute False, and it is what lets
                        ' the result be read from StandardOutput.
                        proc.StartInfo.RedirectStandardOutput = True
                        proc.StartInfo.UseShellExecute = False
                        proc.StartInfo.CreateNoWindow = True

                        Try
                            ' The process is added to a shared registry and removed again after
                            ' its output is read. Registry errors are swallowed so this
                            ' bookkeeping cannot stop the query.
                            MonitorConfiguration.RegisteredProcesses.Add(proc)
                        Catch
                        End Try


                        ' On Linux the tool file may lack the execute bit, so it is set before
                        ' starting.
                        If SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Linux AndAlso Not SolneZa.SDK.Misc.Linux.IsExecutable(proc.StartInfo.FileName) Then
                            SolneZa.SDK.Misc.Linux.MakeExecutable(proc.StartInfo.FileName)
                        End If
                        proc.Start()

                        ' ReadToEnd blocks until qstat closes its output stream.
                        Dim output As String = proc.StandardOutput.ReadToEnd()

                        Try
                            ' A process still running once its output has closed is killed.
                            ' Errors, such as the process exiting in the meantime, are ignored.
                            If Not proc.HasExited Then proc.Kill()
                        Catch
                        End Try

                        Try
                            If MonitorConfiguration.RegisteredProcesses.Contains(proc) Then
                                MonitorConfiguration.RegisteredProcesses.Remove(proc)
                            End If
                        Catch
                        End Try

                        ' The raw qstat text is returned as UTF-8 bytes, the same encoding the
                        ' type 0 path uses.
                        Return Encoding.UTF8.GetBytes(output)
                    End Using
            End Select

        Catch ex As Exception
            ' The log records the protocol and target, since this overload may run without a
            ' service record.
            LogManager.WriteError(ex, queryProtocol, ipAddress, queryPort)
            Throw New Remote.RemoteException(ex)
        Finally
            If hasConnectionLease Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try

        ' Reached only when Type is something other than 0 or 1.
        Return Nothing
    End Function

    <WebMethod()>
    Public Function GetQueryWebResult(serviceId As Integer) As WebQueryResults
        Dim hasConnectionLease As Boolean = False
        Try
            hasConnectionLease = DatabaseManager.CreateDatabaseManagerForThread()
            ' Calls the serviceId overload in-process, and that call reuses this method's
            ' connection lease.
            Dim result() As Byte = GetQueryResult(serviceId)
            If result Is Nothing Then Return Nothing
            ' ServerQuery parses the query bytes, and the result is converted to the web result
            ' shape.
            Return ServerQuery.GetQueryResults(result).GetWebQueryResults

        Catch ex As Exception
            LogManager.WriteError(ex, serviceId)
            Throw New Remote.RemoteException(ex)
        Finally
            If hasConnectionLease Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Function

    <WebMethod()>
    Public Function SubmitToGameTracker(serviceId As Integer) As GameTrackerResponse
        Dim hasConnectionLease As Boolean = False
        Try
            hasConnectionLease = DatabaseManager.CreateDatabaseManagerForThread()

            ' The certificate policy is set up before the outgoing web request is made.
            WebServiceManager.ConfigureCertificatePolicy()

            Dim service As New Service(serviceId)
            Dim game As New Game(service.GameId)
            Dim wc As New System.Net.WebClient
            Dim ip As String = service.PublicIpAddress
            ' gamedata is address:gameport:queryport:tracker game id, URL-encoded into the query
            ' string. For example, host game1, ports 27015 and 27016 and id 5 give
            ' 'game1:27015:27016:5'.
            Dim gamedata As String = String.Format("{0}:{1}:{2}:{3}", ip, service.GamePort, service.QueryPort, game.GameTrackerDotCom.GameTrakerGameId)
            Dim url As String = String.Format("http://www.gametracker.com/adminpanel/add_server.php?gamedata={0}", HttpUtility.UrlEncode(gamedata))
            Dim response As String = wc.DownloadString(url)
            Dim xml As New XmlDocument()
            ' The reply is XML with a response root. tcr_result and tcr_resulttext are required,
            ' while serverurl is optional and defaults to an empty string.
            xml.LoadXml(response)
            Dim url2 As String = String.Empty
            If xml("response")("serverurl") IsNot Nothing Then
                url2 = xml("response")("serverurl").InnerText
            End If
            Dim result As New GameTrackerResponse(xml("response")("tcr_result").InnerText, xml("response")("tcr_resulttext").InnerText, url2)

            ' Result code GTA001 is treated as success and marks the service as listed by saving a
            ' custom field.
            If result.Result = "GTA001" Then
                service.CustomFields("GameTrackerDotCom") = True
                service.SaveAppDataColumn()
            End If

            Return result

        Catch ex As Exception
            LogManager.WriteError(ex, serviceId)
            Throw New Remote.RemoteException(ex)
        Finally
            If hasConnectionLease Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Function


    <WebMethod(MessageName:="SubmitTSToGameTracker")>
    Public Function SubmitToGameTracker(tsId As Integer, port As Integer) As GameTrackerResponse
        Dim hasConnectionLease As Boolean = False
        Try
            hasConnectionLease = DatabaseManager.CreateDatabaseManagerForThread()

            WebServiceManager.ConfigureCertificatePolicy()

            Dim tsServer As New TeamSpeakServer(tsId)
            Dim tsService As New TeamSpeakService(tsId, port)
            Dim gtConfig As New GameTrackerConfig(0, tsId)
            Dim wc As New System.Net.WebClient
            Dim hostname As String = tsServer.Hostname
            ' A private hostname is replaced by the server's Name before being sent to the
            ' tracker.
            If Network.IsPrivateIp(hostname) Then
                hostname = tsServer.Name
            End If
            ' Anything that does not pass as an IP address at this point is resolved through
            ' ResolveHostname.
            If Not Network.ValidateAndReformatIp(hostname) Then
                hostname = Network.ResolveHostname(hostname)
            End If
            ' In this variant the third field is the telnet port rather than a query port.
            Dim gamedata As String = String.Format("{0}:{1}:{2}:{3}", hostname, port, tsServer.TelnetPort, gtConfig.GameTrakerGameId)
            Dim url As String = String.Format("http://www.gametracker.com/adminpanel/add_server.php?gamedata={0}", HttpUtility.UrlEncode(gamedata))
            Dim response As String = wc.DownloadString(url)
            Dim xml As New XmlDocument()
            xml.LoadXml(response)
            Dim url2 As String = String.Empty
            If xml("response")("serverurl") IsNot Nothing Then
                url2 = xml("response")("serverurl").InnerText
            End If
            Dim result As New GameTrackerResponse(xml("response")("tcr_result").InnerText, xml("response")("tcr_resulttext").InnerText, url2)

            If result.Result = "GTA001" Then
                ' Success is recorded on the TeamSpeak service for this port rather than on a game
                ' service.
                tsService.CustomFields("GameTrackerDotCom") = True
                tsService.SaveAppDataColumn()
            End If

            Return result

        Catch ex As Exception
            LogManager.WriteError(ex, tsId, port)
            Throw New Remote.RemoteException(ex)
        Finally
            If hasConnectionLease Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Function


    <Serializable()>
    Public Structure GameTrackerResponse
        Sub New(result As String, resultText As String, serverUrl As String)
            Me.Result = result
            Me.ResultText = resultText
            Me.ServerUrl = serverUrl
        End Sub
        Public Result As String
        Public ResultText As String
        Public ServerUrl As String
    End Structure

    <WebMethod()>
    Public Function GetMinecraftVersion(serviceId As Integer) As String
        Try
            Dim service As Service = New Service(serviceId)
            Dim game As Game = New Game(service.GameId)
            Dim server As SolneZa.GameHosting.SDK.Objects.Server = New SolneZa.GameHosting.SDK.Objects.Server(service.ServerId)
            ' File names come from a semicolon-separated setting. The trailing semicolon is
            ' trimmed so Split yields no empty last entry.
            Dim filenames As String() = SolneZa.GameHosting.SDK.Properties.Settings.Default.MinecraftJarArchives.TrimEnd(";").Split(";")
            Dim files = New List(Of SolneZa.SDK.Web.References.FileSystem.FileInfo)()
            Dim i = 0
            For Each filename As String In filenames
                Dim fsFiles = server.FileSystemService.FindFiles(service.RootDirectory, filename, False)
                ' Names with no matches are skipped. If nothing matches at all, the method returns
                ' an empty string.
                If fsFiles Is Nothing OrElse fsFiles.Length = 0 Then
                    Continue For
                End If

                files.AddRange(fsFiles)
            Next

            If files.Count = 0 Then
                Return String.Empty
            End If
            Dim regEx = New Regex("(?<Version>(\d+)[.,](\d+)[.,](\d+)[.,](\d+))")
            ' Sorting ascending by last write time and taking the last element picks the newest
            ' jar.
            Dim jarfile = files.OrderBy(Function(x) x.LastWriteTimeUtc).ElementAtOrDefault(files.Count - 1).FullName
            ' ReadWrite sharing lets a jar that a running server holds open still be read. The
            ' path returned by the file-system service is opened as a local file.
            Using fileStream = New FileStream(jarfile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using streamReader = New StreamReader(fileStream)
                    ' At most 20 lines are read as text, and the first match is returned. Reaching
                    ' end of file, or finding no match, gives an empty string.
                    For i = 1 To 20
                        Dim text As String = streamReader.ReadLine()
                        If text Is Nothing Then Exit For
                        Dim match As Match = regEx.Match(text)
                        If match.Success Then
                            Return match.Groups("Version").Value
                        End If
                    Next
                End Using
            End Using
            Return String.Empty
        Catch ex As Exception
            LogManager.WriteError(ex, serviceId)
            Throw New RemoteException(ex)
        End Try
    End Function


End Class
