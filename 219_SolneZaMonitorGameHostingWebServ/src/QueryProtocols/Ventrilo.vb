' Reports a Ventrilo server's status by running an external status program and parsing its text
' output. Query chooses the directory that holds the program, and DoVentriloQuery finds the
' program for the current operating system. DoVentriloQuery then runs it against the endpoint and
' reads "Key: Value" lines into parameters, counts and a channel list. An unresponsive server
' gives status "6", success "200", and any exception "10.2".
Imports System.IO
Imports System.Web
Imports System.Web.Security.AntiXss
Imports SolneZa.SDK.Web.Handlers

Namespace QueryProtocols
    Public Class Ventrilo
        Implements SolneZa.GameHosting.SDK.IQueryProtocol

        Public Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String Implements SolneZa.GameHosting.SDK.IQueryProtocol.Query
            ' With a positive service id, the program is looked for beside that service's
            ' executable; otherwise the caller's rootDirectory is used.
            If serviceId > 0 Then
                Dim service As New SolneZa.GameHosting.SDK.Objects.Service(serviceId)
                Return DoVentriloQuery(queryProtocol, ipAddress, queryPort, IO.Path.GetDirectoryName(service.Executable))
            End If
            Return DoVentriloQuery(queryProtocol, ipAddress, queryPort, rootDirectory)
        End Function

        ''' <summary>
        ''' Locates the status program under rootDirectory, runs it with "-s host:port", and parses
        ''' its standard output line by line into a QStatResultFormat result.
        ''' </summary>
        Private Function DoVentriloQuery(ByVal queryProtocol As String, ByVal IPAddress As String, ByVal Port As Integer, ByVal rootDirectory As String) As String
            Try
                Dim failed As Boolean = False

                Using queryProgram As New Process()
                    Select Case SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem()
                        Case SolneZa.SDK.Objects.OperatingSystem.Windows
                            ' On Windows, ventrilo_status.exe is preferred and ventrilo_status is
                            ' the fallback.
                            If IO.File.Exists(IO.Path.Combine(rootDirectory, "ventrilo_status.exe")) Then
                                queryProgram.StartInfo.FileName = IO.Path.Combine(rootDirectory, "ventrilo_status.exe")
                            ElseIf IO.File.Exists(IO.Path.Combine(rootDirectory, "ventrilo_status")) Then
                                queryProgram.StartInfo.FileName = IO.Path.Combine(rootDirectory, "ventrilo_status")
                            End If

                            ' If neither file exists FileName stays empty, File.Exists returns
                            ' False, and failed is set.
                            failed = Not IO.File.Exists(queryProgram.StartInfo.FileName)

                        Case SolneZa.SDK.Objects.OperatingSystem.Linux
                            ' On Linux, ventrilo_status is preferred and ventrilo.sh is the
                            ' fallback.
                            If IO.File.Exists(IO.Path.Combine(rootDirectory, "ventrilo_status")) Then
                                queryProgram.StartInfo.FileName = IO.Path.Combine(rootDirectory, "ventrilo_status")
                            ElseIf IO.File.Exists(IO.Path.Combine(rootDirectory, "ventrilo.sh")) Then
                                queryProgram.StartInfo.FileName = IO.Path.Combine(rootDirectory, "ventrilo.sh")
                            End If

                            failed = Not IO.File.Exists(queryProgram.StartInfo.FileName)
                            ' The execute permission is added only when the found file lacks it,
                            ' so the Start below can run it.
                            If failed = False AndAlso SolneZa.SDK.Misc.Linux.IsExecutable(queryProgram.StartInfo.FileName) = False Then
                                SolneZa.SDK.Misc.Linux.MakeExecutable(queryProgram.StartInfo.FileName)
                            End If

                        Case Else
                            ' Other operating systems throw, which ends in the "10.2" result.
                            Throw New NotImplementedException(SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem().ToString())
                    End Select

                    If failed Then
                        ' The message names the searched directory, not a file name.
                        Throw New IO.FileNotFoundException(String.Format("Could not find {0}.", IO.Path.GetFullPath(rootDirectory)))
                    End If

                    ' Quotes are removed from the address so it cannot close the quoted argument
                    ' early. For example, host "h" and port 3784 give: -s "h:3784". A null address
                    ' becomes empty.
                    queryProgram.StartInfo.Arguments = String.Format("-s ""{0}:{1}""", If(IPAddress, String.Empty).Replace("""", String.Empty), Port)
                    queryProgram.StartInfo.RedirectStandardOutput = True
                    ' Redirecting standard output requires UseShellExecute to be False.
                    queryProgram.StartInfo.UseShellExecute = False
                    queryProgram.StartInfo.CreateNoWindow = True

                    If queryProgram.Start() = True Then
                        ' Output is read to the end before WaitForExit, so a full output pipe
                        ' cannot block the child while this thread waits.
                        Dim results As String = queryProgram.StandardOutput.ReadToEnd
                        Dim parameters As String = String.Empty

                        queryProgram.WaitForExit()

                        ' If the IP Address does not exist or is invalid the results variable will be empty
                        If results.IndexOf("Ventrilo server not responding.", StringComparison.OrdinalIgnoreCase) <> -1 Then
                            ' The protocol name here is the fixed text "ventrilo", not the encoded
                            ' queryProtocol.
                            Return Resources.GameAdmin.QStatResultFormat("ventrilo", IPAddress, Port, "6", String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty)
                        End If

                        ' Carriage returns are removed before splitting on line feeds, so CRLF and
                        ' LF output parse the same way.
                        Dim lines As String() = results.Replace(vbCr, String.Empty).Split(Chr(10))
                        Dim name As String = String.Empty
                        Dim value As String = String.Empty
                        Dim serverName As String = String.Empty
                        Dim players As String = String.Empty
                        Dim maxPlayers As Integer = 0
                        Dim playerCount As Integer = 0
                        For Each line As String In lines
                            ' Lines without a colon are skipped. The split happens at the first
                            ' colon, so "Uptime: 1:02" gives name "Uptime" and value "1:02".
                            If line.IndexOf(":") <> -1 Then
                                name = line.Substring(0, line.IndexOf(":")).Trim()
                                value = line.Substring(line.IndexOf(":") + 1).Trim()

                                Select Case name
                                    Case "Name"
                                        serverName = value
                                        parameters &= String.Format("<{0}>{1}</{0}>", System.Web.HttpUtility.HtmlEncode(name), System.Web.HttpUtility.HtmlEncode(value))
                                    ' Platform, Phonetic and Uptime match empty cases and are left
                                    ' out of the parameters.
                                    Case "Platform"
                                    Case "Phonetic"
                                    Case "Uptime"
                                    Case "Max Clients"
                                        ' CInt throws on non-numeric text, which sends the whole
                                        ' query to the error result.
                                        maxPlayers = CInt(value)
                                        parameters &= String.Format("<{0}>{1}</{0}>", System.Web.HttpUtility.HtmlEncode(name), System.Web.HttpUtility.HtmlEncode(value))
                                    Case "Clients Online"
                                        playerCount = CInt(value)
                                        parameters &= String.Format("<{0}>{1}</{0}>", System.Web.HttpUtility.HtmlEncode(name), System.Web.HttpUtility.HtmlEncode(value))
                                    Case "Channel"
                                        ' Each Channel line is split on commas into key=value
                                        ' pairs. "Name=Lobby,Clients=3" yields <p
                                        ' url="/channel/rename/Lobby">Lobby (3)</p>. A pair
                                        ' without "=" makes Substring throw, and key matching is
                                        ' case-sensitive.
                                        Dim channels = value.Trim.Split(","c)
                                        Dim channelName As String = String.Empty
                                        Dim channelPlayerCount As Integer = 0
                                        For Each channel As String In channels
                                            Dim channelParameterName = channel.Substring(0, channel.IndexOf("="))
                                            Select Case channelParameterName
                                                Case "Name"
                                                    channelName = channel.Substring(channel.IndexOf("=") + 1)
                                                Case "Clients"
                                                    channelPlayerCount = CInt(channel.Substring(channel.IndexOf("=") + 1))
                                            End Select
                                        Next

                                        ' Each Channel line adds one entry to the player list,
                                        ' with the encoded name used in both the url attribute and
                                        ' the text.
                                        players &= String.Format("<p url=""/channel/rename/{0}"">{0} ({1})</p>", HttpUtility.HtmlEncode(channelName), channelPlayerCount)

                                    ' Any other key passes through as an encoded tag.
                                    Case Else
                                        parameters &= String.Format("<{0}>{1}</{0}>", System.Web.HttpUtility.HtmlEncode(name), System.Web.HttpUtility.HtmlEncode(value))
                                End Select
                            End If
                        Next

                        ' Only the server name and counts come from the output, and the map and
                        ' password slots stay empty.
                        Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), IPAddress, Port, "200", HttpUtility.HtmlEncode(serverName), String.Empty, String.Empty, playerCount, maxPlayers, 0, 0, 0, 0, parameters, players)
                    End If

                    ' This is reached only when Start reports that no process was started, and it
                    ' returns Nothing rather than a formatted result.
                    Return Nothing
                End Using
            Catch ex As Exception
                SDK.LogManager.WriteError(ex)
                ' Errors from the search, the run or the parsing all end here as the shared "10.2"
                ' result.
                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), IPAddress, Port, "10.2", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
            End Try
        End Function

    End Class
End Namespace
