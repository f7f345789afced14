Namespace TeamSpeak
#Region "Class: Channel"
    ''' <summary>
    ''' Represents a channel or room
    ''' </summary>
    Public Class TeamSpeakChannel
        ''' <summary>
        ''' The version 3 path fills only id, parent, order and name; there codec, max users and
        ''' flags are 0 and the topic is empty.
        ''' </summary>
        Private _service As TeamSpeakService, _id As Integer, _codec As Integer, _parent As Integer, _order As Integer,
                _maxusers As Integer, _name As String, _flags As Integer
        Private _topic As String
        ''' <summary>
        ''' Nothing means not yet computed; FullName fills it on first read.
        ''' </summary>
        Private _fullName As String = Nothing

        ''' <summary>
        ''' Creates a new instance of the TSChannelObject
        ''' </summary>
        ''' <param name="channelInfo">Channel information, as returned via query</param>
        Public Sub New(service As TeamSpeakService, channelInfo As String)
            ' Assigned before the Select because VirtualServer reads _service.
            _service = service
            Select Case VirtualServer.Connection.TeamspeakVersion
                Case 2
                    ' Version 2 rows are tab-separated in the order id, codec, parent, order, max
                    ' users, name, flags and topic. Name and topic lose their surrounding double
                    ' quotes, and a row with fewer than eight fields throws when indexed.
                    Dim s As String() = channelInfo.Split(Chr(9))
                    _id = CInt(s(0))
                    _codec = CInt(s(1))
                    _parent = CInt(s(2))
                    _order = CInt(s(3))
                    _maxusers = CInt(s(4))
                    _name = s(5).Trim(Chr(34))
                    _flags = CInt(s(6))
                    _topic = s(7).Trim(Chr(34))
                Case 3
                    ' Version 3 data is parsed into key/value pairs, and the keys read are cid,
                    ' pid, order and channel_name.
                    Dim groupInfo As Hashtable = VirtualServer.Connection.ParseSingleHashtable(channelInfo)
                    _id = CInt(groupInfo("cid"))
                    _codec = 0
                    _parent = CInt(groupInfo("pid"))
                    _order = CInt(groupInfo("order"))
                    _maxusers = 0
                    _name = CStr(groupInfo("channel_name"))
                    _flags = 0
                    _topic = String.Empty
                Case Else
                    ' Any other server version stops construction.
                    Throw New NotImplementedException("Not implemented")
            End Select
        End Sub

        ''' <summary>
        ''' Virtual Server
        ''' </summary>
        Public ReadOnly Property VirtualServer As TeamSpeakService
            Get
                Return _service
            End Get
        End Property

        ''' <summary>
        ''' Channel ID (CID)
        ''' </summary>
        Public ReadOnly Property Id As Integer
            Get
                Return _id
            End Get
        End Property

        ''' <summary>
        ''' Codec/voice quality
        ''' </summary>
        Public ReadOnly Property Codec As Integer
            Get
                Return _codec
            End Get
        End Property

        ''' <summary>
        ''' Parent channel ID
        ''' </summary>
        Public ReadOnly Property Parent As Integer
            Get
                Return _parent
            End Get
        End Property

        ''' <summary>
        ''' Channel order
        ''' </summary>
        Public ReadOnly Property Order As Integer
            Get
                Return _order
            End Get
        End Property

        ''' <summary>
        ''' Maximum users
        ''' </summary>
        Public ReadOnly Property MaxUsers As Integer
            Get
                Return _maxusers
            End Get
        End Property

        ''' <summary>
        ''' Name
        ''' </summary>
        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        ''' <summary>
        ''' Full name
        ''' </summary>
        Public ReadOnly Property FullName As String
            Get
                ' Computed once and cached: the first read copies Name, and later reads return
                ' that copy.
                If _fullName Is Nothing Then
                    _fullName = Name
                End If
                Return _fullName
            End Get
        End Property

        ''' <summary>
        ''' Channel flags
        ''' </summary>
        Public ReadOnly Property Flags As Integer
            Get
                Return _flags
            End Get
        End Property

        ''' <summary>
        ''' Channel Topic
        ''' </summary>
        Public ReadOnly Property Topic As String
            Get
                Return _topic
            End Get
        End Property
    End Class

#End Region
End Namespace
