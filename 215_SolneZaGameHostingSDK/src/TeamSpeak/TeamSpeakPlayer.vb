' Represents one client on a TeamSpeak virtual server and acts on it through the owning
' TeamSpeakService, whose Connection runs each query command and records whether it succeeded. A
' player is built either from one raw client-list record or, for version 3 only, from a client id
' that is looked up at once. Version 2 records carry every value up front. Version 3 list records
' carry only a few, so the rest are marked with -1 or Nothing and filled by Initialize the first
' time LoginTime, IdleTime or Description is read. Each action selects the server, sends one
' command and checks LastCommandSuccess, and version 3 failures are raised as TeamSpeakException.
Namespace TeamSpeak
Public Class TeamSpeakPlayer
    Private _id As Int32
    Private _channelId As Int32
    Private _daysActive As Int32
    Private _hoursActive As Int32
    Private _minutesActive As Int32
    Private _packetsSend As Int32
    Private _minutesActiveVoice As Int32
    Private _ping As Int32
    Private _onlineTime As Int32
    ''' <summary>
    ''' Holds seconds for version 2 and milliseconds for version 3, and IdleTime converts each of
    ''' these its own way.
    ''' </summary>
    Private _idleTime As Double
    Private _bytesSend As Int32
    Private _bytesReceived As Int32
    Private _cmdChecksum As Int32
    Private _ipAddress As String
    Private _nickname As String
    Private _name As String
    ''' <summary>
    ''' Stays 0 for version 2 players; version 3 takes client_type from the server.
    ''' </summary>
    Private _type As Integer = 0
    Private _description As String
    Private _service As TeamSpeakService

    ''' <summary>
    ''' Only version 3 is accepted here. It stores the ids and calls Initialize straight away, so
    ''' construction costs one clientinfo round trip and leaves Id at -1 if that query fails.
    ''' Version 2 and any other version throw NotImplementedException.
    ''' </summary>
    Public Sub New(ByVal service As TeamSpeakService, ByVal playerId As Int32, ByVal channelId As Int32)
        _service = service

        Select Case VirtualServer.Connection.TeamspeakVersion
            Case 2
                Throw New NotImplementedException( _
                    SDK.Resources.TeamSpeak.Message_TeamspeakVersionxNotImplemented(VirtualServer.Connection.TeamspeakVersion))

            Case 3
                _id = playerId
                _channelId = channelId
                Initialize()
            Case Else
                Throw New NotImplementedException( _
                    SDK.Resources.TeamSpeak.Message_TeamspeakVersionxNotImplemented(VirtualServer.Connection.TeamspeakVersion))
        End Select
    End Sub

    ''' <summary>
    ''' Builds a player from one record of a client-list reply; the expected record format depends
    ''' on the connection's version.
    ''' </summary>
    Public Sub New(ByVal service As TeamSpeakService, ByVal playerInfo As String)
        _service = service

        Select Case VirtualServer.Connection.TeamspeakVersion
            Case 2
                ' Generate Information from string
                Dim args() As String = playerInfo.Split(ControlChars.Tab)
                _id = CInt(args(0))
                _channelId = CInt(args(1))

                _daysActive = CInt(args(2))
                _hoursActive = CInt(args(3))
                _minutesActive = CInt(args(4))

                _packetsSend = CInt(args(5))

                _minutesActiveVoice = CInt(args(6))
                _ping = CInt(args(7))
                _onlineTime = CInt(args(8))
                _idleTime = CDbl(args(9))

                _bytesSend = CInt(args(10))
                _bytesReceived = CInt(args(11))
                _cmdChecksum = CInt(args(12))

                ' These three text fields are wrapped in double quotes (Chr(34)), which Trim
                ' strips from both ends only.
                _ipAddress = args(13).Trim(Chr(34))
                _nickname = args(14).Trim(Chr(34))
                _name = args(15).Trim(Chr(34))
                _type = 0
                _description = String.Empty

            Case 3
                ' Generate Information from string
                Dim args As Hashtable = VirtualServer.Connection.ParseSingleHashtable(playerInfo)

                _id = args("clid")
                _channelId = args("cid")
                _minutesActiveVoice = 0
                _ping = 0

                _bytesSend = 0
                _bytesReceived = 0
                _cmdChecksum = 0

                _ipAddress = String.Empty
                _nickname = args("client_nickname")
                _type = args("client_type")

                ' -1 and Nothing mark values not yet fetched. LoginTime checks _onlineTime,
                ' IdleTime checks _idleTime and Description checks _description, and each calls
                ' Initialize when it sees its marker.
                _daysActive = -1
                _hoursActive = -1
                _minutesActive = -1
                _packetsSend = -1
                _onlineTime = -1
                _idleTime = -1
                _name = String.Empty
                _description = Nothing

            Case Else
                Throw New NotImplementedException( _
                    SDK.Resources.TeamSpeak.Message_TeamspeakVersionxNotImplemented(VirtualServer.Connection.TeamspeakVersion))
        End Select
    End Sub

