' Sends remote-console commands to game and voice servers and collects their replies, choosing a
' wire protocol from the GameType property. Callers set Server, Port, TimeOut and GameType, call
' Send, then call ReadResponse. For UDP-based types ReadResponse reads the single reply datagram;
' for the others it returns the text Send already stored; in both cases it closes the shared UDP
' connection. rconResponse, rconResponseStatus and cache are instance state shared by those two
' calls and exposed through ResposeText, ResponseStatus and LastError. Several types hand off to
' private helpers or nested classes that speak TCP, HTTP XML-RPC or library protocols, while the
' Quake-style types build a text query and write it over UDP.
Imports System.Net.Sockets
Imports System.Net
Imports System.Text
Imports System.IO
Imports System.Threading
Imports System.Security.Cryptography
Imports System.Net.Security
Imports CleverComponents.InetSuite
Imports SolneZa.SDK
Imports Newtonsoft.Json
Imports SolneZa.GameHosting.SDK.TeamSpeak
Imports SolneZa.SDK.Misc
Imports SolneZa.Helper

''' <summary>
''' One instance holds one target and the reply of its last command; Send and ReadResponse on the
''' same instance share its fields, so a Send/ReadResponse pair must finish before the next Send
''' clears them.
''' </summary>
Public Class rconClient

#Region "Variables"

    ''' <summary>
    ''' Set to -1 or 0 by ReadResponse and by the SanAndreasMultiPlayer and TeamSpeak3 branches of
    ''' Send; the other Send branches leave it as it was.
    ''' </summary>
    Dim rconResponseStatus As Integer = 0

    Dim rconServer As String = String.Empty
    Dim rconPort As Integer
    ''' <summary>
    ''' Holds string helpers for challenge parsing and reply cleanup; it keeps no state between
    ''' calls.
    ''' </summary>
    Dim rconQuakeWars As New clsQuakeWars
    ''' <summary>
    ''' Milliseconds applied to the UDP receive timeout in Send and ReadResponse and to the first
    ''' telnet read timeout; default 1500.
    ''' </summary>
    Dim rconTimeout As Integer = 1500
    ''' <summary>
    ''' Cleared at the start of Send, then filled either by Send's branch or by ReadResponse, which
    ''' appends to it.
    ''' </summary>
    Dim rconResponse As String = String.Empty

#End Region

#Region "Properties"
    Public Property Server As String
        Get
            Return rconServer
        End Get
        Set(value As String)
            rconServer = value
        End Set
    End Property
    Public Property Port As Integer
        Get
            Return rconPort
        End Get
        Set(value As Integer)
            rconPort = value
        End Set
    End Property
    Public Property TimeOut As Integer
        Get
            Return rconTimeout
        End Get
        Set(value As Integer)
            rconTimeout = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the reply text from the last Send/ReadResponse pair; empty until one of them fills
    ''' it.
    ''' </summary>
    Public ReadOnly Property ResposeText As String
        Get
            Return rconResponse
        End Get
    End Property

    ''' <summary>
    ''' Selects which branch of Send runs and how ReadResponse treats the reply, so it must be set
    ''' before Send.
    ''' </summary>
    Public Property GameType As RCONGameType

    ''' <summary>Returns 0 if there is a response, and -1 if there is no response read.</summary>
    Public ReadOnly Property ResponseStatus As Integer
        Get
            Return rconResponseStatus
        End Get
    End Property
    ''' <summary>
    ''' Holds the message of the last exception caught by Send or by ReadResponse's outer handler; a
    ''' later success does not clear it.
    ''' </summary>
    Public ReadOnly Property LastError As String
        Get
            Return cache
        End Get
    End Property

#End Region

