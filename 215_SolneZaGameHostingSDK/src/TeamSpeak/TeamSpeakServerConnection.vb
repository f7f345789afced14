' Holds one query session with a TeamSpeak server over a TCPClient and is the single path every
' other TeamSpeak class sends commands through. SuperAdminLogin must run first: it connects,
' learns the protocol version from the greeting line and logs in, and that version then chooses
' the command syntax, reply terminator and parsing everywhere. ExecuteCommand writes one command,
' reads until the version's end marker and records the success flag, error id and message, which
' callers check through LastCommandSuccess and raise with ThrowTS3Exception. Services and global
' settings are fetched on first use and cached, and ParseSingleHashtable, Escape and UnEscape
' convert between the query text format and plain values.
Imports System.Text.RegularExpressions
Imports SolneZa.SDK
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Utility

Namespace TeamSpeak
Public Class TeamSpeakServerConnection
    Private _client As New TCPClient()
    Private _virtualServers As Dictionary(Of Integer, TeamSpeakService)
    Private _globalCfg As Hashtable
    Private _lastCommandStatus As Boolean
    Private _lastErrorMessage As String
    Private _lastErrorID As Integer
    Private _superAdmin As String
    ''' <summary>
    ''' Starts at 2 and is set to 2 or 3 only by SuperAdminLogin, so commands sent before login are
    ''' handled as version 2.
    ''' </summary>
    Private _teamspeakVersion As Integer = 2
    ''' <summary>
    ''' Stays -1 until SetQueryUniqueId stores a value; this class only holds the value.
    ''' </summary>
    Private _queryUniqueId As Integer = -1
    Private _isConnected As Boolean = False
    Private _isLoggedIn As Boolean = False
    ''' <summary>
    ''' Matches the status line, capturing the numeric id and the message up to the first
    ''' whitespace. The message stays escaped (\s for spaces) until UnEscape runs.
    ''' </summary>
    Private _parseSingleregex As New Regex("error id=([0-9]+) msg=([^\s]+)", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
    ''' <summary>
    ''' Matches one key=value token. The key is everything before the first '=', and the value is a
    ''' run of escape sequences or non-whitespace characters, so an escaped value never contains a
    ''' raw space.
    ''' </summary>
    Private _parseExtendedRegex As New Regex("([^=]+)=((?:\\s|\\p|\\n|\\r|\\t|\\v|\\f|\\a|\\b|\\\/|\\\\|[^\s])*)", RegexOptions.IgnoreCase Or RegexOptions.Singleline)

#Region " Connection specific "

    Public ReadOnly Property TeamspeakVersion() As Integer
        Get
            Return _teamspeakVersion
        End Get
    End Property

    Friend Function GetQueryUniqueId() As Integer
        Return _queryUniqueId
    End Function

    Friend Sub SetQueryUniqueId(value As Integer)
        _queryUniqueId = value
    End Sub

    Public ReadOnly Property SuperAdmin() As String
        Get
            Return _superAdmin
        End Get
    End Property