#Region " Properties "

    Public ReadOnly Property VirtualServer() As TeamSpeakService
        Get
            Return _service
        End Get
    End Property

    Public ReadOnly Property Id() As Int32
        Get
            Return _id
        End Get
    End Property

    Public ReadOnly Property ChannelId() As Int32
        Get
            Return _channelId
        End Get
    End Property

    Public ReadOnly Property LoginName() As String
        Get
            Return _name
        End Get
    End Property

    Public ReadOnly Property Nick() As String
        Get
            Return _nickname
        End Get
    End Property

    Public ReadOnly Property IPAddress() As String
        Get
            Return _ipAddress
        End Get
    End Property

    Public ReadOnly Property Ping() As Int32
        Get
            Return _ping
        End Get
    End Property

    ''' <summary>
    ''' Version 2 players start with an empty description, so only version 3 players built from a
    ''' list record reach Initialize here. If the clientinfo query fails, _description stays
    ''' Nothing, and each later read queries the server again.
    ''' </summary>
    Public ReadOnly Property Description As String
        Get
            If _description Is Nothing Then Initialize()
            Return _description
        End Get
    End Property

    ''' <summary>
    ''' Version 2 returns the stored seconds as they are; version 3 loads them first while they are
    ''' still -1. _onlineTime is in seconds, so 600 gives a TimeSpan of 10 minutes.
    ''' </summary>
    Public ReadOnly Property LoginTime() As TimeSpan
        Get
            Select Case VirtualServer.Connection.TeamspeakVersion
                Case 2
                Case 3
                    If (_onlineTime = -1) Then Initialize()
                Case Else
                    Throw New NotImplementedException( _
                        SDK.Resources.TeamSpeak.Message_TeamspeakVersionxNotImplemented(VirtualServer.Connection.TeamspeakVersion))
            End Select

            Return New TimeSpan(0, 0, _onlineTime)
        End Get
    End Property

    ''' <summary>
    ''' Version 2 treats the stored value as seconds. Version 3 treats it as milliseconds and rounds
    ''' to whole seconds with Math.Round, which by default rounds halves to even: 4600 gives 5
    ''' seconds and 2500 gives 2.
    ''' </summary>
    Public ReadOnly Property IdleTime() As TimeSpan
        Get
            Select Case VirtualServer.Connection.TeamspeakVersion
                Case 2
                    Return New TimeSpan(0, 0, CInt(_idleTime))

                Case 3
                    If _idleTime = -1 Then Initialize()
                    Return TimeSpan.FromSeconds(Math.Round(_idleTime / 1000, 0))

                Case Else
                    Throw New NotImplementedException( _
                        SDK.Resources.TeamSpeak.Message_TeamspeakVersionxNotImplemented(VirtualServer.Connection.TeamspeakVersion))
            End Select
        End Get
    End Property

    Public ReadOnly Property ClientType() As Integer
        Get
            Return _type
        End Get
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Fetches clientinfo for _id and overwrites the cached fields. It does nothing for version 2
    ''' or when SelectServer returns False, and it sets _id to -1 when the command reports failure.
    ''' Fields read only after a ContainsKey check keep their earlier value, often the -1 marker,
    ''' when the key is absent.
    ''' </summary>
    Private Sub Initialize()
        Select Case VirtualServer.Connection.TeamspeakVersion
            Case 2

            Case 3
                ' Get Information from Server
                If VirtualServer.SelectServer() Then
                    Dim info() As String = _
                        VirtualServer.Connection.ExecuteCommand("clientinfo clid=" & _id)
                    If VirtualServer.Connection.LastCommandSuccess Then

                        Dim infoTable As Hashtable = _
                            VirtualServer.Connection.ParseSingleHashtable(info(0))
                        _nickname = infoTable("client_nickname")
                        _type = infoTable("client_type")
                        _daysActive = CInt(infoTable("client_totalconnections"))
                        _hoursActive = CInt(infoTable("client_created"))
                        _minutesActive = CInt(infoTable("client_lastconnected"))
                        _ping = CInt(infoTable("connection_ping"))

                        If infoTable.ContainsKey("client_login_name") Then
                            _name = CStr(infoTable("client_login_name"))
                        End If

                        ' Online time is the current UTC seconds since the Unix epoch minus
                        ' client_lastconnected, read as a Unix timestamp. For example, with now at
                        ' 1,000,600 and lastconnected at 1,000,000, _onlineTime becomes 600.
                        If infoTable.ContainsKey("client_lastconnected") Then
                            Dim connectTime As Long = CLng(infoTable("client_lastconnected"))
                            Dim nowTime As DateTime = Now.ToUniversalTime()
                            Dim value As TimeSpan = nowTime.Subtract(New DateTime(1970, 1, 1, 0, 0, 0, 0))
                            _onlineTime = CInt(value.TotalSeconds - connectTime)
                        End If

                        If infoTable.ContainsKey("client_idle_time") Then
                            _idleTime = CDbl(infoTable("client_idle_time"))
                        End If

                        If infoTable.ContainsKey("client_description") Then
                            _description = CStr(infoTable("client_description"))
                        Else
                            _description = String.Empty
                        End If
                    Else
                        ' Id -1 records that the lookup failed, and the other fields keep whatever
                        ' values they had.
                        _id = -1
                    End If
                End If
            Case Else
                Throw New NotImplementedException( _
                    SDK.Resources.TeamSpeak.Message_TeamspeakVersionxNotImplemented(VirtualServer.Connection.TeamspeakVersion))
        End Select
    End Sub

    ''' <summary>
    ''' Moves the client and, on success, updates the cached ChannelId. Version 2 returns False when
    ''' the move fails. Version 3 throws TeamSpeakException on a failed command and returns False
    ''' only when SelectServer fails.
    ''' </summary>
    Public Function MoveToChannel(channelId As Integer) As Boolean
        Select VirtualServer.Connection.TeamspeakVersion
            Case 2
                If VirtualServer.SelectServer() Then
                    VirtualServer.Connection.ExecuteCommand( _
                        "clientmove cid=" & channelId & " clid=" & Id)
                    If VirtualServer.Connection.LastCommandSuccess = True Then
                        _channelId = channelId
                        Return True
                    End If
                End If
                Return False
            Case 3
                If VirtualServer.SelectServer() Then
                    VirtualServer.Connection.ExecuteCommand(String.Format("clientmove clid={0} cid={1}", Id, channelId))

                    If VirtualServer.Connection.LastCommandSuccess Then
                        _channelId = channelId
                        Return True
                    Else
                        VirtualServer.Connection.ThrowTS3Exception()
                    End If
                End If
            Case Else
                Throw New NotImplementedException(SDK.Resources.TeamSpeak.Message_TeamspeakVersionxNotImplemented(VirtualServer.Connection.TeamspeakVersion))
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Kicks the client. Only version 2 also removes the player from the service's Players
    ''' collection by Id; version 3 does not touch that collection and throws when the command
    ''' fails.
    ''' </summary>
    Public Function Kick() As Boolean

        Select Case VirtualServer.Connection.TeamspeakVersion
            Case 2
                If _service.SelectServer Then
                    _service.Connection.ExecuteCommand("clientkick clid=" & Id)

                    If _service.Connection.LastCommandSuccess Then
                        _service.Players.Remove(Id)
                        Return True
                    End If
                End If
            Case 3
                If VirtualServer.SelectServer() Then
                    VirtualServer.Connection.ExecuteCommand("clientkick clid=" & Id)

                    If VirtualServer.Connection.LastCommandSuccess Then
                        Return True
                    Else
                        VirtualServer.Connection.ThrowTS3Exception()
                    End If
                End If
            Case Else
                Throw New NotImplementedException( _
                    SDK.Resources.TeamSpeak.Message_TeamspeakVersionxNotImplemented(VirtualServer.Connection.TeamspeakVersion))
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Sends a private text message to this client. In version 2 a raw line break would end the
    ''' command line, so CR and LF become spaces. Version 3 escapes the text instead (a space
    ''' becomes \s, a line feed \n), sends with targetmode=1 and the client id as target, and throws
    ''' on failure.
    ''' </summary>
    Public Function SendMessage(ByVal message As String) As Boolean

        Select Case VirtualServer.Connection.TeamspeakVersion
            Case 2
                If VirtualServer.SelectServer() Then
                    VirtualServer.Connection.ExecuteCommand("sendtextmessage target=" & Id & " msg=" & _
                        message.Replace(ControlChars.Cr, " "c).Replace(ControlChars.Lf, " "c))
                    Return VirtualServer.Connection.LastCommandSuccess
                End If
            Case 3
                If VirtualServer.SelectServer() Then
                    VirtualServer.Connection.ExecuteCommand(String.Format("sendtextmessage targetmode=1 target={0} msg={1}", Id, VirtualServer.Connection.Escape(message)))

                    If VirtualServer.Connection.LastCommandSuccess = False Then
                        VirtualServer.Connection.ThrowTS3Exception()
                    End If
                End If
                Return VirtualServer.Connection.LastCommandSuccess

            Case Else
                Throw New NotImplementedException(SDK.Resources.TeamSpeak.Message_TeamspeakVersionxNotImplemented(VirtualServer.Connection.TeamspeakVersion))
        End Select

        Return False
    End Function

    ''' <summary>
    ''' Passes 0, which sends the ban command with no time argument.
    ''' </summary>
    Public Function Ban() As Boolean
        Return Ban(0)
    End Function

    ''' <summary>
    ''' A minutes value of 0 or less sends the ban without a time argument. Version 2 passes minutes
    ''' as timelength, while version 3 passes seconds, so 15 minutes becomes time=900. Only version
    ''' 2 removes the player from Players on success, and version 3 throws on failure.
    ''' </summary>
    Public Function Ban(ByVal minutes As Integer) As Boolean

        Select Case VirtualServer.Connection.TeamspeakVersion
            Case 2
                If VirtualServer.SelectServer() Then
                    If minutes > 0 Then
                        VirtualServer.Connection.ExecuteCommand("clientban client_id=" & Id & " timelength=" & minutes)
                    Else
                        VirtualServer.Connection.ExecuteCommand("clientban client_id=" & Id)
                    End If

                    If VirtualServer.Connection.LastCommandSuccess Then
                        VirtualServer.Players.Remove(Id)
                        Return True
                    End If
                End If
            Case 3
                If VirtualServer.SelectServer() Then
                    If minutes > 0 Then
                        VirtualServer.Connection.ExecuteCommand("banadd clid=" & Id & " time=" & minutes * 60)
                    Else
                        VirtualServer.Connection.ExecuteCommand("banadd clid=" & Id)
                    End If

                    If VirtualServer.Connection.LastCommandSuccess Then
                        Return True
                    Else
                        VirtualServer.Connection.ThrowTS3Exception()
                    End If
                End If
            Case Else
                Throw New NotImplementedException( _
                    SDK.Resources.TeamSpeak.Message_TeamspeakVersionxNotImplemented(VirtualServer.Connection.TeamspeakVersion))
        End Select
        Return False
    End Function

#End Region

End Class
End Namespace