#Region "Send"
    Dim cache As String = String.Empty
    ''' <summary>
    ''' One UDP client per instance, connected at the start of every Send and closed by ReadResponse
    ''' or by Send's exception path.
    ''' </summary>
    Dim connection As New Misc.UDPClient
    ''' <summary>
    ''' Accumulates ServerOutput lines for SendCounterStrikeSource; reset at the start of each such
    ''' call.
    ''' </summary>
    Dim lastResponse As String

    ''' <summary>
    ''' Returns 0 when the command was handed off or written and -1 when an exception was caught, in
    ''' which case the message is in LastError and the UDP connection is closed. Branches that run
    ''' the whole exchange themselves return early with the reply in rconResponse; the Quake-style
    ''' branches only build rconCommandQuery and leave the Select so the shared write at the end
    ''' sends it. service and game are needed only by the branches that read them.
    ''' </summary>
    Public Function Send(game As Objects.Game, service As Objects.Service, rconPass As String, rconCommand As String, Optional doChallenge As Boolean = False) As Integer
        Try
            Dim rconCommandQuery As String = String.Empty
            Dim ascEncoding As Encoding = Encoding.GetEncoding(1252)
            Dim randChallenge As String = ""
            Dim buffer() As Byte
            rconResponse = String.Empty
            connection.ReceiveTimeout = rconTimeout
            ' The UDP connection is opened for every game type, even those that talk over their
            ' own sockets; ReadResponse and the Catch below close it whatever the type.
            connection.Connect(rconServer, rconPort)
            Select Case GameType

                Case RCONGameType.BattleEye
                    ' The endpoint comes from service when one is passed, otherwise from Server
                    ' and Port; IPAddress.Parse accepts only a literal address, so a host name
                    ' throws here and Send returns -1.
                    Dim as_credentials As New BattleNET.BattlEyeLoginCredentials(Net.IPAddress.Parse(If(service Is Nothing, Me.rconServer, service.IpAddress)), If(service Is Nothing, Me.rconPort, service.RConPort), rconPass)

                    Dim BEClient As New BattleNET.BattlEyeClient(as_credentials)

                    ' Each message raised by the client is appended to rconResponse with a newline
                    ' by BEClient_BattlEyeMessageReceived, so the reply builds up while this
                    ' thread waits.
                    AddHandler BEClient.BattlEyeMessageReceived, AddressOf BEClient_BattlEyeMessageReceived

                    BEClient.ReconnectOnPacketLoss = True
                    BEClient.Connect()

                    'If this is not a ping command then let's relay the input.
                    rconResponse = String.Empty

                    ' An empty command sends nothing and only connects and disconnects, leaving
                    ' rconResponse empty.
                    If Not rconCommand = String.Empty Then
                        BEClient.SendCommand(rconCommand, True)
                        'wait :( ugly!!
                        Do
                        Loop Until BEClient.CommandQueue <= 0
                    End If

                    ' Gives late messages one second to arrive; messages after RemoveHandler are
                    ' not recorded.
                    System.Threading.Thread.Sleep(1000)

                    RemoveHandler BEClient.BattlEyeMessageReceived, AddressOf BEClient_BattlEyeMessageReceived

                    BEClient.Disconnect()

                    ' Returns before the shared UDP write, so nothing is sent on the UDP
                    ' connection for this type.
                    Return 0
                Case RCONGameType.ConsoleInput
                    ' The current value of the shared GlobalSkipSecurityCheck flag is saved so
                    ' Finally can restore it even if the cache lookup or the write throws. service
                    ' must not be Nothing here.
                    Dim skipChk As Boolean = SolneZa.SDK.Objects.ObjectBase.GlobalSkipSecurityCheck
                    Try
                        SolneZa.SDK.Objects.ObjectBase.GlobalSkipSecurityCheck = True
                        SolneZa.SDK.Objects.Server.GetServerFromCache(service.ServerId).ServiceManagerService.WriteConsoleCommand(service.ServiceId, rconCommand)
                        ' Return inside Try still runs Finally, so the flag is restored before the
                        ' caller sees 0; no reply text is produced for this type.
                        Return 0
                    Finally
                        SolneZa.SDK.Objects.ObjectBase.GlobalSkipSecurityCheck = skipChk
                    End Try
                Case RCONGameType.RustWeb
                    Dim rconRustWeb As New Helper.RCon.RustWebRCon
                    'service can be Nothing (SdtdRConCommand Timer task), IpAddress and RConPort are not reliable
                    Dim rconTask As Task(Of String)
                    ' With no service the Server and Port properties are used; otherwise the
                    ' service's address and RCon port are.
                    If service Is Nothing Then
                        rconTask = rconRustWeb.ExecuteRConCommand(Server, Port, rconPass, rconCommand)
                    Else
                        rconTask = rconRustWeb.ExecuteRConCommand(IIf(service Is Nothing, Me.rconServer, service.IpAddress), IIf(service Is Nothing, Me.rconPort, service.RConPort), rconPass, rconCommand)
                    End If

                    ' Wait blocks this thread until the task ends; a faulted task throws an
                    ' AggregateException here, which the outer Catch turns into -1.
                    rconTask.Wait()
                    Me.rconResponse = rconTask.Result
                    Return 0

                Case RCONGameType.Custom
                    ' service and game must both be set for this type. The password and command
                    ' are exposed to the scripts as RconPassword and RconCommand.
                    Dim sse As SolneZa.SDK.Scripting.ScriptUtility = service.GetScriptUtility()

                    sse.ScriptEngineManager.AddVariable("RconPassword", rconPass)
                    sse.ScriptEngineManager.AddVariable("RconCommand", rconCommand)

                    Objects.GameScript.ExecuteEventScripts(sse.ScriptEngineManager, Objects.ServiceEvent.CustomRCon, game.Scripts)

                    ' A script can set returnData to supply the reply; when it leaves it unset,
                    ' whatever the scripts wrote to the engine's output is used instead.
                    Dim scriptReturnValue = sse.ScriptEngineManager.GetVariable("returnData")

                    If scriptReturnValue IsNot Nothing Then
                        rconResponse = scriptReturnValue.ToString()
                    Else
                        rconResponse = sse.ScriptEngineManager.GetOutput()
                    End If

                    Return 0

                Case RCONGameType.CrysisXmlRpc
                    ' These helpers run their own exchange and return the full reply text, which
                    ' is stored now and later returned unchanged by ReadResponse.
                    rconResponse = SendCrysisXmlRpc(rconPass, rconCommand)

                    Return 0
                Case RCONGameType.BadCompany2
                    rconResponse = SendBadCompany2(rconPass, rconCommand)

                    Return 0

                Case RCONGameType.CounterStrikeSource
                    rconResponse = SendCounterStrikeSource(rconPass, rconCommand)
                    Return 0
                Case RCONGameType.MOHPacificAssault
                    rconResponse = SendMOHPacificAssault(rconPass, rconCommand)

                    Return 0
                Case RCONGameType.AmericasArmy
                    rconResponse = SendAmericasArmy(rconPass, rconCommand)

                    Return 0
                Case RCONGameType.UnityTelnet
                    rconResponse = SendUnityTelnet(rconPass, rconCommand)

                    Return 0
                Case RCONGameType.EnemyTerritory, RCONGameType.CallOfDuty, RCONGameType.CODUO, RCONGameType.SoldierOfFortuneII, RCONGameType.FiveM
                    ' With doChallenge the server is asked for a challenge first and its reply
                    ' reduced to digits plus a trailing space, e.g. a reply containing 1234 gives
                    ' "1234 ". Without it randChallenge stays empty, so the query becomes "rcon
                    ' pass cmd" with two spaces.
                    If doChallenge Then
                        'get challenge
                        rconCommandQuery = "challenge rcon"
                        buffer = ascEncoding.GetBytes(rconCommandQuery)
                        connection.Write(buffer)

                        'get reply and set challenge
                        Dim reply As String = connection.ReceiveString()
                        randChallenge = rconQuakeWars.fixQuakeWarsString(reply)
                    End If

                    'add the challenge to our command
                    If GameType = RCONGameType.FiveM Then
                        ' FiveM never includes the challenge, even when one was fetched: password
                        ' pw and command status give "rcon pw status".
                        rconCommandQuery = String.Concat("rcon ", rconPass, " ", rconCommand)
                    Else
                        rconCommandQuery = String.Concat("rcon ", randChallenge, " ", rconPass, " ", rconCommand)
                    End If

                Case RCONGameType.MOHAA
                    ' The query starts with a literal backslash, e.g. "\rcon pw status".
                    rconCommandQuery = String.Concat("\rcon ", rconPass, " ", rconCommand)
                    Exit Select

                Case RCONGameType.QuakeWars
                    ' For pass pw and command status the query is CR LF, CR LF, "pw", CR LF,
                    ' "status", CR LF; ReadResponse later drops the first 12 characters of the
                    ' reply for this type.
                    rconCommandQuery = String.Concat(vbCrLf, vbCrLf, rconPass, vbCrLf, rconCommand, vbCrLf)
                    Exit Select

                Case RCONGameType.HalfLife, RCONGameType.CounterStrike, RCONGameType.ConditionZero, RCONGameType.NaturalSelection, RCONGameType.DayOfDefeat
                    'I need to get the challege for this engine...
                    rconCommandQuery = "challenge rcon"
                    buffer = ascEncoding.GetBytes(rconCommandQuery)
                    connection.Write(buffer)

                    'get reply and set challenge
                    Dim reply As String = connection.ReceiveString()
                    randChallenge = rconQuakeWars.fixQuakeWarsString(reply)

                    'add the challenege to our command
                    rconCommandQuery = "rcon " & randChallenge & " " & rconPass & " " & rconCommand
                    Exit Select
                Case RCONGameType.SanAndreasMultiPlayer
                    ' Uses the Server and Port properties, not service. A false Send and a Nothing
                    ' result from Store both give status -1 and the same message.
                    Dim SampRCONObj As New Helper.SampRCONQuery(Server, Port, rconPass)
                    If SampRCONObj.Send(rconCommand) Then
                        Dim CmdBufferAddress As Integer = SampRCONObj.Recieve
                        Dim responseLines() As String = SampRCONObj.Store(CmdBufferAddress)
                        If responseLines Is Nothing Then
                            rconResponseStatus = -1
                            rconResponse = "No Response Received, is the server running ?"
                        Else
                            rconResponseStatus = 0
                            rconResponse = String.Join(Environment.NewLine, responseLines)
                        End If
                    Else
                        rconResponseStatus = -1
                        rconResponse = "No Response Received, is the server running ?"
                    End If


                Case RCONGameType.TeamSpeak3
                    ' Logs in as serveradmin with rconPass on Server and Port; the outer Finally
                    ' disconnects on every path, including the Exit Select after a failed login.
                    Dim ts As New TeamSpeakServerConnection

                    Try
                        Dim ts_login_failed_msg As String = String.Empty
                        If Not ts.SuperAdminLogin(Server, Port, "serveradmin", rconPass, ts_login_failed_msg) Then
                            rconResponseStatus = -1
                            rconResponse = ts_login_failed_msg
                            Exit Select
                        End If

                        Try
                            ' A command holding LF characters runs as several commands in order;
                            ' each call overwrites rconResponse, so only the output of the last
                            ' one is kept.
                            Dim multicommand() As String = rconCommand.Split(ControlChars.Lf)
                            If multicommand.Length = 1 Then
                                rconResponse = String.Join(Environment.NewLine, ts.ExecuteCommand(rconCommand))
                            Else
                                For i As Integer = 0 To multicommand.Length - 1
                                    rconResponse = String.Join(Environment.NewLine, ts.ExecuteCommand(multicommand(i)))
                                Next
                            End If
                            ' On success a completion line is added, alone or after the output.
                            ' Otherwise ThrowTS3Exception is called and a TeamSpeakException
                            ' caught below becomes status -1 with its message as the reply.
                            If ts.LastCommandSuccess Then
                                If String.IsNullOrEmpty(rconResponse) Then
                                    rconResponse = "Command completed successfully"
                                Else
                                    rconResponse &= Environment.NewLine & "Command completed successfully"
                                End If
                            Else
                                ts.ThrowTS3Exception()
                            End If
                        Catch ex As TeamSpeakException
                            rconResponseStatus = -1
                            rconResponse = ex.Message
                        End Try
                    Finally
                        If ts IsNot Nothing Then
                            ts.Disconnect()
                            ts = Nothing
                        End If
                    End Try
            End Select

            ' Reached by the Quake-style branches and by the SanAndreasMultiPlayer and TeamSpeak3
            ' branches, for which rconCommandQuery is still empty; the query is written as one
            ' datagram.
            buffer = ascEncoding.GetBytes(rconCommandQuery)
            connection.Write(buffer)

            Return 0
        Catch e As Exception
            ' The message stays in cache for LastError, and the UDP connection is closed before -1
            ' is returned.
            cache = e.Message
            connection.Close()
            Return -1
        End Try
    End Function


#Region "BE Client"

    ''' <summary>
    ''' Runs for each message while the handler is attached; messages are appended in arrival order,
    ''' each followed by vbNewLine.
    ''' </summary>
    Private Sub BEClient_BattlEyeMessageReceived(args As BattleNET.BattlEyeMessageEventArgs)
        Me.rconResponse &= args.Message & vbNewLine
    End Sub
#End Region

#End Region
#Region "Recieve"
    ''' <summary>
    ''' Must follow Send. For types whose reply is read here, one ReceiveString call is made; any
    ''' failure inside it is swallowed and treated as an empty reply. Status becomes 0 when
    ''' rconResponse ends up non-empty and -1, with the text "Invalid RCON Password.", when it is
    ''' empty; the outer Catch stores an exception message as both reply and LastError.
    ''' </summary>
    Public Function ReadResponse() As String
        Try

            ' These types already stored their whole reply in Send. This path closes the UDP
            ' connection and returns the reply without reading from it or touching ResponseStatus.
            If GameType = RCONGameType.CounterStrikeSource Or _
                GameType = RCONGameType.MOHPacificAssault Or _
                GameType = RCONGameType.AmericasArmy Or _
                GameType = RCONGameType.BadCompany2 Or _
                GameType = RCONGameType.UnityTelnet Or _
                GameType = RCONGameType.Custom _
                Or GameType = RCONGameType.RustWeb Then

                connection.Close()
                Return Me.rconResponse
            End If

            'use a temp var
            Dim rconString As String = String.Empty
            'set the read timeout.
            connection.ReceiveTimeout = rconTimeout
            ' A timeout or socket error here is caught by the empty Catch, so an unreachable
            ' server ends with the "Invalid RCON Password." text rather than an error.
            Try
                'read to end
                rconString = connection.ReceiveString

                'Tribes Engine cut off the start with ÿÿÿÿnnn (where nnn is a running increment)
                If GameType = RCONGameType.QuakeWars Then
                    'remove the first 12 chars
                    If rconString.Length > 12 Then
                        ' Example: a 20-character reply keeps its last 8 characters; a reply of 12
                        ' or fewer characters is left unchanged.
                        rconString = rconString.Substring(12)
                    End If
                End If
                'clean the response. - e.g. Quake Wars
                rconString = rconQuakeWars.CleanRemoteAdminAnswer(rconString)

                'clean thestart if needed
                'strip the first char if it is a chr(0) - e.g. source engine
                If Me.rconResponse.Equals(String.Empty) Then
                    ' The leading null character is stripped only for these five types and only
                    ' when nothing was appended earlier.
                    Select Case Me.GameType
                        Case RCONGameType.CounterStrike, RCONGameType.HalfLife, RCONGameType.MOHAA, RCONGameType.NaturalSelection, RCONGameType.ConditionZero
                            If Left(rconString, 1).Equals(vbNullChar) Then
                                rconString = rconString.Substring(1)
                            End If
                    End Select
                End If

                'append the string to the global response
                If Not rconString.Equals(String.Empty) Then
                    ' This appends to whatever rconResponse already holds. Send clears it at the
                    ' start of each call.
                    Me.rconResponse &= rconString
                End If
            Catch
            End Try

            ' Empty here means either no datagram arrived or it held only characters removed by
            ' the cleanup.
            If Me.rconResponse.Equals(String.Empty) Then
                Me.rconResponse = "Invalid RCON Password."
                rconResponseStatus = -1
            Else
                rconResponseStatus = 0
            End If

            'close the connection.
            connection.Close()
            'return the response
            Return Me.rconResponse

        Catch ex As Exception
            connection.Close()
            rconResponseStatus = -1
            Me.rconResponse = ex.Message
            cache = rconResponse
            Return Me.rconResponse
        End Try


    End Function

#Region "Crysis"
    ''' <summary>
    ''' Uses the Server and Port properties; the challenge, authenticate and command exchange all
    ''' happen in FarCryRcon.
    ''' </summary>
    Private Function SendCrysisXmlRpc(ByVal rconPass As String, ByVal rconCommand As String) As String
        Dim newComm As New clsCrisysServerLog()
        Return newComm.FarCryRcon(Server, Port, rconPass, rconCommand)
    End Function
#End Region

#Region "Battlefield: Bad Company 2"
    ''' <summary>
    ''' Connect is outside the Try, so a connection failure propagates to Send's Catch without
    ''' Disconnect; once connected, Disconnect runs on every path, including a failed Login or
    ''' SendCommand.
    ''' </summary>
    Private Function SendBadCompany2(ByVal rconPass As String, ByVal rconCommand As String) As String
        Dim bfbc2rcon As New Helper.RCon.BadCompany2Rcon()
        bfbc2rcon.Connect(Server, Port)
        Try
        bfbc2rcon.Login(rconPass)

        'break up the command with spaces like a shell command
        'such as: exec example.cfg
        Dim command As String() = Nothing
        ' Each space-separated token grows the array by one slot. An empty token, from two spaces
        ' in a row, leaves its slot Nothing: "exec  a.cfg" gives {"exec", Nothing, "a.cfg"}.
        For Each strCommand As String In rconCommand.Split(" "c)
            If command Is Nothing Then
                ReDim command(0)
            Else
                ReDim Preserve command(command.Length)
            End If

            'sanity check
            If strCommand.Trim() <> String.Empty Then
                command(command.Length - 1) = strCommand.Trim()
            End If
        Next

        ' The command's reply lines are joined with Environment.NewLine.
        Return String.Join(Environment.NewLine, bfbc2rcon.SendCommand(command))
        Finally
            bfbc2rcon.Disconnect()
        End Try
    End Function
