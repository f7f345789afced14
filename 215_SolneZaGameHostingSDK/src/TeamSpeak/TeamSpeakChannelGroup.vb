Namespace TeamSpeak
#Region "Class: ChannelGroup"
    ''' <summary>
    ''' Represents a channel group
    ''' </summary>
    Public Class TeamSpeakChannelGroup
        Private _service As TeamSpeakService, _id As Integer, _name As String, _groupType As Integer, _iconId As Integer,
                _savedb As Integer

        ''' <summary>
        ''' Creates a new instance of the class
        ''' </summary>
        ''' <param name="service">Service</param>
        ''' <param name="channelGroupInfo">Information retrieved via the server query</param>
        Public Sub New(service As TeamSpeakService, channelGroupInfo As String)
            _service = service
            Dim groupInfo As Hashtable = _service.Connection.ParseSingleHashtable(channelGroupInfo)
            _id = CInt(groupInfo("cgid"))
            _name = CStr(groupInfo("name"))
            _groupType = CInt(groupInfo("type"))
            _iconId = CInt(groupInfo("iconid"))
            _savedb = CInt(groupInfo("savedb"))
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
        ''' Group ID
        ''' </summary>
        Public ReadOnly Property Id As Integer
            Get
                Return _id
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
        ''' Group type
        ''' </summary>
        Public ReadOnly Property ChannelGroupType As Integer
            Get
                Return _groupType
            End Get
        End Property

        ''' <summary>
        ''' Icon ID for this group
        ''' </summary>
        Public ReadOnly Property IconId As Integer
            Get
                Return _iconId
            End Get
        End Property

        Public ReadOnly Property SaveDb As Integer
            Get
                Return _savedb
            End Get
        End Property
    End Class
#End Region
End Namespace