#End Region

    Public ReadOnly Property LastCommandSuccess() As Boolean
        Get
            Return _lastCommandStatus
        End Get
    End Property

    ''' <summary>
    ''' Loaded from serverlist on first read and cached after that; CreateService rebuilds it.
    ''' </summary>
    Public ReadOnly Property Services() As Dictionary(Of Integer, TeamSpeakService)
        Get
            If _virtualServers Is Nothing Then
                InitializeServers()
            End If
            Return _virtualServers
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the service dictionary keyed by port, keeping the first entry when two share a
    ''' port. A new Dictionary replaces the old one, so TeamSpeakService objects taken from an
    ''' earlier Services read are no longer the stored ones.
    ''' </summary>
    Private Sub InitializeServers()
        _virtualServers = New Dictionary(Of Integer, TeamSpeakService)
        Select Case TeamspeakVersion
            Case 2
                Dim commandResult() As String = ExecuteCommand("serverlist")
                For Each line As String In commandResult
                    ' Version 2 answers serverlist with one server per line, plus a header line
                    ' beginning with server_id that is skipped.
                    If Not line.StartsWith("server_id") Then
                        Dim virtualServer As New TeamSpeakService(Me, line)
                        If Not _virtualServers.ContainsKey(virtualServer.Port) Then _
                            _virtualServers.Add(virtualServer.Port, virtualServer)
                    End If
                Next
            Case 3
                Dim result() As String = ExecuteCommand("serverlist")
                If _lastCommandStatus = True Then
                    ' Version 3 puts every server on the first line with records separated by '|'.
                    ' They are split here because ParseSingleHashtable splits only on spaces:
                    ' 'a=x|port=2' would otherwise give a the value 'x|port=2'.
                    Dim virtualLines() As String = result(0).Split("|"c)
                    For Each rawServer As String In virtualLines

                        Dim virtualServer As New TeamSpeakService(Me, rawServer)
                        If Not _virtualServers.ContainsKey(virtualServer.Port) Then
                            _virtualServers.Add(virtualServer.Port, virtualServer)
                        End If
                    Next
                Else
                    ThrowTS3Exception()
                End If
            Case Else
                Throw New NotImplementedException( _
                    SDK.Resources.TeamSpeak.Message_TeamspeakVersionxNotImplemented(TeamspeakVersion))
        End Select
    End Sub

    ''' <summary>
    ''' Loads host-wide settings into _globalCfg. In version 2 each stats line must contain '=', or
    ''' args(1) throws, and a repeated key makes Hashtable.Add throw ArgumentException. Version 3
    ''' merges hostinfo and then version, so a key present in both keeps the value from version.
    ''' </summary>
    Private Sub InitializeGlobal()
        _globalCfg = New Hashtable
        Select Case TeamspeakVersion
            Case 2
                Dim commandResult() As String = ExecuteCommand("stats")

                For Each result As String In commandResult
                    Dim args() As String = _
                        result.Split(CChar("="))
                    _globalCfg.Add(args(0), args(1))
                Next
            Case 3
                For Each command As String In {"hostinfo", "version"}
                    Dim rawHostInfo As String() = ExecuteCommand(command)
                    If Me.LastCommandSuccess Then
                        For Each args As DictionaryEntry In ParseSingleHashtable(rawHostInfo(0))
                            _globalCfg(args.Key) = args.Value
                        Next
                    Else
                        ThrowTS3Exception()
                    End If
                Next
            Case Else
                Throw New NotImplementedException( _
                    SDK.Resources.TeamSpeak.Message_TeamspeakVersionxNotImplemented(TeamspeakVersion))
        End Select
    End Sub

#Region " Public methods "

    ''' <summary>
    ''' Converts text into query form. Backslash, slash, space, pipe and the control characters
    ''' bell, backspace, form feed, line feed, carriage return, tab and vertical tab become
    ''' two-character sequences, and every other character is copied unchanged. For example, 'a b|c'
    ''' becomes 'a\sb\pc', and UnEscape reverses it.
    ''' </summary>
    Friend Function Escape(text As String) As String
        Dim result As String = String.Empty
        Dim code As Integer
        For Each ch As Char In text
            code = Asc(ch)
            Select Case code
                Case 92
                    result &= "\\"
                    Continue For
                Case 47
                    result &= "\/"
                    Continue For
                Case 32
                    result &= "\s"
                    Continue For
                Case 124
                    result &= "\p"
                    Continue For
                Case 7
                    result &= "\a"
                    Continue For
                Case 8
                    result &= "\b"
                    Continue For
                Case 12
                    result &= "\f"
                    Continue For
                Case 10
                    result &= "\n"
                    Continue For
                Case 13
                    result &= "\r"
                    Continue For
                Case 9
                    result &= "\t"
                    Continue For
                Case 11
                    result &= "\v"
                    Continue For
            End Select
            result &= ch
        Next
        Return result
    End Function

    ''' <summary>
    ''' Turns the escape sequences Escape produces back into characters. "\\" is held as ChrW(0)
    ''' until the end, so the backslash it gives back never starts another sequence: "C:\\new"
    ''' becomes "C:\new".
    ''' </summary>
    Private Function UnEscape(text As String) As String
        Return _
            text.Replace("\\", ChrW(0)).Replace("\v", ControlChars.VerticalTab).Replace("\t", ControlChars.Tab).Replace("\r", ControlChars.Cr).Replace( _
                "\n", ControlChars.Lf).Replace("\f", ControlChars.FormFeed).Replace("\b", ControlChars.Back).Replace("\a", _
                ChrW(7)).Replace("\p", "|").Replace("\s", " ").Replace("\/", "/").Replace(ChrW(0), "\")
    End Function

    ''' <summary>
    ''' Uses the id and message stored by the most recent ExecuteCommand, so it must be called
    ''' before another command replaces them.
    ''' </summary>
    Public Sub ThrowTS3Exception()
        Throw New TeamSpeakException(_lastErrorID, _lastErrorMessage)
    End Sub

    ''' <summary>
    ''' Checks for any pending alerts.
    ''' </summary>
    ''' <param name="alertName">Alert name.</param>
    ''' <param name="alertCode">Alert code.</param>
    ''' <param name="lastResult">Last result for further parsing.</param>
    ''' <returns>True if an alert is pending.</returns>
    Private Function CheckForAlert(ByRef alertName As String, ByRef alertCode As Integer, ByRef lastResult As String) As Boolean
        ' Reads one reply line. An empty or null line gets one more read, and a second null means
        ' the stream gave nothing.
        lastResult = _client.ReadLine()

        ' Fix to Connect to Teamspeak 3 Server Query
        If String.IsNullOrEmpty(lastResult) Then
            lastResult = _client.ReadLine()
            If lastResult Is Nothing Then Throw New Exception("Unable to get a valid response from server")
        End If

        Dim results As Hashtable = ParseSingleHashtable(lastResult)
        If results.ContainsKey("TS3AlertText") Then
            alertName = results("TS3AlertText")
            alertCode = CInt(results("TS3AlertError"))

            ' Check for successful login
            If alertName = "ok" Then Return True
        Else
            ' Before login, any line without a status is skipped by calling this method again for
            ' the next line, so the loop continues until a status line arrives. Once logged in,
            ' such a line returns False instead.
            If _isLoggedIn = False Then
                If IsDebugEnabled() Then LogManager.WriteDebug("Unexpacted Line - {0} v{1}: {2}", Environment.NewLine, TeamspeakVersion, lastResult)
                ' Skip lines
                Return CheckForAlert(alertName, alertCode, lastResult)
            End If
        End If

        ' Returns True only when the status message is ok. Any other status, or a non-status line
        ' after login, returns False with alertName and alertCode left as they were set.
        Return False
    End Function

    ''' <summary>
    ''' Splits on LF. The status line ("error id=N msg=text") fills the TS3AlertError and TS3AlertText
    ''' keys. Other lines are split on spaces into unescaped key=value pairs, and a repeated key
    ''' keeps its last value. Tokens without "=" are ignored.
    ''' </summary>
    Friend Function ParseSingleHashtable(result As String) As Hashtable
        Dim results As New Hashtable
        ' Lines are split on LF only, and TrimStart removes a CR left at the start of a line so
        ' the status line is still recognized.
        For Each line As String In result.Split(ControlChars.Lf)
            If line.TrimStart(ControlChars.Cr).StartsWith("error id=") AndAlso _parseSingleregex.IsMatch(line) Then
                ' FIX for multiline results
                For Each m As Match In _parseSingleregex.Matches(line)
                    If m.Success Then
                        results("TS3AlertError") = m.Groups(1).Value
                        results("TS3AlertText") = UnEscape(m.Groups(2).Value)
                    End If
                Next
            Else
                ' Splitting on raw spaces works because values encoded by Escape carry spaces as
                ' \s. For example, 'clid=5 client_nickname=Bob\sA' gives clid = 5 and
                ' client_nickname = Bob A.
                For Each s As String In line.Split(" "c)
                    If _parseExtendedRegex.IsMatch(s) Then
                        For Each m As Match In _parseExtendedRegex.Matches(s)
                            If m.Success Then
                                results(m.Groups(1).Value) = UnEscape(m.Groups(2).Value)
                            End If
                        Next
                    End If
                Next
            End If
        Next
        Return results
    End Function

    ''' <summary>
    ''' Connects, detects the version from the first line and logs in. On a failed login it returns
    ''' False with errorMessage set and the connection closed, and an unknown greeting throws after
    ''' disconnecting. Only a True result leaves a session that ExecuteCommand can use.
    ''' </summary>
    Public Function SuperAdminLogin(ByVal hostname As String, ByVal port As Int32, ByVal user As String, ByVal password As String, ByRef errorMessage As String) As Boolean
        ' Start the connection

        _client.Connect(hostname, port)
        _isConnected = True

        Dim lastResult As String = _client.ReadLine()
        If lastResult Is Nothing Then lastResult = String.Empty

        ' The greeting decides the version: '@ts2' selects 2 and 'TS3' selects 3. Anything else,
        ' including no line at all, ends the session.
        Select Case lastResult
            Case "@ts2"
                _teamspeakVersion = 2
            Case "TS3"
                _teamspeakVersion = 3
            Case Else
                Disconnect()
                Throw New Exception( _
                    SDK.Resources.TeamSpeak.Message_NotTeamspeakServerFormat(hostname, port, lastResult))
        End Select

        Select Case TeamspeakVersion
            Case 2
                ' Send the login command
                _client.WriteLine(String.Format("login {0} {1}", user, password))
                If IsDebugEnabled() Then
                    LogManager.WriteDebug("Login requested - {0}", TeamspeakVersion)
                End If
                ' Check login
                lastResult = _client.ReadLine()

                ' Version 2 answers login with one line that is exactly error_ok on success; any
                ' other text is handed back as errorMessage.
                If lastResult.Equals("error_ok") Then
                    ' Success
                    LogManager.WriteDebug("Unexpacted Line - {0} v{1}: {2}", Environment.NewLine, TeamspeakVersion, lastResult)
                    _superAdmin = user
                    _isLoggedIn = True
                    Return True
                Else
                    ' Login failed
                    errorMessage = lastResult
                    LogManager.WriteDebug("Unexpacted Line - {0} v{1}: {2}", Environment.NewLine, TeamspeakVersion, lastResult)
                    Disconnect()
                    Return False
                End If
            Case 3
                ' Send the login command
                _client.WriteLine(String.Format("login client_login_name={0} client_login_password={1}", user, password))
                If IsDebugEnabled() Then LogManager.WriteDebug("Login requested - {0}", TeamspeakVersion)
                ' Check login
                Dim alertLine As String = String.Empty
                Dim loginPacket As String = String.Empty
                Dim alertID As Int32
                ' CheckForAlert skips the lines before the status line here because _isLoggedIn is
                ' still False.
                If CheckForAlert(loginPacket, alertID, alertLine) Then
                    ' Success
                    If IsDebugEnabled() Then _
                        LogManager.WriteDebug("Unexpacted Line - {0} v{1}: {2}", Environment.NewLine, TeamspeakVersion, alertLine)
                    _superAdmin = user
                    _isLoggedIn = True
                    Return True
                Else
                    ' Login failed
                    If IsDebugEnabled() Then _
                        LogManager.WriteDebug("Unexpacted Line - {0} v{1}: {2}", Environment.NewLine, TeamspeakVersion, alertLine)

                    ' Builds the error text in the form '<id> [<message>]' from the status line
                    ' values.
                    errorMessage = String.Format("{0} [{1}]", alertID, loginPacket)
                    Disconnect()
                    Return False
                End If
            Case Else
                _client.Close()
                Throw New NotImplementedException( _
                    SDK.Resources.TeamSpeak.Message_TeamspeakVersionxNotImplemented(TeamspeakVersion))
        End Select

    End Function

    ''' <summary>
    ''' Returns one host setting by key, loading all of them on the first call. An unknown key
    ''' returns an empty string rather than Nothing.
    ''' </summary>
    Public Function GetGlobal(ByVal key As String) As String
        If _globalCfg Is Nothing Then InitializeGlobal()
        If _globalCfg.ContainsKey(key) Then
            Return CStr(_globalCfg(key))
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' Gets the server id by a given port.
    ''' </summary>
    ''' <param name="port">The port to search.</param>
    ''' <returns>The server id or 0 on error.</returns>
    Public Function GetServerIdByPort(ByVal port As Integer) As Integer
        Select Case TeamspeakVersion
            Case 2
                ' Version 2 has no direct lookup, so it builds a TeamSpeakService for each
                ' serverlist line and compares ports. These objects are not added to Services.
                Dim commandResult() As String = ExecuteCommand("serverlist")
                If LastCommandSuccess Then
                    For Each line As String In commandResult
                        If Not line.StartsWith("server_id") Then
                            Dim virtualServer As New TeamSpeakService(Me, line)
                            If virtualServer.Port = port Then _
                                Return virtualServer.Id
                        End If
                    Next
                End If
            Case 3
                Dim commandResult() As String = ExecuteCommand(String.Format("serveridgetbyport virtualserver_port={0}", port))
                If LastCommandSuccess Then
                    Return CInt(ParseSingleHashtable(commandResult(0))("server_id"))
                End If
        End Select
        ' 0 also covers a failed command and any version other than 2 or 3.
        Return 0
    End Function

    ''' <summary>
    ''' Sends one command line and blocks until the version's terminator is read. The returned lines
    ''' are the reply body, and success is judged from commandResult, which is passed to
    ''' ReadUntilRegEx, rather than from the returned array.
    ''' </summary>
    Public Function ExecuteCommand(ByVal command As String) As String()
        If IsDebugEnabled() Then LogManager.WriteDebug("Execute Command - {0}: {1}", TeamspeakVersion, command)
        Dim terminator As String = String.Empty
        Dim commandResult As String = String.Empty

        _client.WriteLine(command)

        ' quit gets no reply to wait for, so this returns Nothing without reading and without
        ' updating the last status.
        If command = "quit" Then
            Return Nothing
        End If

        Select Case TeamspeakVersion
            Case 2
                ' Terminators are regular expressions. In 'TS2End()' the '()' is an empty group,
                ' so the pattern matches the text TS2End followed by LF, while the version 3
                ' pattern matches a whole 'error id=N msg=...' line.
                terminator = "TS2End()" & vbLf
            Case 3
                terminator = "error id=([0-9]+) msg=([^\r\n]+)" & vbLf
            Case Else
                Throw New NotImplementedException(SDK.Resources.TeamSpeak.Message_TeamspeakVersionxNotImplemented(TeamspeakVersion))
        End Select

        Dim result() As String = _client.ReadUntilRegEx(terminator, commandResult)

        If IsDebugEnabled() Then
            If TeamspeakVersion = 2 Then
                LogManager.WriteDebug("Unexpacted Line - {0} v{1}: {2}", Environment.NewLine, TeamspeakVersion, String.Join(Environment.NewLine, result))
            Else
                If (Not result Is Nothing) AndAlso (result.Length > 0) Then
                    LogManager.WriteDebug("Unexpacted Line - {0} v{1}: {2}", Environment.NewLine, TeamspeakVersion, String.Join(Environment.NewLine, String.Join(Environment.NewLine, result).Split("|"c)))
                End If
            End If

        End If

        Select Case TeamspeakVersion
            Case 2
                ' Version 2 always stores id 0 and message error_ok. Only _lastCommandStatus
                ' reflects the reply, and it is True when commandResult is exactly error_ok.
                _lastErrorID = 0
                _lastErrorMessage = "error_ok"
                _lastCommandStatus = commandResult.Equals("error_ok")
            Case 3
                Dim packetResult As Hashtable = ParseSingleHashtable(commandResult)

                _lastErrorID = CInt(packetResult("TS3AlertError"))
                _lastErrorMessage = CStr(packetResult("TS3AlertText"))
                ' Version 3 counts a command as successful when the unescaped message is exactly
                ' ok, and keeps the error id either way for ThrowTS3Exception.
                _lastCommandStatus = (_lastErrorMessage = "ok")
                If IsDebugEnabled() Then LogManager.WriteDebug("Command Result: {0} | {1} {2}", _lastErrorID, _lastErrorMessage, Environment.NewLine)
            Case Else
                Throw New Exception(SDK.Resources.TeamSpeak.Message_TeamspeakVersionxNotImplemented(TeamspeakVersion))
        End Select

        Return result
    End Function

    ''' <summary>
    ''' Creates a virtual server on a free port, throwing before anything is sent if a server
    ''' already uses that port. On success it reloads the service list and returns the new entry by
    ''' port. A failure returns Nothing for version 2 and throws for version 3.
    ''' </summary>
    Public Function CreateService(ByVal port As Int32) As TeamSpeakService
        Dim serverId As Int32 = GetServerIdByPort(port)
        If serverId > 0 Then _
            Throw New Exception( _
                SDK.Resources.TeamSpeak.Message_PortInUseFormat(port, serverId))

        Select Case TeamspeakVersion
            Case 2
                ExecuteCommand(String.Format("servercreate port={0}", port))
                If LastCommandSuccess Then
                    InitializeServers()
                    Return _virtualServers(port)
                Else
                    Return Nothing
                End If
            Case 3
                ExecuteCommand(String.Format("servercreate virtualserver_port={0}", port))
                If LastCommandSuccess Then
                    InitializeServers()
                    Return _virtualServers(port)
                Else
                    ThrowTS3Exception()
                End If

            Case Else
                Throw New NotImplementedException(SDK.Resources.TeamSpeak.Message_TeamspeakVersionxNotImplemented(TeamspeakVersion))
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Sends quit and closes the socket only while connected, so a second call does nothing.
    ''' </summary>
    Public Sub Disconnect()
        If _isConnected Then
            ExecuteCommand("quit")
            _client.Close()
        End If
        _isConnected = False
    End Sub

    ''' <summary>
    ''' Sends the gm command with escaped text on this connection and reports the resulting status.
    ''' </summary>
    Public Function SendMessage(ByVal message As String) As Boolean
        ExecuteCommand(String.Format("gm msg={0}", Escape(message)))
        Return LastCommandSuccess
    End Function

#End Region
End Class
End Namespace