#End Region

#Region "Source Engine"
    ''' <summary>
    ''' Server must be a literal IP address. Errors come back as the returned text rather than as an
    ''' exception, so Send still returns 0 for them.
    ''' </summary>
    Private Function SendCounterStrikeSource(ByVal rconPass As String, ByVal rconCommand As String) As String
        Dim srcRcon As New Helper.SourceRcon()

        Try
            lastResponse = String.Empty
            Dim serverEndPoint As New IPEndPoint(IPAddress.Parse(Server), Port)

            If srcRcon.Connect(serverEndPoint, rconPass) = False Then
                Throw New Exception("Failed to establish connection with server.")
            End If

            'Wait for connection
            Dim timer = Stopwatch.StartNew()
            ' Polls every 10 ms for up to 2000 ms until the connection reports connected or a
            ' failed login.
            Do Until srcRcon.Connected <> False Or srcRcon.LoginFailed <> False Or timer.ElapsedMilliseconds >= 2000
                Thread.Sleep(10)
            Loop

            ' A failed login and a timeout share one message; Finally still disconnects.
            If srcRcon.LoginFailed <> False Or timer.ElapsedMilliseconds >= 2000 Then
                Return "Could not connect to server, invalid password or connection timed out"
            End If

            ' The handler is attached only after login, so earlier output is not captured; lines
            ' arriving during the one-second sleep accumulate in lastResponse.
            AddHandler srcRcon.ServerOutput, AddressOf srcRcon_ServerOutput

            'Send Command
            srcRcon.ServerCommand(rconCommand)
            'wait :( ugly!!
            Thread.Sleep(1000)

            Return lastResponse
        Catch ex As Exception
            Return ex.Message
        Finally
            'Disconnect
            srcRcon.Disconnect()
        End Try

    End Function

    ''' <summary>
    ''' Joins each output chunk to the earlier ones with vbNewLine, e.g. "a" then "b" gives "a"
    ''' &amp; vbNewLine &amp; "b".
    ''' </summary>
    Private Sub srcRcon_ServerOutput(ByVal output As String)
        If (Not String.IsNullOrEmpty(lastResponse)) Then
            lastResponse += vbNewLine
        End If

        lastResponse += output
    End Sub
