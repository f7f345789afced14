' Holds one server group record of a virtual server as read-only values. The constructor parses a
' single key=value record through the owning service's Connection and stores it, and nothing is
' fetched again afterwards.
Namespace TeamSpeak
Public Class TeamSpeakServerGroup
    Private _service As TeamSpeakService
    Private _serverGroupId As Integer
    Private _name As String
    Private _serverGroupType As Integer
    Private _iconId As Integer
    Private _saveDB As Integer

    ''' <summary>
    ''' A missing numeric key becomes 0 through CInt, and non-numeric text throws
    ''' InvalidCastException. For example, 'sgid=6 name=Admin\sGroup type=1 iconid=0 savedb=1' gives
    ''' Id 6 and Name 'Admin Group'.
    ''' </summary>
    Public Sub New(ByVal service As TeamSpeakService, ByVal serverGroupInfo As String)
        _service = service
        Dim args As Hashtable = _service.Connection.ParseSingleHashtable(serverGroupInfo)

        _serverGroupId = CInt(args("sgid"))
        _name = CStr(args("name"))
        _serverGroupType = CInt(args("type"))
        _iconId = CInt(args("iconid"))
        _saveDB = CInt(args("savedb"))
    End Sub

#Region " Properties"

    Public ReadOnly Property VirtualServer() As TeamSpeakService
        Get
            Return _service
        End Get
    End Property

    Public ReadOnly Property Id() As Integer
        Get
            Return _serverGroupId
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property

    Public ReadOnly Property ServerGroupType() As Integer
        Get
            Return _serverGroupType
        End Get
    End Property

    Public ReadOnly Property IconId() As Integer
        Get
            Return _iconId
        End Get
    End Property

    Public ReadOnly Property SaveDb() As Integer
        Get
            Return _saveDB
        End Get
    End Property

#End Region

End Class
End Namespace
