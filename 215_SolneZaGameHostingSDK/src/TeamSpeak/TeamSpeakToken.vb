' Represents one TeamSpeak privilege key. It is either parsed from a server reply or built empty
' so it can be created. The parsing constructor fills the fields from the key/value table that the
' connection's ParseSingleHashtable returns, and GroupName and ChannelName resolve the stored ids
' through the owning service's lookup tables. Save sends tokenadd and Delete sends tokendelete
' over the service's shared connection, after selecting the virtual server, and then read
' LastCommandSuccess for that command. Only protocol version 3 is handled; the other versions
' raise NotImplementedException.
Imports SolneZa.GameHosting.SDK.Objects
Namespace TeamSpeak
Public Class TeamSpeakToken

    ''' <summary>
    ''' Owning service that supplies the connection and the group and channel tables; it is assigned
    ''' only in the constructors.
    ''' </summary>
    Private _virtualserver As TeamSpeakService

    Public ReadOnly Property VirtualServer() As TeamSpeakService
        Get
            Return _virtualserver
        End Get
    End Property

    Private _token As String

    Public ReadOnly Property Token() As String
        Get
            Return _token
        End Get
    End Property

    ''' <summary>
    ''' Kept as Integer so the raw token_type value can be assigned directly; the TokenType property
    ''' converts to and from the enum.
    ''' </summary>
    Private _tokentype As Integer

    Public Property TokenType() As TeamSpeakTokenType
        Get
            Return _tokentype
        End Get
        Set(ByVal value As TeamSpeakTokenType)
            _tokentype = value
        End Set
    End Property

    Private _groupid As Integer

    Public Property GroupId() As Integer
        Get
            Return _groupid
        End Get
        Set(ByVal value As Integer)
            _groupid = value
        End Set
    End Property

    ''' <summary>
    ''' Server-group tokens look the id up in the server group table, and every other type uses the
    ''' channel group table; a missing id is returned as its number in text, e.g. a missing id 8
    ''' gives "8".
    ''' </summary>
    Public ReadOnly Property GroupName() As String
        Get
            Select Case Me.TokenType
                Case TeamSpeakTokenType.ServerGroup
                    If Me.VirtualServer.ServerGroups.ContainsKey(Me.GroupId) Then
                        Return Me.VirtualServer.ServerGroups.Item(Me.GroupId).Name
                    Else
                        Return Me.GroupId
                    End If
                Case Else
                    If Me.VirtualServer.ChannelGroups.ContainsKey(Me.GroupId) Then
                        Return Me.VirtualServer.ChannelGroups.Item(Me.GroupId).Name
                    Else
                        Return Me.GroupId
                    End If
            End Select
        End Get
    End Property

    Private _channelid As Integer

    Public Property ChannelId() As Integer
        Get
            Return _channelid
        End Get
        Set(ByVal value As Integer)
            _channelid = value
        End Set
    End Property

    ''' <summary>
    ''' Server-group tokens are not tied to a channel and yield an empty string; every other type
    ''' reads the channel's FullName by its id.
    ''' </summary>
    Public ReadOnly Property ChannelName() As String
        Get
            Select Case Me.TokenType
                Case TeamSpeakTokenType.ServerGroup
                    Return String.Empty
                Case Else
                    Return Me.VirtualServer.Channels.Item(Me.ChannelId).FullName
            End Select
        End Get
    End Property

    Private _createdon As DateTime

    ''' <summary>
    ''' Stored in UTC and passed through UniversalTimeToCurrentTimeZone on each read, so callers
    ''' never see the raw stored value.
    ''' </summary>
    Public ReadOnly Property CreatedOn() As DateTime
        Get
            Return SolneZa.SDK.Misc.Dates.UniversalTimeToCurrentTimeZone(_createdon)
        End Get
    End Property

    Private _description As String

    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            _description = value
        End Set
    End Property

    ''' <summary>
    ''' Builds an empty token to be filled in and created with Save; Token and CreatedOn stay unset
    ''' until Save succeeds.
    ''' </summary>
    Public Sub New(ByVal service As TeamSpeakService)
        _virtualserver = service
    End Sub

    Public Sub New(ByVal service As TeamSpeakService, ByVal tokenInfo As String)
        _virtualserver = service
        Dim startdate As DateTime = New DateTime(1970, 1, 1, 0, 0, 0, 0)

        ' token_id1 holds the group id and token_id2 the channel id; the parsed text values are
        ' converted by implicit conversion.
        Dim s As Hashtable = _virtualserver.Connection.ParseSingleHashtable(tokenInfo)
        _token = s.Item("token")

        _tokentype = s.Item("token_type")
        _groupid = s.Item("token_id1")
        _channelid = s.Item("token_id2")
        ' token_created counts seconds since the Unix epoch, e.g. 86400 gives 1970-01-02 00:00;
        ' the value is then marked as UTC so CreatedOn can convert it.
        _createdon = startdate.AddSeconds(s.Item("token_created"))
        _createdon = DateTime.SpecifyKind(_createdon, DateTimeKind.Utc)
        _description = s.Item("token_description")
    End Sub

    Public Sub Save()
        Select Case VirtualServer.Connection.TeamspeakVersion
            Case 2
                Throw New NotImplementedException(SolneZa.Language.Strings.UnsupportedFeature)
            Case 3
                ' The command applies to whichever virtual server is selected on the shared
                ' connection, so the selection must succeed first; otherwise the connection's
                ' error is raised.
                If VirtualServer.SelectServer = True Then
                    Dim res As String() = Nothing

                    Select Case Me.TokenType
                        Case TeamSpeakTokenType.ServerGroup
                            ' Server-group tokens send tokenid2 as 0 because they carry no
                            ' channel; only the description is escaped, and the numeric fields are
                            ' sent as they are.
                            res = VirtualServer.Connection.ExecuteCommand(String.Format("tokenadd tokentype={0} tokenid1={1} tokenid2=0 tokendescription={2}", _tokentype, Me.GroupId, VirtualServer.Connection.Escape(Me.Description)))

                        Case TeamSpeakTokenType.ChannelGroup
                            res = VirtualServer.Connection.ExecuteCommand(String.Format("tokenadd tokentype={0} tokenid1={1} tokenid2={2} tokendescription={3}", _tokentype, Me.GroupId, Me.ChannelId, VirtualServer.Connection.Escape(Me.Description)))
                        Case Else
                            Throw New NotImplementedException(SolneZa.Language.Strings.UnsupportedFeature)


                    End Select

                    If VirtualServer.Connection.LastCommandSuccess = True Then
                        ' The first reply line holds the new key; only Token and CreatedOn are
                        ' updated, and every other field keeps what the caller set.
                        Dim properties As Hashtable = VirtualServer.Connection.ParseSingleHashtable(res(0))

                        _token = properties.Item("token")
                        _createdon = DateTime.Now.ToUniversalTime
                        _createdon = DateTime.SpecifyKind(_createdon, DateTimeKind.Utc)

                    Else
                        VirtualServer.Connection.ThrowTS3Exception()
                    End If
                Else
                    VirtualServer.Connection.ThrowTS3Exception()
                End If
            Case Else
                Throw New NotImplementedException(SolneZa.Language.Strings.UnsupportedFeature)
        End Select
    End Sub

    Public Sub Delete()
        Select Case VirtualServer.Connection.TeamspeakVersion
            Case 2
                Throw New NotImplementedException(SolneZa.Language.Strings.UnsupportedFeature)
            Case 3
                ' When selecting the server fails, no command is sent; a failed delete raises the
                ' connection's error.
                If VirtualServer.SelectServer = True Then

                    Call VirtualServer.Connection.ExecuteCommand(String.Format("tokendelete token={0}", VirtualServer.Connection.Escape(Me.Token)))

                    If VirtualServer.Connection.LastCommandSuccess = False Then
                        VirtualServer.Connection.ThrowTS3Exception()
                    End If

                End If
            Case Else
                Throw New NotImplementedException(SolneZa.Language.Strings.UnsupportedFeature)
        End Select

    End Sub

End Class
End Namespace