#End Region

#Region "MOH: Paciofic Assault"

    ''' <summary>
    ''' Runs the BaseCamp handshake and sends the command only when the login reply starts with
    ''' "S1"; otherwise the login text, such as a connection or authentication error, is returned.
    ''' Exceptions become the returned text, and the socket is closed in Finally.
    ''' </summary>
    Private Function SendMOHPacificAssault(ByVal rconPass As String, ByVal rconCommand As String) As String
        Dim exportValue As String
        Dim newMOHPARcon As BaseCamp = Nothing
        Try
            newMOHPARcon = New BaseCamp(IPAddress.Parse(Server), Port, rconPass)
            Dim loginResult As String = newMOHPARcon.connect()

            If loginResult.IndexOf("S1") = 0 Then
                exportValue = newMOHPARcon.rconSend(rconCommand)
            Else
                exportValue = loginResult
            End If
        Catch ex As Exception
            exportValue = ex.Message
        Finally
            If newMOHPARcon IsNot Nothing Then newMOHPARcon.close()
        End Try

        Return exportValue
    End Function
#End Region

#Region "America's Army"

    ''' <summary>
    ''' Connect and the password write sit outside the Try, so their failures reach Send's Catch.
    ''' Lines are read with a one-second timeout until ReadLine returns Nothing; any exception in
    ''' that loop replaces all text read so far with the fixed no-data message.
    ''' </summary>
    Private Function SendAmericasArmy(ByVal rconPass As String, ByVal rconCommand As String) As String
        Dim client As New Misc.TCPClient
        client.Connect(rconServer, rconPort)

        'send pass
        client.WriteLine(rconPass)

        'send command
        Dim line As String
        Dim response As String = String.Empty
        Try
            client.WriteLine(rconCommand)
            client.ReadTimeout = 1000
            Do

                line = client.ReadLine
                If line Is Nothing = False Then
                    If response <> String.Empty Then response &= Environment.NewLine
                    response &= line
                End If
            Loop Until line Is Nothing

            'close
            client.Close()
        Catch
            response = "No Data Received, is the server running."
            Try
                client.Close()
            Catch : End Try
        End Try
        ' A reply that is empty or made only of CR and LF characters is reported as a bad
        ' password.
        If response.Replace(Chr(13), String.Empty).Replace(Chr(10), String.Empty).Equals(String.Empty) Then response = "Invalid RCon Password"

        'return response
        Return response
    End Function
