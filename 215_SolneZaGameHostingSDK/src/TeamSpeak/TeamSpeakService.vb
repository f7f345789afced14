' Manages one virtual server reached through a shared TeamSpeakServerConnection, and branches
' almost every operation on the connection's TeamspeakVersion. The constructors fill _info with
' identity or listing fields and, in some branches, _settings with the server's full settings.
' GetSetting reads _info first, then _settings, loading settings lazily on a miss. Channels,
' players, users, bans, tokens and groups are cached in dictionaries that are filled on first
' property read and refilled by the Reload methods. Most commands need the connection pointed at
' this server first, so SelectServer switches it only when the connection's recorded query unique
' id differs, and Start and Stop reset that id to -1 to force a fresh selection.
Imports System.Collections.Generic
Imports System.Linq
Imports SolneZa.Interfaces
Imports System.Collections
Imports System.Text.RegularExpressions

Namespace TeamSpeak
''' <summary>
''' An instance is built either from a port, which queries the server, or from one line of a server
''' listing, which issues no commands.
''' </summary>
Public Class TeamSpeakService
    ''' <summary>
    ''' The selected-server state lives on this connection, not on the service, so several services
    ''' sharing one connection take turns switching it through SelectServer.
    ''' </summary>
    Dim _connection As TeamSpeakServerConnection
    ''' <summary>
    ''' Port-based constructor: it tries to select the server by port, and the outcome decides
    ''' between a fully loaded instance (status from the server) and a minimal one holding only id
    ''' and port with status Stopped.
    ''' </summary>
    Sub New(ByVal connection As TeamSpeakServerConnection, ByVal port As Integer)
        _connection = connection
        Select Case _connection.TeamspeakVersion
            Case TeamSpeakVersion.Teamspeak2
                ' Connection returns _connection, so this is the same object; the reply is ignored
                ' and only LastCommandSuccess decides the branch.
                Connection.ExecuteCommand(String.Format(n.a(788187923), port))
                If connection.LastCommandSuccess Then
                    ' Recording the port as the current selection lets SelectServer's Teamspeak2
                    ' comparison of Port against GetQueryUniqueId skip a redundant selection
                    ' command later.
                    Connection.SetQueryUniqueId(port)
                    ' _info stays empty in this branch, so Id, Port and the other properties are
                    ' served from _settings through GetSetting's fallback.
                    _info = New Hashtable
                    _settings = New Hashtable
                    Dim lines As String()
                    lines = _connection.ExecuteCommand(n.a(788187905))
                    If _connection.LastCommandSuccess Then
                        For Each line As String In lines
                            ' Each line is split at the first occurrence of the separator and the
                            ' value starts one character past it; for a 10-character line with the
                            ' separator at index 4, the key is characters 0 to 3 and the value
                            ' characters 5 to 9. Hashtable.Add throws on a repeated key, so each
                            ' key may appear only once in the reply.
                            _settings.Add(line.Substring(0, line.IndexOf(n.a(788187914))), line.Substring(line.IndexOf(n.a(788187914)) + 1))
                        Next
                    End If
                    ' Running is set whenever the selection succeeded, even if the settings
                    ' listing above failed and left _settings empty.
                    _status = SolneZa.Interfaces.Server.ServiceStatus.Running
                Else
                    'Didn't find the port in the server manager, the service is likely unused/has been removed
                    _info = New Hashtable
                    ' The id is resolved from the port through the connection, so Id still answers
                    ' for a server that could not be selected.
                    _info.Item(n.a(788153107)) = Connection.GetServerIdByPort(port)
                    _info.Item(n.a(788187954)) = port
                    _status = SolneZa.Interfaces.Server.ServiceStatus.Stopped
                End If
            Case TeamSpeakVersion.Teamspeak3
                ' Teamspeak3 selection by port; the settings query below only runs on the selected
                ' server, so it depends on this succeeding.
                Connection.ExecuteCommand(String.Format(n.a(788187948), port)) ' didn't work w/o it =/ what does use realy do.... 
                If Connection.LastCommandSuccess Then
                    _info = New Hashtable
                    _settings = New Hashtable
                    Dim lines As String()
                    lines = _connection.ExecuteCommand(n.a(788187871))
                    If Connection.LastCommandSuccess Then
                        ' The reply's first line carries all key/value pairs at once and is parsed
                        ' into one Hashtable, replacing the empty table created above.
                        _settings = _connection.ParseSingleHashtable(lines(0))
                    End If
                    ' Status comes from comparing one setting with a fixed value; _info is still
                    ' empty here, so GetSetting answers from the freshly loaded _settings.
                    If GetSetting(n.a(788187848)) = n.a(788187875) Then
                        _status = SolneZa.Interfaces.Server.ServiceStatus.Running
                    Else
                        _status = SolneZa.Interfaces.Server.ServiceStatus.Stopped
                    End If
                    ' Id is read through _settings at this point, so the connection records the
                    ' numeric server id rather than the port, which is what the Teamspeak3 branch
                    ' of SelectServer compares against.
                    Connection.SetQueryUniqueId(Id)
                Else
                    Dim serverId As Integer = Connection.GetServerIdByPort(port)
                    ' The id and port are kept even when the lookup failed, so later calls do not
                    ' fail.
                    _info = New Hashtable
                    ' These keys differ from the Teamspeak2 keys above and match the ones Id and
                    ' Port read for Teamspeak3.
                    _info.Item(n.a(788187792)) = serverId
                    _info.Item(n.a(788187791)) = port
                    _status = SolneZa.Interfaces.Server.ServiceStatus.Stopped
                End If
            Case Else
                Throw New NotImplementedException(n.a(788187808))
        End Select
    End Sub

    ''' <summary>
    ''' Listing-line constructor: all state comes from the given text, and _settings stays Nothing
    ''' until a GetSetting call misses in _info.
    ''' </summary>
    Sub New(ByVal connection As TeamSpeakServerConnection, ByVal serviceInfo As String)
        _connection = connection

        Select Case _connection.TeamspeakVersion
            Case TeamSpeakVersion.Teamspeak2
                ' The line is tab-separated and needs at least four fields: numeric id, numeric
                ' port, quoted name and a state; CType throws if either of the first two is not a
                ' number.
                Dim parts() As String = serviceInfo.Split(Chr(9))

                _info = New Hashtable
                _info.Item(n.a(788153107)) = CType(parts(0), Integer)
                _info.Item(n.a(788187954)) = CType(parts(1), Integer)
                ' Trim(Chr(34)) strips double quotes from both ends, so a field "Lobby" in quotes
                ' is stored as Lobby.
                _info.Item(n.a(788167231)) = parts(2).Trim(Chr(34))
                ' Equals is an exact, case-sensitive match; any other state text counts as
                ' Stopped.
                If parts(3).Equals(n.a(788146397)) Then
                    _status = SolneZa.Interfaces.Server.ServiceStatus.Running
                Else
                    _status = SolneZa.Interfaces.Server.ServiceStatus.Stopped
                End If
            Case TeamSpeakVersion.Teamspeak3
                ' The whole entry becomes _info, so most property reads are answered from the
                ' listing without querying the server.
                _info = _connection.ParseSingleHashtable(serviceInfo)
                ' The status key is found in _info here, so this check does not trigger a settings
                ' load.
                If GetSetting(n.a(788187848)) = n.a(788187875) Then
                    _status = SolneZa.Interfaces.Server.ServiceStatus.Running
                Else
                    _status = SolneZa.Interfaces.Server.ServiceStatus.Stopped
                End If
                ' The key is removed only after status has been decided; a later GetSetting for it
                ' misses _info and falls through to _settings, which loads them from the server.
                _info.Remove(n.a(788187743))
            Case Else
                Throw New NotImplementedException(n.a(788187808))
        End Select
    End Sub
    ''' <summary>
    ''' Holds identity or listing fields and is always consulted before _settings; its key set
    ''' depends on the version and on which constructor branch ran.
    ''' </summary>
    Dim _info As Hashtable
    Public ReadOnly Property Connection() As TeamSpeakServerConnection
        Get
            Return _connection
        End Get
    End Property

    ''' <summary>
    ''' GetSetting returns a string that is converted to Integer implicitly, so the key must be
    ''' present and numeric for this to succeed.
    ''' </summary>
    Public ReadOnly Property Id() As Integer
        Get
            Select Case _connection.TeamspeakVersion
                Case TeamSpeakVersion.Teamspeak2
                    Return GetSetting(n.a(788153107))
                Case TeamSpeakVersion.Teamspeak3
                    Return GetSetting(n.a(788187792))
                Case Else
                    Throw New NotImplementedException(n.a(788187762))
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Gets the Port of the Service.
    ''' </summary>
    ''' <value>The Port of the Service</value>
    ''' <returns>The port of the Server</returns>
    Public ReadOnly Property Port() As Integer
        Get
            Select Case _connection.TeamspeakVersion
                Case TeamSpeakVersion.Teamspeak2
                    ' The Teamspeak2 port may sit under either of two keys depending on how the
                    ' instance was built: the port constructor's selected branch fills only
                    ' _settings, the other paths fill _info, so the first empty key falls back to
                    ' the second.
                    If String.IsNullOrEmpty(GetSetting(n.a(788187954))) Then
                        Return GetSetting(n.a(788187771))
                    Else
                        Return GetSetting(n.a(788187954))
                    End If
                Case TeamSpeakVersion.Teamspeak3
                    Return GetSetting(n.a(788187791))
                Case Else
                    Throw New NotImplementedException(n.a(788164644))
            End Select
        End Get

    End Property

    ''' <summary>
    ''' Get the status of the service
    ''' </summary>
    ''' <value>The status of the service</value>
    ''' <returns>Either Started or Stopped</returns>
    Dim _status As SolneZa.Interfaces.Server.ServiceStatus
    ''' <summary>
    ''' The cached status is only written by the constructors, Start and Stop; it is never
    ''' re-queried from the server.
    ''' </summary>
    Public ReadOnly Property Status() As SolneZa.Interfaces.Server.ServiceStatus
        Get
            Return _status
        End Get
    End Property


    ''' <summary>
    ''' Gets and sets the Name of the TeamSpeak Server
    ''' </summary>
    ''' <value>The name of the Service</value>
    ''' <returns>The name of the Service</returns>
    Public Property Name() As String
        Get
            ' Teamspeak2 and Teamspeak3 store the name under different keys; the Teamspeak2 key is
            ' the same one the listing constructor fills from the quoted third field.
            Select Case _connection.TeamspeakVersion
                Case TeamSpeakVersion.Teamspeak2
                    Return GetSetting(n.a(788167231))
                Case TeamSpeakVersion.Teamspeak3
                    Return GetSetting(n.a(788187664))
                Case Else
                    Throw New NotImplementedException(n.a(788148123))
            End Select
        End Get
        Set(ByVal value As String)
            ' The write only happens when this server can be selected; otherwise the setter does
            ' nothing and the cached value is unchanged.
            If SelectServer() Then
                Select Case _connection.TeamspeakVersion
                    Case TeamSpeakVersion.Teamspeak2
                        SetSetting(n.a(788167231), value)
                    Case TeamSpeakVersion.Teamspeak3
                        SetSetting(n.a(788187664), value)
                    Case Else
                        Throw New NotImplementedException(n.a(788148123))
                End Select
            End If
           
        End Set
    End Property

    ''' <summary>
    ''' Gets and sets the number of Slots for the Service
    ''' </summary>
    ''' <value>The number of Slots for the Service</value>
    ''' <returns>The number of Slots for the Service</returns>
    Public Property Slots() As Integer
        Get
            ' An empty setting returns 0 instead of being converted, so a server without this key
            ' reports zero slots.
            Select Case Connection.TeamspeakVersion
                Case TeamSpeakVersion.Teamspeak2
                    If Not String.IsNullOrEmpty(GetSetting(n.a(788187657))) Then
                        Return GetSetting(n.a(788187657))
                    Else
                        Return 0
                    End If
                Case TeamSpeakVersion.Teamspeak3
                    If Not String.IsNullOrEmpty(GetSetting(n.a(788187687))) Then
                        Return GetSetting(n.a(788187687))
                    Else
                        Return 0
                    End If
                Case Else
                    Throw New NotImplementedException(n.a(788187590))
            End Select
        End Get
        Set(ByVal value As Integer)
            Select Case Connection.TeamspeakVersion
                Case TeamSpeakVersion.Teamspeak2
                    ' The Integer value is passed to SetSetting's String parameter by implicit
                    ' conversion; SetSetting selects the server itself.
                    SetSetting(n.a(788187657), value)
                Case TeamSpeakVersion.Teamspeak3
                    SetSetting(n.a(788187687), value)
                Case Else
                    Throw New NotImplementedException(n.a(788187590))
            End Select

        End Set
    End Property

    ''' <summary>
    ''' Gets and sets the Welcome Message for the Service
    ''' </summary>
    ''' <value>The welcome message for the Service</value>
    ''' <returns>The Welcome Message for the Service</returns>
    Public Property WelcomeMessage() As String
        Get
            ' Reads go through GetSetting, so the first read on an instance without settings
            ' triggers LoadSettings.
            Select Case Connection.TeamspeakVersion
                Case TeamSpeakVersion.Teamspeak2
                    Return GetSetting(n.a(788187594))
                Case TeamSpeakVersion.Teamspeak3
                    Return GetSetting(n.a(788187630))
                Case Else
                    Throw New NotImplementedException(n.a(788187529))
            End Select
        End Get
        Set(ByVal value As String)
            Select Case Connection.TeamspeakVersion
                Case TeamSpeakVersion.Teamspeak2
                    SetSetting(n.a(788187594), value)
                Case TeamSpeakVersion.Teamspeak3
                    SetSetting(n.a(788187630), value)
                Case Else
                    Throw New NotImplementedException(n.a(788187529))
            End Select

        End Set
    End Property

    ''' <summary>
    ''' Gets if the Service is private
    ''' </summary>
    ''' <value>Whether or not the Service has a password</value>
    ''' <returns>True if the Service is private; otherwise False</returns>
    Public ReadOnly Property [Private]() As Boolean
        Get
            Select Case Connection.TeamspeakVersion
                Case TeamSpeakVersion.Teamspeak2
                    ' The service counts as private whenever the password setting differs from one
                    ' fixed value; both branches compare against the same constant but read
                    ' different keys.
                    Return Not GetSetting(n.a(788187558)).Equals(n.a(788139180))
                Case TeamSpeakVersion.Teamspeak3
                    Return Not GetSetting(n.a(788187484)) = n.a(788139180)
                Case Else
                    Throw New NotImplementedException(n.a(788187518))
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Get \ Set the Forward and Post URL of the Web Admin Pannel of the Service
    ''' </summary>
    ''' <value>The linkurl of the Service</value>
    ''' <returns>The linkurl of the Service</returns>
    Public Property WebPostLinkUrl() As String
        Get
            ' Unlike the other properties this reads _settings directly, skipping _info, and uses
            ' the same key for every version; LoadSettings only fetches when _settings is still
            ' Nothing.
            LoadSettings()
            Return CStr(_settings(n.a(788187500)))
        End Get
        Set(ByVal value As String)
            SetSetting(n.a(788187500), value)
        End Set
    End Property

    ''' <summary>
    ''' Get \ Set the Forward and Post URL of the Web Admin Pannel of the Service
    ''' </summary>
    ''' <value>The posturl of the Service</value>
    ''' <returns>The posturl of the Service</returns>
    Public Property WebPostPostUrl() As String
        Get
            ' Same pattern as WebPostLinkUrl, with its own key.
            LoadSettings()
            Return CStr(_settings(n.a(788187393)))
        End Get
        Set(ByVal value As String)
            SetSetting(n.a(788187393), value)
        End Set
    End Property

    ''' <summary>
    ''' Gets the different channels on the Service
    ''' </summary>
    ''' <value>The channels on the Service</value>
    ''' <returns>The channels on the Service</returns>
    Dim _channels As Dictionary(Of Integer, TeamSpeakChannel)
    ''' <summary>
    ''' Loaded on the first read and then returned as the same dictionary; no method here clears
    ''' _channels, so it keeps its first contents.
    ''' </summary>
    Public ReadOnly Property Channels() As Dictionary(Of Integer, TeamSpeakChannel)
        Get
            If _channels Is Nothing Then LoadChannels()
            Return Me._channels
        End Get
    End Property

    ''' <summary>
    ''' Gets a list of all users connected to the Service
    ''' </summary>
    ''' <value>Users connected to the Service</value>
    ''' <returns>Users connected to the Service</returns>
    Dim _players As Dictionary(Of Integer, TeamSpeakPlayer)
    ''' <summary>
    ''' Cached after the first load; ReloadPlayersList replaces it with a fresh query.
    ''' </summary>
    Public ReadOnly Property Players() As Dictionary(Of Integer, TeamSpeakPlayer)
        Get
            If _players Is Nothing Then LoadPlayers()
            Return _players
        End Get
    End Property

    ''' <summary>
    ''' Gets a Dictionary of the Users that can log into the Service
    ''' </summary>
    ''' <value>Users that can log into the Service</value>
    ''' <returns>Users that can log into the Service</returns>
    Dim _users As Dictionary(Of Integer, TeamSpeakUser)
    ''' <summary>
    ''' Cached after the first load; ReloadUserList replaces it with a fresh query.
    ''' </summary>
    Public ReadOnly Property Users() As Dictionary(Of Integer, TeamSpeakUser)
        Get
            If _users Is Nothing Then LoadUsers()
            Return _users
        End Get
    End Property

    ''' <summary>
    ''' Gets a list of currently banned Users
    ''' </summary>
    ''' <value>Banned Users</value>
    ''' <returns>Banned Users</returns>
    Dim _bans As Dictionary(Of Integer, TeamSpeakBan)
    ''' <summary>
    ''' Cached after the first load; ReloadBanList replaces it with a fresh query.
    ''' </summary>
    Public ReadOnly Property Bans() As Dictionary(Of Integer, TeamSpeakBan)
        Get
            If _bans Is Nothing Then LoadBans()
            Return _bans
        End Get
    End Property

    ''' <summary>
    ''' Gets the currently existing Tokens on this Server
    ''' </summary>
    ''' <value>A list of TeamSpeakTokens for this Server</value>
    ''' <returns>a list of TeamSpeakTokens for this Server</returns>
    Dim _tokens As Dictionary(Of String, TeamSpeakToken)
    ''' <summary>
    ''' Keyed by the token text rather than a numeric id.
    ''' </summary>
    Public ReadOnly Property Tokens() As Dictionary(Of String, TeamSpeakToken)
        Get
            If Me._tokens Is Nothing Then Tokenload()
            Return Me._tokens
        End Get
    End Property

    ''' <summary>
    ''' Gets the Servergroups
    ''' </summary>
    ''' <value>The ServerGroups for this server, attention the is only supported for Normal Groups, ignoring templates etc.</value>
    ''' <returns>the ServerGroups for this server</returns>
    Dim _serverGroups As Dictionary(Of Integer, TeamSpeakServerGroup)
    ''' <summary>
    ''' Holds only groups whose ServerGroupType is 1, as filtered in ServerGroupload.
    ''' </summary>
    Public ReadOnly Property ServerGroups() As Dictionary(Of Integer, TeamSpeakServerGroup)
        Get
            If Me._serverGroups Is Nothing Then ServerGroupload()
            Return Me._serverGroups
        End Get
    End Property

    ''' <summary>
    ''' Gets the Channelgroups
    ''' </summary>
    ''' <value>The Channelgroups for this server, attention the is only supported for Normal Groups, ignoring templates etc.</value>
    ''' <returns>the Channelgroups for this server</returns>
    Dim _channelGroups As Dictionary(Of Integer, TeamSpeakChannelGroup)
    ''' <summary>
    ''' Holds only groups whose ChannelGroupType is 1, as filtered in ChannelGroupload.
    ''' </summary>
    Public ReadOnly Property ChannelGroups() As Dictionary(Of Integer, TeamSpeakChannelGroup)
        Get
            If Me._channelGroups Is Nothing Then ChannelGroupload()
            Return Me._channelGroups
        End Get
    End Property

    ''' <summary>
    ''' Reloads the UserList, useful if you've updated the list and want the information to be reflected here
    ''' </summary>
    Public Sub ReloadUserList()
        ' Clearing the field first lets the load run right away instead of waiting for the next
        ' Users read.
        _users = Nothing
        LoadUsers()
    End Sub

    ''' <summary>
    ''' Reloads the List of currently connected players
    ''' </summary>
    ''' <remarks>Useful if you're are reloading / refreshing the list.</remarks>
    Public Sub ReloadPlayersList()
        ' The list is re-queried at once rather than on the next Players read.
        _players = Nothing
        LoadPlayers()
    End Sub

    ''' <summary>
    ''' Reloads the Banlist
    ''' </summary>
    Public Sub ReloadBanList()
        ' The list is re-queried at once rather than on the next Bans read.
        _bans = Nothing
        LoadBans()
    End Sub


    ''' <summary>
    ''' Loads the currently existing Tokens on this Server
    ''' </summary>
    Public Sub ReloadTokenList()
        ' The list is re-queried at once; for Teamspeak2 the load throws NotImplementedException.
        Me._tokens = Nothing
        Tokenload()
    End Sub

    ''' <summary>
    ''' Sets the current Server on the Connection to this server.
    ''' </summary>
    ''' <returns>True if setting the current virtual server was successful</returns>
    Public Function SelectServer() As Boolean
        ' Teamspeak2 identifies the selection by port and Teamspeak3 by server id; for example, if
        ' the connection's recorded id is 5000 and Port is 5000, the method returns True without
        ' sending any command.
        Select Case _connection.TeamspeakVersion
            Case TeamSpeakVersion.Teamspeak2
                If Me.Port = _connection.GetQueryUniqueId() Then
                    Return True
                ElseIf Me.Status = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                    Me.Connection.ExecuteCommand(String.Format(n.a(788187923), Me.Port))
                    ' The new selection is recorded only on success, so the connection's id never
                    ' names a server that was not actually selected.
                    If Me.Connection.LastCommandSuccess Then Me.Connection.SetQueryUniqueId(Me.Port)
                    Return Me.Connection.LastCommandSuccess
                Else
                    Return False
                End If
            Case TeamSpeakVersion.Teamspeak3
                If Me.Id = Me.Connection.GetQueryUniqueId() Then
                    Return True
                Else
                    ' Teamspeak3 attempts the switch whatever the cached status is.
                    Me.Connection.ExecuteCommand(String.Format(n.a(788187430), Me.Id))
                    If Me.Connection.LastCommandSuccess Then Me.Connection.SetQueryUniqueId(Me.Id)
                    Return Me.Connection.LastCommandSuccess
                End If
            Case Else
                Throw New NotImplementedException(n.a(788187344))
        End Select
    End Function

    Private Sub LoadChannels()
        _channels = New Dictionary(Of Integer, TeamSpeakChannel)
        Select Case Me.Connection.TeamspeakVersion
            Case TeamSpeakVersion.Teamspeak2
                ' The Teamspeak2 channel listing puts the port in the command itself and does not
                ' call SelectServer; lines starting with a fixed prefix are skipped.
                For Each line As String In _connection.ExecuteCommand(String.Format(n.a(788187331), Me.Port))
                    If Not line.StartsWith(n.a(788188965)) Then
                        Dim channel As New TeamSpeakChannel(Me, line)
                        ' Dictionary.Add throws if two channels report the same Id.
                        _channels.Add(channel.Id, channel)
                    End If
                Next
            Case TeamSpeakVersion.Teamspeak3
                If Me.SelectServer Then
                    Dim result As String() = Me.Connection.ExecuteCommand(n.a(788187376))
                    ' The Teamspeak3 reply is a single line of '|'-separated entries, so a line
                    ' holding three entries yields three channels; a failed or empty reply raises
                    ' through ThrowTS3Exception here, whereas the user, ban, token and group loads
                    ' leave their dictionary empty instead.
                    If Me.Connection.LastCommandSuccess AndAlso result.Length > 0 Then
                        For Each entry As String In result(0).Split("|"c)
                            Dim channel As New TeamSpeakChannel(Me, entry)
                            _channels.Add(channel.Id, channel)
                        Next
                    Else
                        Me.Connection.ThrowTS3Exception()
                    End If
                Else
                    Me.Connection.ThrowTS3Exception()
                End If
            Case Else
                Throw New NotImplementedException(n.a(788187362))
        End Select
    End Sub

    Private Sub LoadUsers()
        ' The dictionary is created before any command, so a failed selection leaves an empty,
        ' non-Nothing cache and the Users property will not retry on its own.
        _users = New Dictionary(Of Integer, TeamSpeakUser)
        Select Case Me.Connection.TeamspeakVersion
            Case TeamSpeakVersion.Teamspeak2
                ' For Teamspeak2 a failed selection just leaves the list empty, without an
                ' exception.
                If Me.SelectServer Then
                    For Each line As String In _connection.ExecuteCommand(n.a(788187293))
                        If Not line.StartsWith(n.a(788188965)) Then
                            Dim user As New TeamSpeakUser(Me, line)
                            ' Add throws if two users share an Id.
                            _users.Add(user.Id, user)
                        End If
                    Next
                End If
            Case TeamSpeakVersion.Teamspeak3
                If Me.SelectServer Then
                    Dim result As String() = Me.Connection.ExecuteCommand(n.a(788187278))
                    ' A failed or empty Teamspeak3 reply leaves the list empty without raising.
                    If Me.Connection.LastCommandSuccess AndAlso result.Length > 0 Then
                        For Each entry As String In result(0).Split("|"c)
                            Dim user As New TeamSpeakUser(Me, entry)
                            _users.Add(user.Id, user)
                        Next
                    End If
                Else
                    Me.Connection.ThrowTS3Exception()

                End If
            Case Else
                Throw New NotImplementedException(n.a(788187311))
        End Select
    End Sub

    Private Sub LoadBans()
        _bans = New Dictionary(Of Integer, TeamSpeakBan)
        Select Case Me.Connection.TeamspeakVersion
            Case TeamSpeakVersion.Teamspeak2
                If Me.SelectServer Then
                    For Each line As String In _connection.ExecuteCommand(n.a(788187231))
                        ' The Teamspeak2 ban listing skips lines with a different prefix from the
                        ' one used for channels and users.
                        If Not line.StartsWith(n.a(788187213)) Then
                            Dim ban As New TeamSpeakBan(Me, line)
                            _bans.Add(ban.Id, ban)
                        End If
                    Next
                End If
            Case TeamSpeakVersion.Teamspeak3
                If Me.SelectServer Then
                    ' Teamspeak3 sends the same command constant as the Teamspeak2 branch and
                    ' parses the reply as '|'-separated entries.
                    Dim result As String() = _connection.ExecuteCommand(n.a(788187231))
                    If Me.Connection.LastCommandSuccess AndAlso result.Length > 0 Then
                        For Each entry As String In result(0).Split("|"c)
                            Dim ban As New TeamSpeakBan(Me, entry)
                            _bans.Add(ban.Id, ban)
                        Next
                    End If
                Else
                    Me.Connection.ThrowTS3Exception()

                End If
            Case Else
                Throw New NotImplementedException(n.a(788187248))
        End Select
    End Sub

    ''' <summary>
    ''' Loads the currently existing Tokens on this Server
    ''' </summary>
    Private Sub Tokenload()
        ' The field is assigned before the version check, so after the Teamspeak2 exception a
        ' second Tokens read finds it non-Nothing and returns the empty dictionary.
        Me._tokens = New Dictionary(Of String, TeamSpeakToken)
        Select Case Me.Connection.TeamspeakVersion
            Case TeamSpeakVersion.Teamspeak2
                Throw New NotImplementedException(n.a(788187239))
            Case TeamSpeakVersion.Teamspeak3
                If Me.SelectServer Then
                    Dim result As String() = _connection.ExecuteCommand(n.a(788187152))
                    If Me.Connection.LastCommandSuccess AndAlso result.Length > 0 Then
                        Dim entries() As String = result(0).Split("|"c)
                        For Each entry As String In entries
                            Dim token As New TeamSpeakToken(Me, entry)
                            ' Add throws if two entries carry the same token text.
                            Me._tokens.Add(token.Token, token)
                        Next
                    End If
                Else
                    Me.Connection.ThrowTS3Exception()
                End If
            Case Else
                Throw New NotImplementedException(n.a(788187239))
        End Select
    End Sub

    ''' <summary>
    ''' Loads the currently existing ServerGroups on this Service. These are the usergroups, 
    ''' </summary>
    Private Sub ServerGroupload()
        ' As with tokens, the empty dictionary is stored before the Teamspeak2 exception.
        Me._serverGroups = New Dictionary(Of Integer, TeamSpeakServerGroup)
        Select Case Me.Connection.TeamspeakVersion
            Case TeamSpeakVersion.Teamspeak2
                Throw New NotImplementedException(n.a(788187136))
            Case TeamSpeakVersion.Teamspeak3
                If Me.SelectServer Then
                    Dim result As String() = _connection.ExecuteCommand(n.a(788187199))
                    If Me.Connection.LastCommandSuccess AndAlso result.Length > 0 Then
                        Dim entries() As String = result(0).Split("|"c)
                        For Each entry As String In entries
                            Dim group As New TeamSpeakServerGroup(Me, entry)
                            ' Only type 1 groups are kept; every other type is parsed and then
                            ' dropped.
                            If group.ServerGroupType = 1 Then Me._serverGroups.Add(group.Id, group)
                        Next
                    End If
                Else
                    Me.Connection.ThrowTS3Exception()
                End If
            Case Else
                Throw New NotImplementedException(n.a(788187136))
        End Select
    End Sub

    ''' <summary>
    ''' Loads the currently existing ChannelGroups on this Service. 
    ''' </summary>
    Private Sub ChannelGroupload()
        ' As with server groups, the empty dictionary is stored before the Teamspeak2 exception.
        Me._channelGroups = New Dictionary(Of Integer, TeamSpeakChannelGroup)
        Select Case Me.Connection.TeamspeakVersion
            Case TeamSpeakVersion.Teamspeak2
                Throw New NotImplementedException(n.a(788187093))
            Case TeamSpeakVersion.Teamspeak3
                If Me.SelectServer Then
                    Dim result As String() = _connection.ExecuteCommand(n.a(788187085))
                    If Me.Connection.LastCommandSuccess AndAlso result.Length > 0 Then
                        Dim entries() As String = result(0).Split("|"c)
                        For Each entry As String In entries
                            Dim group As New TeamSpeakChannelGroup(Me, entry)
                            ' Only type 1 channel groups are kept, mirroring ServerGroupload.
                            If group.ChannelGroupType = 1 Then Me._channelGroups.Add(group.Id, group)
                        Next
                    End If
                Else
                    Me.Connection.ThrowTS3Exception()
                End If
            Case Else
                Throw New NotImplementedException(n.a(788187093))
        End Select
    End Sub

    ''' <summary>
    ''' Teamspeak2 lists players by port without selecting the server; Teamspeak3 selects first and
    ''' keeps only entries whose ClientType is 0.
    ''' </summary>
    Private Sub LoadPlayers()
        _players = New Dictionary(Of Integer, TeamSpeakPlayer)
        Select Case Me.Connection.TeamspeakVersion
            Case TeamSpeakVersion.Teamspeak2
                ' Lines starting with a fixed prefix are skipped, and every other line becomes a
                ' TeamSpeakPlayer.
                For Each line As String In _connection.ExecuteCommand(String.Format(n.a(788187108), Me.Port))
                    If Not line.StartsWith(n.a(788187113)) Then
                        Dim player As New TeamSpeakPlayer(Me, line)
                        _players.Add(player.Id, player)
                    End If
                Next
            Case TeamSpeakVersion.Teamspeak3
                If Me.SelectServer Then
                    Dim result As String() = _connection.ExecuteCommand(n.a(788187036))
                    If Me.Connection.LastCommandSuccess AndAlso result.Length > 0 Then
                        For Each entry As String In result(0).Split("|"c)
                            Dim player As New TeamSpeakPlayer(Me, entry)
                            ' Entries with any other ClientType are parsed but left out of the
                            ' dictionary.
                            If player.ClientType = 0 Then
                                _players.Add(player.Id, player)
                            End If
                        Next
                    End If
                Else
                    Me.Connection.ThrowTS3Exception()
                End If
            Case Else
                Throw New NotImplementedException(n.a(788187021))
        End Select
    End Sub

    ''' <summary>
    ''' Returns a setting from the service
    ''' </summary>
    Public Function GetSetting(ByVal key As String) As String
        ' Lookup order is _info, then _settings, then String.Empty; _info values stored as
        ' Integers come back converted, so an id of 3 is returned as "3".
        If _info.ContainsKey(key) Then Return _info.Item(key)
        ' LoadSettings can leave _settings Nothing (a failed Teamspeak3 selection), which is why
        ' the next line checks for Nothing again.
        If _settings Is Nothing Then LoadSettings()
        If _settings IsNot Nothing AndAlso _settings.ContainsKey(key) Then Return _settings(key)
        Return String.Empty
    End Function

    Public Sub SetSetting(ByVal key As String, ByVal value As String)
        Try
            ' Settings are loaded before the write so the cache update after the command has a
            ' table to work on.
            If _settings Is Nothing Then LoadSettings()
            Select Case _connection.TeamspeakVersion
                Case TeamSpeakVersion.Teamspeak2
                    If SelectServer() Then
                        ' The Teamspeak2 command carries key and value unescaped, and a failure is
                        ' not reported; the cache below is updated either way.
                        Connection.ExecuteCommand(String.Format(n.a(788187071), key, value))
                    End If
                Case TeamSpeakVersion.Teamspeak3
                    If SelectServer() Then
                        ' Teamspeak3 includes the server id and passes the value through
                        ' Connection.Escape before formatting.
                        Connection.ExecuteCommand(String.Format(n.a(788186967), Id, key, Connection.Escape(value)))
                        ' The Teamspeak3 failure raised here is caught below and wrapped.
                        If Not Connection.LastCommandSuccess Then
                            Connection.ThrowTS3Exception()
                        End If
                    End If
                Case Else
                    Throw New NotImplementedException(n.a(788186952))
            End Select
            'Update what we would expect to be in the Dictionary
            If _info.ContainsKey(key) Then _info.Item(key) = value
            ' Only keys already cached are updated; a key that was not there before is not added
            ' to either table.
            If _settings.ContainsKey(key) Then _settings.Item(key) = value

        Catch ex As Exception
            ' Every exception from the block, including NotImplementedException and the one from
            ' ThrowTS3Exception, is rethrown as a plain Exception whose message includes the key
            ' and value and whose InnerException is the original.
            Throw New Exception(String.Format(n.a(788187001), key, value), ex)
        End Try
    End Sub


    ''' <summary>
    ''' Runs only while _settings is Nothing. Teamspeak2 creates the empty table before selecting,
    ''' so a failed selection leaves an empty table that is never refetched; Teamspeak3 leaves
    ''' Nothing on failure, so later calls try again. Other versions leave it untouched.
    ''' </summary>
    Private Sub LoadSettings()
        If _settings Is Nothing Then
            Select Case _connection.TeamspeakVersion
                Case TeamSpeakVersion.Teamspeak2
                    _settings = New Hashtable
                    If Not SelectServer() Then Exit Sub
                    Dim lines As String() = _connection.ExecuteCommand(n.a(788187905))
                    If Not _connection.LastCommandSuccess Then Exit Sub
                    For Each line As String In lines
                        ' Same first-separator split as the port constructor, with the same
                        ' one-entry-per-key requirement.
                        _settings.Add(line.Substring(0, line.IndexOf(n.a(788187914))), line.Substring(line.IndexOf(n.a(788187914)) + 1))
                    Next
                Case TeamSpeakVersion.Teamspeak3
                    If Not SelectServer() Then Exit Sub
                    Dim result As String() = _connection.ExecuteCommand(n.a(788187871))
                    ' The whole settings set comes from the first reply line, as in the port
                    ' constructor.
                    If _connection.LastCommandSuccess Then _settings = _connection.ParseSingleHashtable(result(0))
            End Select
        End If
    End Sub
    ''' <summary>
    ''' The full settings of the selected server, fetched lazily by LoadSettings and kept in sync by
    ''' SetSetting.
    ''' </summary>
    Dim _settings As Hashtable

    ''' <summary>
    ''' Sets the Password of the Service to the given value
    ''' </summary>
    ''' <param name="password">either an Empty String, the keyword for a random password, or the password to use.</param>
    Public Function SetPassword(ByVal password As String) As Boolean
        ' For Teamspeak2 an empty password is sent as a fixed keyword, that same keyword is
        ' replaced by a 5-character string from RandomString, and any other text is sent as is;
        ' Teamspeak3 passes the text unchanged under a different key.
        If SelectServer() Then
            Select Case _connection.TeamspeakVersion
                Case TeamSpeakVersion.Teamspeak2
                    Select Case password
                        Case String.Empty
                            SetSetting(n.a(788187558), n.a(788186909))
                        Case n.a(788186909)
                            SetSetting(n.a(788187558), SolneZa.SDK.Misc.Random.RandomString(5, False, True))
                        Case Else
                            SetSetting(n.a(788187558), password)
                    End Select
                Case TeamSpeakVersion.Teamspeak3
                    SetSetting(n.a(788186883), password)
                Case Else
                    Throw New NotImplementedException(String.Format(n.a(788186912), Connection.TeamspeakVersion))
            End Select
            ' The result reflects the last command SetSetting sent; when SelectServer fails the
            ' function reaches its end without a Return and yields the Boolean default, False.
            Return _connection.LastCommandSuccess
        End If
    End Function

    ''' <summary>
    ''' Starts the TeamSpeak Server Instance
    ''' </summary>
    Public Function Start() As Boolean
        ' Resetting the recorded selection to -1 makes the next SelectServer always send a
        ' selection command, since starting changes the server's state.
        _connection.SetQueryUniqueId(-1)
        Select Case Connection.TeamspeakVersion
            Case TeamSpeakVersion.Teamspeak2
                ' The Teamspeak2 start command is addressed by Id rather than by the current
                ' selection.
                _connection.ExecuteCommand(String.Format(n.a(788186869), Id))
                If _connection.LastCommandSuccess Then
                    _status = SolneZa.Interfaces.Server.ServiceStatus.Running
                    'Reload the hashtable so we get the new information
                    _settings = Nothing
                    ' Settings are dropped and refetched so they describe the running server.
                    LoadSettings()
                End If
                Start = _connection.LastCommandSuccess
            Case TeamSpeakVersion.Teamspeak3
                ' The id is captured before _info is replaced, because the new _info holds only
                ' the id and Id reads it from there.
                Dim serverId As Integer = Me.Id()
                _connection.ExecuteCommand(String.Format(n.a(788186851), serverId))
                If _connection.LastCommandSuccess Then
                    _status = SolneZa.Interfaces.Server.ServiceStatus.Running
                    ' Other fields formerly in _info, such as the port, are now answered from the
                    ' reloaded _settings.
                    _info = New Hashtable
                    _info.Item(n.a(788187792)) = serverId
                    _settings = Nothing
                    LoadSettings()
                    If SelectServer() Then
                        ' An extra command runs on the newly selected server; its result is not
                        ' checked, and Start reports True once the start command itself has
                        ' succeeded.
                        _connection.ExecuteCommand(n.a(788186757))
                    End If
                    Start = True
                Else
                    ' A failed Teamspeak3 start raises instead of returning False; versions other
                    ' than the two handled here leave the Boolean default, False.
                    Connection.ThrowTS3Exception()
                End If
        End Select

    End Function

    ''' <summary>
    ''' Restarts the TeamSpeak Server Instance
    ''' </summary>
    Public Function Restart() As Boolean
        ' Start is attempted only when Stop reports success.
        If Not [Stop]() Then Return False
        Return Start()
    End Function

    ''' <summary>
    ''' Stops the TeamSpeak Server Instance
    ''' </summary>
    ''' <returns>Whether the stop was successful</returns>
    Public Function [Stop]() As Boolean
        ' Forces the next SelectServer to issue a real selection command.
        _connection.SetQueryUniqueId(-1)
        Select Case Me.Connection.TeamspeakVersion
            Case TeamSpeakVersion.Teamspeak2
                If SelectServer() Then
                    ' The Teamspeak2 stop command names no server and acts on the one just
                    ' selected.
                    _connection.ExecuteCommand(n.a(788186792))
                    If _connection.LastCommandSuccess Then 'StopCode worked
                        _status = SolneZa.Interfaces.Server.ServiceStatus.Stopped
                    End If
                    Return _connection.LastCommandSuccess
                Else
                    Return False
                End If
            Case TeamSpeakVersion.Teamspeak3
                If SelectServer() Then
                    ' Teamspeak3 runs one command on the selected server first, without checking
                    ' it, then sends the stop command by Id whether or not the selection worked.
                    _connection.ExecuteCommand(n.a(788186713))
                End If
                _connection.ExecuteCommand(String.Format(n.a(788186732), Id))
                If _connection.LastCommandSuccess Then 'Stopcode worked
                    _status = SolneZa.Interfaces.Server.ServiceStatus.Stopped
                    ' The selection is reset again because SelectServer just recorded this
                    ' server's id on the connection.
                    _connection.SetQueryUniqueId(-1)
                    Return True
                Else
                    Return False
                End If
            Case Else
                Throw New NotImplementedException(n.a(788186629))
        End Select
    End Function

    ''' <summary>
    ''' Deletes the TeamSpeak Service Instance
    ''' </summary>
    Public Function Delete() As Boolean
        ' Stop's result is ignored; deletion is attempted either way.
        Me.[Stop]()

        Select Case Me.Connection.TeamspeakVersion
            Case TeamSpeakVersion.Teamspeak2
                Connection.ExecuteCommand(String.Format(n.a(788186632), Me.Id))
                'deletion worked
                If _connection.LastCommandSuccess Then
                    ' On success both caches are dropped, so the instance no longer holds any
                    ' server data.
                    _settings = Nothing
                    _info = Nothing
                End If
            Case TeamSpeakVersion.Teamspeak3
                Connection.ExecuteCommand(String.Format(n.a(788186660), Id))
                If Connection.LastCommandSuccess Then
                    _settings = Nothing
                    _info = Nothing
                Else
                    ' A failed Teamspeak3 deletion raises rather than returning False.
                    Connection.ThrowTS3Exception()
                End If
            Case Else
                Throw New NotImplementedException(n.a(788186591))
        End Select

        ' Reports the last command's outcome, which for Teamspeak2 is the deletion result.
        Return _connection.LastCommandSuccess
    End Function

    ''' <summary>
    ''' Sends a message to the TeamSpeak Service
    ''' </summary>
    ''' <param name="message">the message to be sent to the TeamSpeak Service</param>
    ''' <returns>Whether sending the message was successful</returns>
    Public Function SendMessage(ByVal message As String) As Boolean
        ' Teamspeak2 sends the message unescaped and returns the Boolean default, False, when
        ' selection fails; Teamspeak3 escapes it, includes the id, and raises on a failed send.
        Select Case _connection.TeamspeakVersion
            Case TeamSpeakVersion.Teamspeak2
                If SelectServer() Then
                    Connection.ExecuteCommand(String.Format(n.a(788186572), message))
                    Return Connection.LastCommandSuccess
                End If
            Case TeamSpeakVersion.Teamspeak3
                If SelectServer() Then
                    Connection.ExecuteCommand(String.Format(n.a(788186611), Id, Connection.Escape(message)))
                    If Not Connection.LastCommandSuccess Then Connection.ThrowTS3Exception()
                End If
                Return Connection.LastCommandSuccess
            Case Else
                Throw New NotImplementedException(n.a(788181056))
        End Select
    End Function
End Class
End Namespace