#End Region

#Region "Unity Telnet"
    ''' <summary>
    ''' The banner up to the "\r\n/&gt;" prompt decides the login: a "login:" banner gets the raw
    ''' password and must answer with the Admin logged-in line, a "Broadcast" banner gets a login
    ''' command with the quoted password, and any other banner gets no password. Errors in this
    ''' phase close the client and are rethrown to Send.
    ''' </summary>
    Private Function SendUnityTelnet(ByVal rconPass As String, ByVal rconCommand As String) As String

        Dim passwordAccepted As Boolean = False

        'no need for the BS to read/send the unity header
        'only difference in Nebula3 and Unity is the header
        'directly after sending the ip. Nebula3 asks
        'for user/pass and unity doesn't ask for anything

        Dim tcpClient As New Misc.TCPClient()
        Dim tcpData As String = String.Empty

        tcpClient.ReadTimeout = rconTimeout
        Try
        tcpClient.Connect(rconServer, rconPort)

        tcpClient.ReadUntilRegEx("\r\n/>", tcpData)
        If tcpData.IndexOf("login:") <> -1 Then
            ' password protected
            passwordAccepted = True
            tcpClient.WriteLine(rconPass)
            tcpData = tcpClient.ReadLine()
            If tcpData Is Nothing OrElse tcpData.IndexOf("User ""Admin"" now logged in") = -1 Then
                ' invalid password
                tcpClient.Close()

                Return "Error: Invalid RCON password"
            End If
            'change '>/'
            tcpClient.ReadUntilRegEx("" & vbCrLf & "/>", tcpData)
        ElseIf tcpData.IndexOf("Broadcast") <> -1 Then
            ' needs rcon password
            tcpClient.WriteLine(String.Format("login ""{0}""", rconPass))
        End If
        Catch
            Try
                tcpClient.Close()
            Catch : End Try
            Throw
        End Try

        'start Reading the response
        Dim str As String = String.Empty
        Dim resp As String

        Try
            tcpClient.WriteLine(rconCommand)
            ' After the command the timeout drops to one second; reading stops when ReadLine
            ' returns Nothing or throws.
            tcpClient.ReadTimeout = 1000

            'and read the response
            Do
                resp = tcpClient.ReadLine
                If resp Is Nothing = False Then
                    If str <> String.Empty Then str &= Environment.NewLine
                    str &= resp
                End If
            Loop Until resp Is Nothing

            ' do a logout
            If passwordAccepted Then
                tcpClient.WriteLine("logout")
            End If

            tcpClient.Close()
        Catch ex As Exception
            ' Lines already read are kept when the read loop throws; the exception message is used
            ' only if nothing arrived.
            If String.IsNullOrEmpty(str) Then
                str = ex.Message
            End If

            Try
                If passwordAccepted Then
                    tcpClient.WriteLine("logout")
                End If

                tcpClient.Close()
            Catch : End Try
        End Try

        ' Same empty check as SendAmericasArmy: an empty or CR/LF-only reply becomes the
        ' bad-password text.
        If str.Replace(Chr(13), String.Empty).Replace(Chr(10), String.Empty).Equals(String.Empty) Then str = "Invalid RCon Password"

        'return the response
        Return str
    End Function

#End Region

#End Region

#Region "Interal Classes"

    ''' <summary>
    ''' Speaks a line-based query protocol over TCP. Connect reads three greeting lines and keeps
    ''' part of the second in _banner; Login sends "A" plus the MD5 hex of _banner and password and
    ''' succeeds when the reply contains "S1"; SendCommand writes a line and reads the answer.
    ''' Connect must run before Login.
    ''' </summary>
    Private Class TS3QueryClass

        Private _tcpClient As New Misc.TCPClient
        Private _banner As String

        Sub Connect(ByVal server As String, ByVal port As Integer)
            _tcpClient.Connect(server, port)
            _tcpClient.ReadLine()
            Dim banner As String = _tcpClient.ReadLine
            ' Keeps the second line from two characters after the start of "TS3"; when "TS3" is
            ' absent IndexOf gives -1 and the line loses only its first character.
            _banner = banner.Substring(banner.IndexOf("TS3") + 2)
            _tcpClient.ReadLine()
        End Sub

        Function Login(ByVal password As String) As Boolean
            'get the md5 string
            Dim passmd5 As String = Misc.Hash.GetHashString(Misc.Algorithm.MD5, _banner & password)

            'send the password
            _tcpClient.WriteLine("A" & passmd5)

            'see if we are done.
            If _tcpClient.ReadLine.IndexOf("S1") <> -1 Then
                Return True
            Else
                Return False
            End If


        End Function

        ''' <summary>
        ''' The slot at index intBuff lies just past the characters Read returned and is still zero
        ''' from ReDim, so the For loop always sets readAll and the While ends after one Read; the
        ''' non-zero characters before that slot form the answer.
        ''' </summary>
        Function SendCommand(ByVal command As String) As String
            _tcpClient.WriteLine(command)
            Dim buffer() As Char
            Dim answer As String = String.Empty
            Dim readAll As Boolean = False
            While Not readAll

                'set the buffer
                ReDim buffer(102400)

                'clear the buffer
                System.Array.Clear(buffer, 0, buffer.Length - 1)

                'read the data
                Dim intBuff As Integer = _tcpClient.Read(buffer, 0, buffer.Length - 1)

                'check the data
                Dim i As Integer
                For i = 0 To intBuff
                    If Asc(buffer(i)) = 0 Then
                        readAll = True
                    ElseIf Asc(buffer(i)) > 0 Then
                        answer = answer & buffer(i)
                    End If
                Next

            End While


            'return the answer
            Return answer
        End Function

        Sub close()
            _tcpClient.Close()
        End Sub

    End Class

    ''' <summary>
    ''' Speaks a TCP protocol. connect reads a greeting up to a null character, takes the text after
    ''' "S2 V1 " as a challenge, and logs in with "A" plus the MD5 hex of challenge and password.
    ''' rconSend then prefixes each line with "!" and reads until a null character. connect must
    ''' succeed before rconSend, which checks _socket.Connected.
    ''' </summary>
    Private Class BaseCamp
        Private ipAddress As System.Net.IPAddress
        Private _port As Integer
        Private _password As String
        Private _socket As System.Net.Sockets.Socket = Nothing
        ''' <summary>
        ''' Chunk size for rconSend's buffer; its Receive call passes a literal 256, which matches
        ''' this default.
        ''' </summary>
        Private bufferSize As Integer = 256

        Sub New(ByVal IPAddress As System.Net.IPAddress, ByVal port As Integer, ByVal password As String)
            'assign the variables
            ip = IPAddress
            Me.port = port
            Me.password = password
        End Sub
        Sub New()
        End Sub

        Sub close()
            If _socket IsNot Nothing Then _socket.Close()
        End Sub

        Property ip() As System.Net.IPAddress
            Get
                Return Me.ipAddress
            End Get
            Set(ByVal value As System.Net.IPAddress)
                Me.ipAddress = value
            End Set
        End Property

        Property port() As Integer
            Get
                Return Me._port
            End Get
            Set(ByVal value As Integer)
                Me._port = value
            End Set
        End Property

        Property password() As String
            Get
                Return _password
            End Get
            Set(ByVal value As String)
                Me._password = value
            End Set
        End Property

        Function connect() As String
            ' Establish the remote endpoint for the socket.
            ' you may need to change it for your own purpose
            Dim ipEndPoint As System.Net.IPEndPoint = _
               New System.Net.IPEndPoint(ip, port)

            ' Any connection error leaves _socket Nothing, which connect reports as text instead
            ' of throwing.
            Try
                'Creating Socket
                _socket = New System.Net.Sockets.Socket(ipEndPoint.AddressFamily, _
                   System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp)

                'Connect
                _socket.Connect(ipEndPoint)

                'Sleep is important for response to come properly
                System.Threading.Thread.Sleep(500)

            Catch exception As System.Net.Sockets.SocketException
                'Error
                If _socket IsNot Nothing Then _socket.Close()
                _socket = Nothing
            Catch ex As Exception
                'Error
                If _socket IsNot Nothing Then _socket.Close()
                _socket = Nothing
            End Try

            If _socket Is Nothing Then
                Return "Error establishing connection to BaseCamp server" + Environment.NewLine
            End If

            'Get Greeting and challange code
            Dim authString As String = challenge()
            ' An absent marker gives an empty challenge, so only the password is hashed.
            Dim response As String = hash(FindChallangeCode(authString) + Me.password)

            Dim login As String = rconSend("A" + response)
            ' Success means the login reply starts with "S1"; SendMOHPacificAssault checks the
            ' same prefix.
            If login.IndexOf("S1") = 0 Then
                Return login
            Else
                Return "Authentication Failed" + Environment.NewLine
            End If

        End Function

        ''' <summary>
        ''' Sends "!" + command + NewLine as ASCII and reads 256-byte chunks until a chunk contains
        ''' a null character or the peer sends zero bytes. Text after the null in that chunk is
        ''' dropped, and NewLine is appended to the result.
        ''' </summary>
        Public Function rconSend(ByVal command As String) As String
            If Not _socket.Connected Then
                Return "Error sending RCON command, not connected" + Environment.NewLine
            End If
            Dim response As String = Nothing
            Dim message As Byte() = _
               System.Text.Encoding.ASCII.GetBytes("!" + command + _
               Environment.NewLine)

            Dim bytes() As Byte = New Byte(bufferSize - 1) {}
            _socket.Send(message, 0, message.Length, 0)

            Do
                System.Array.Clear(bytes, 0, bytes.Length)
                Dim recv As Integer = _
                   _socket.Receive(bytes, 256, System.Net.Sockets.SocketFlags.None)
                ' Example: chunks "ab" then "c", null, "x" give "abc" followed by NewLine.
                If recv = 0 Then Exit Do

                Dim str As String = System.Text.Encoding.ASCII.GetString(bytes, 0, recv)
                'Check to see if they're done
                Dim index As Integer = str.IndexOf(vbNullChar)
                If index <> -1 Then
                    response += str.Substring(0, index)
                    Exit Do
                End If
                response += str
            Loop
            Return response + Environment.NewLine
        End Function

        ''' <summary>
        ''' Reads 1 KB chunks until the accumulated text contains a null character or the peer
        ''' closes; the null and anything after it stay in the returned text.
        ''' </summary>
        Private Function challenge() As String
            Dim answer As String = String.Empty
            Dim bytes() As Byte = New Byte(1023) {}

            Do
                System.Array.Clear(bytes, 0, bytes.Length)
                Dim recv As Integer = _socket.Receive(bytes, 1024, System.Net.Sockets.SocketFlags.None)
                If recv = 0 Then Exit Do
                answer += System.Text.Encoding.ASCII.GetString(bytes, 0, recv)
                'wait for the end
            Loop Until (answer.IndexOf(vbNullChar)) <> -1

            Return answer
        End Function

        Private Function FindChallangeCode(ByVal answer As String) As String
            Dim authString As String = String.Empty
            Const auth As String = "S2 V1 "
            Dim FoundAt As Integer = _
               answer.IndexOf(auth)
            ' Example: "hello S2 V1 abc" gives "abc"; text before the marker is ignored and a
            ' missing marker gives an empty string.
            If FoundAt <> -1 Then
                authString = _
                   answer.Substring(FoundAt + _
                   auth.Length).Trim()
            End If

            Return authString
        End Function

        ''' <summary>
        ''' Returns the MD5 digest of the ASCII bytes as 32 lowercase hex characters, or an empty
        ''' string if hashing throws; non-ASCII characters are encoded as "?" before hashing.
        ''' </summary>
        Private Function hash(ByVal str As String) As String
            Try

                'tranfer string into a Array of Byte
                Dim byteArray As Byte() = System.Text.Encoding.ASCII.GetBytes(str)

                'Use MD5CryptoServiceProvider Class To Compute the hash
                Dim md5Hash As New System.Security.Cryptography.MD5CryptoServiceProvider

                'after Compute() functions are called
                'the result will stored into the byte
                Dim result As Byte() = md5Hash.ComputeHash(byteArray)

                ' we need to loop through every Byte in the result byte array

                Dim outstr As String = String.Empty

                For Each bytevalue As Byte In result
                    outstr += String.Format("{0:x2}", bytevalue)
                Next

                Return outstr

            Catch
                'Error
                Return String.Empty
            End Try
        End Function

    End Class

    ''' <summary>
    ''' Keeps a TCP connection with a background thread that reads length-prefixed packets and
    ''' appends their bodies to receivedData; GetResponse waits one second and returns whatever has
    ''' arrived by then. host must be a literal IPv4 address because the socket is created for
    ''' InterNetwork.
    ''' </summary>
    Private Class RconConnection
        Private textEncoding As Encoding = Encoding.ASCII
        Private clientSocket As Socket
        Private receiveThread As Thread
        Private receivedData As String = String.Empty

        Public Sub New(ByVal host As String, ByVal port As Integer)
            Dim remoteEndPoint As EndPoint = New IPEndPoint(IPAddress.Parse(host), port)
            receiveThread = New Thread(AddressOf ReceiveLoop)
            receiveThread.IsBackground = True
            clientSocket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            clientSocket.Connect(remoteEndPoint)
            ' The reader thread starts only after a successful connect.
            If clientSocket.Connected Then
                receiveThread.Start()
            End If
        End Sub

        Public Function GetResponse() As String
            Thread.Sleep(1000)
            Return receivedData
        End Function

        Public Function SendPacket(ByVal packet As RconPacket) As Integer
            clientSocket.Send(packet.GetBytes())
            Return 0
        End Function

        Public Function SendCommand(ByVal command As String) As Integer
            Dim packet As New RconPacket(3, command, String.Empty)
            clientSocket.Send(packet.GetBytes())
            Return 0
        End Function

        ''' <summary>
        ''' Aborting the thread and closing the socket both end ReceiveLoop; a read that fails on
        ''' the closed socket lands in its Catch.
        ''' </summary>
        Public Function Disconnect() As Integer
            receiveThread.Abort()
            clientSocket.Close()
            Return 0
        End Function

        Private Sub ReceiveLoop()
            Dim reader As BinaryReader
            Dim netStream As New NetworkStream(clientSocket)
            reader = New BinaryReader(netStream)
            Do
                Try
                    ' Each packet is an Int32 size, an Int32 request id, an Int32 type, then size
                    ' - 8 body bytes; BinaryReader reads little-endian.
                    Dim packetSize As Integer = reader.ReadInt32()
                    Dim body() As Byte
                    Dim requestId As Integer = reader.ReadInt32()
                    ' A type-2 packet with request id -1 replaces everything received with the
                    ' bad-password text and stops the loop; its body is not read.
                    If reader.ReadInt32().Equals(2) And requestId.Equals(-1) Then
                        receivedData = "Bad RCON password."
                        Exit Do
                    End If
                    body = reader.ReadBytes(packetSize - 8)
                    ' Body bytes are decoded as ASCII, so each packet's null terminators stay in
                    ' receivedData; only Chr(20) is removed.
                    receivedData &= textEncoding.GetString(body).Replace(Chr(20), String.Empty)
                Catch
                    ' Any read error, including end of stream, ends the loop silently.
                    Exit Do
                End Try
            Loop
        End Sub
    End Class

    ''' <summary>
    ''' Builds the whole packet once in the constructor; GetBytes returns that same array on each
    ''' call.
    ''' </summary>
    Private Class RconPacket
        Private textEncoding As Encoding = Encoding.ASCII
        Private randomGenerator As New System.Random(DateTime.Now.Millisecond)
        Private packetSize As Integer
        Private requestId As Integer
        Private requestType As Integer
        Private firstString As String = String.Empty
        Private secondString As String = String.Empty
        Private packetData() As Byte

        Public Sub New(ByVal packetType As Integer, ByVal command As String, ByVal argument As String)
            ' Size counts everything after the size field: 4 bytes id, 4 bytes type, and each
            ' string plus its null. Example: command "status" and an empty argument give 10 + 6 +
            ' 0 = 16, and the array holds 20 bytes including the size field. The count relies on
            ' ASCII giving one byte per character.
            packetSize = 10 + command.Length + argument.Length
            ' Every packet uses the fixed request id 12345.
            requestId = 12345
            requestType = packetType
            firstString = command
            secondString = argument
            packetData = New Byte(packetSize + 4 - 1) {}
            Dim memStream As New MemoryStream(packetData, True)
            Dim writer As New BinaryWriter(memStream)
            memStream.Seek(0, SeekOrigin.Begin)
            writer.Write(packetSize)
            writer.Write(requestId)
            writer.Write(requestType)
            writer.Write(GetNullTerminated(firstString))
            writer.Write(GetNullTerminated(secondString))
            writer.Flush()
            writer.Close()
        End Sub

        Public Function GetBytes() As Byte()
            Return packetData
        End Function

        ''' <summary>
        ''' Returns the ASCII bytes with one zero byte appended, e.g. "ab" becomes 97, 98, 0; an
        ''' empty string becomes a single zero.
        ''' </summary>
        Private Function GetNullTerminated(ByVal text As String) As Byte()
            Dim bytes() As Byte = Encoding.ASCII.GetBytes(text)
            If bytes Is Nothing Then
                ReDim bytes(0)
            Else
                ReDim Preserve bytes(bytes.Length)
            End If
            bytes(bytes.Length - 1) = 0
            Return bytes
        End Function
    End Class

    ''' <summary>
    ''' Talks XML-RPC over HTTP POST to /RPC2 on the given server and port.
    ''' </summary>
    Private Class clsCrisysServerLog

        ''' <summary>
        ''' Three requests in order: "challenge", then "authenticate" with the MD5 hex of
        ''' "challenge:password", then the command only when the answer is exactly "authorized";
        ''' otherwise the authentication answer is returned. A fresh request is created each time
        ''' because an HttpWebRequest sends only one request.
        ''' </summary>
        Public Function FarCryRcon(ByVal server As String, ByVal port As Integer, ByVal password As String, ByVal command As String) As String
            Dim request As HttpWebRequest = CreateRequest(server, port)
            Dim result As String, authResult As String
            Dim challenge As String = SendRequest(request, "challenge")
            Dim authCommand As String = String.Format("authenticate {0}", Misc.Hash.GetHashString(Misc.Algorithm.MD5, String.Format("{0}:{1}", challenge, password)))
            request = CreateRequest(server, port)
            authResult = SendRequest(request, authCommand)
            If authResult = "authorized" Then
                request = CreateRequest(server, port)
                ' The final request turns off keep-alive so its connection is not kept for reuse.
                request.KeepAlive = False
                result = SendRequest(request, command)
            Else
                result = authResult
            End If
            Return result
        End Function

        ''' <summary>
        ''' Writes a methodCall with the HTML-encoded command as methodName and no params, then
        ''' returns the text of the first string element in the reply; HTTP error statuses make
        ''' GetResponse throw to the caller.
        ''' </summary>
        Private Function SendRequest(ByVal request As HttpWebRequest, ByVal command As String) As String
            Dim response As HttpWebResponse
            Dim responseStream As Stream
            Using requestStream As Stream = request.GetRequestStream()
                Using writer As New StreamWriter(requestStream)
                    writer.Write(String.Format("<?xml version=""1.0""?><methodCall><methodName>{0}</methodName><params></params></methodCall>", System.Web.HttpUtility.HtmlEncode(command)))
                End Using
            End Using

            response = CType(request.GetResponse(), HttpWebResponse)
            Using response
                responseStream = response.GetResponseStream()
                Using responseStream
                    Using reader As New StreamReader(responseStream)
                        Dim content As String = reader.ReadToEnd()
                        Return GetTagValue(content, "string")
                    End Using
                End Using
            End Using
        End Function

        Private Function CreateRequest(ByVal server As String, ByVal port As Integer) As HttpWebRequest
            Dim request As HttpWebRequest = CType(WebRequest.Create(String.Format("http://{0}:{1}/RPC2", server, port)), HttpWebRequest)
            request.KeepAlive = True
            request.Method = "POST"
            request.ContentType = "text/xml"
            Return request
        End Function

        ''' <summary>
        ''' Finds the first opening tag starting with the tag name, ignoring case, and returns the
        ''' HTML-decoded text up to the matching closing tag; a missing opening or closing tag gives
        ''' an empty string. Example:
        ''' "&lt;value&gt;&lt;string&gt;authorized&lt;/string&gt;&lt;/value&gt;" gives "authorized".
        ''' The start offset assumes the opening tag has no attributes.
        ''' </summary>
        Private Function GetTagValue(ByRef content As String, ByVal tagName As String) As String
            Dim result As String
            Dim startIndex As Integer = content.IndexOf("<" & tagName, 0, content.Length, StringComparison.OrdinalIgnoreCase)
            If startIndex < 0 Then
                result = String.Empty
            ElseIf content.Substring(startIndex + tagName.Length + 1) = " " Then
                result = String.Empty
            Else
                startIndex = startIndex + tagName.Length + 2
                Dim endIndex As Integer = content.IndexOf("</" & tagName & ">", startIndex, content.Length - startIndex, StringComparison.OrdinalIgnoreCase)
                If endIndex < 0 Then
                    result = String.Empty
                Else
                    result = System.Web.HttpUtility.HtmlDecode(content.Substring(startIndex, endIndex - startIndex))
                End If
            End If
            Return result
        End Function

    End Class

    ''' <summary>
    ''' Stateless string helpers used by rconClient for challenge replies and UDP answers.
    ''' </summary>
    Private Class clsQuakeWars

#Region "Rcon Functions and Variables"

        ''' <summary>
        ''' This fixes the bug when MC writes a response over multiple lines
        ''' \n need to add a space between words
        ''' </summary>
        ''' <param name="rcAnswer">the recieved data from the server</param>
        ''' <returns>string of the data from the server</returns>
        ''' <remarks>None</remarks>
        Public Function CleanRemoteAdminAnswer(ByVal rcAnswer As String) As String
            ' Nothing is treated as empty so the Replace chain below never runs on Nothing.
            If rcAnswer Is Nothing Then
                rcAnswer = ""
            End If

            ' Order matters: LF becomes Environment.NewLine before CR becomes a space, so where
            ' NewLine is CR LF an input "a", LF, "b" ends as "a", space, LF, "b". The other listed
            ' character codes are removed.
            Return rcAnswer.Replace(Chr(28), String.Empty).Replace(Chr(255), String.Empty).Replace(Chr(10), Environment.NewLine).Replace(Chr(0), String.Empty).Replace(Chr(255), String.Empty).Replace(Chr(13), " ").Replace(Chr(20), String.Empty).Replace(Chr(18), String.Empty)
        End Function

        ''' <summary>
        ''' used to fix the recdieved response when the net stream doesn't work. Some users's do not work
        ''' </summary>
        ''' <param name="fixString">string to fix</param>
        ''' <returns>string with numbers in it.</returns>
        ''' <remarks>Does not reply on where else numbers are in the string. All numbers are kept.</remarks>
        Public Function fixQuakeWarsString(ByVal fixString As String) As String
            ' Keeps each character IsNumeric accepts, in order, and appends one space: "challenge
            ' rcon 12345" gives "12345 ", and a reply with no digits gives a single space.
            ' fixString must not be Nothing, since its Length is read.
            Dim refinedString As String = String.Empty
            'loop though the string and find all numbers
            Dim counter As Integer
            For counter = 0 To (fixString.Length() - 1) Step 1

                If IsNumeric(fixString(counter).ToString()) Then
                    'found a number from the response.
                    'add it to the current strion m
                    refinedString &= fixString(counter).ToString()
                End If

            Next
            'add a space to the back
            fixString = refinedString & " "
            Return fixString
        End Function

#End Region

    End Class
#End Region


End Class
