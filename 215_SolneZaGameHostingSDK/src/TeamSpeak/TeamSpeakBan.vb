#Region "Imports"

Imports SolneZa.SDK.Misc
#End Region

Namespace TeamSpeak
#Region "Class: Ban"
    ''' <summary>
    ''' Represents a IP ban
    ''' </summary>
    Public Class TeamSpeakBan
        ''' <summary>
        ''' This state is filled by the parsing constructor. _minutes is the ban length in minutes
        ''' and _created is a display string; _id stays 0 for a ban built with the bare constructor.
        ''' </summary>
        Private _service As TeamSpeakService, _id As Integer, _ipAddress As String, _created As String, _minutes As Integer,
                _by As String

        ''' <summary>
        ''' Creates a new instance of the TSBanObject
        ''' </summary>
        ''' <param name="service">Service</param>
        Public Sub New(service As TeamSpeakService)
            ' Used for a new ban: Id stays 0, which is what makes Save issue banadd.
            _service = service
        End Sub

        ''' <summary>
        ''' Creates a new instance of the TSBanObject
        ''' </summary>
        ''' <param name="service">Service</param>
        ''' <param name="banInfo">Ban information retrieved via query</param>
        Public Sub New(service As TeamSpeakService, banInfo As String)
            _service = service
            ' _service is assigned first because VirtualServer reads it to pick the parse format
            ' for the server version.
            Select Case VirtualServer.Connection.TeamspeakVersion
                Case 2
                    ' Version 2 rows are tab-separated as id, address, created, minutes and
                    ' creator, with the creator in double quotes that Trim removes.
                    Dim s As String() = banInfo.Split(Chr(9))
                    _id = CInt(s(0))
                    _ipAddress = s(1)
                    _created = s(2)
                    _minutes = CInt(s(3))
                    _by = s(4).Trim(Chr(34))
                    ' The configured super-admin login is shown as "Administrator", compared
                    ' without regard to case.
                    If _by.Equals(_service.Connection.SuperAdmin, StringComparison.OrdinalIgnoreCase) Then
                        _by = "Administrator"
                    End If
                Case 3
                    ' The Unix epoch is shifted into the current time zone once, and the "created"
                    ' seconds are then added to it. For example, created 3600 gives one hour past
                    ' the local epoch, stored as a string.
                    Dim universalDate As New Date(1970, 1, 1, 0, 0, 0, 0)
                    universalDate = DateTime.SpecifyKind(universalDate, DateTimeKind.Utc)
                    universalDate = Dates.UniversalTimeToCurrentTimeZone(universalDate)
                    Dim groupInfo As Hashtable = _service.Connection.ParseSingleHashtable(banInfo)
                    _id = CInt(groupInfo("banid"))
                    _ipAddress = CStr(groupInfo("ip"))
                    ' Bans made by name carry no ip, so the name is shown in its place.
                    If String.IsNullOrEmpty(_ipAddress) Then
                        _ipAddress = CStr(groupInfo("name"))
                    End If
                    _created = CStr(universalDate.AddSeconds(CDbl(groupInfo("created"))))

                    If IsNumeric(groupInfo("duration")) Then
                        ' Seconds become whole minutes using Math.Round's default rounding to
                        ' even: 90 gives 2, 150 gives 2 and 30 gives 0. A missing or non-numeric
                        ' duration gives 0.
                        _minutes = CInt(Math.Round(Int32.Parse(CStr(groupInfo("duration"))) / 60, 0))
                    Else
                        _minutes = 0
                    End If
                    _by = CStr(groupInfo("invokername"))
                    If _by.Equals(_service.Connection.SuperAdmin, StringComparison.OrdinalIgnoreCase) Then
                        _by = "Administrator"
                    End If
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
        ''' Ban ID
        ''' </summary>
        Public ReadOnly Property Id As Integer
            Get
                Return _id
            End Get
        End Property

        ''' <summary>
        ''' IP Address
        ''' </summary>
        Public Property IpAddress As String
            Get
                Return _ipAddress
            End Get
            Set
                ' Only non-blank values are checked; Nothing or whitespace is stored unchanged. A
                ' rejected address throws before the field changes.
                If Not IsNothing(value) AndAlso value.Trim() <> [String].Empty Then
                    If Not Network.ValidateAndReformatIp(value) Then
                        Throw New ArgumentOutOfRangeException("IP Address is not valid")
                    End If
                End If
                _ipAddress = value
            End Set
        End Property

        ''' <summary>
        ''' Date it was created
        ''' </summary>
        Public ReadOnly Property Created As String
            Get
                Return _created
            End Get
        End Property

        ''' <summary>
        ''' Duration
        ''' </summary>
        Public Property Minutes As Integer
            Get
                Return _minutes
            End Get
            Set
                _minutes = value
            End Set
        End Property

        ''' <summary>
        ''' Created by
        ''' </summary>
        Public ReadOnly Property By As String
            Get
                Return _by
            End Get
        End Property

        ''' <summary>
        ''' Deletes the ban
        ''' </summary>
        Public Sub Delete()
            ' Both versions select the virtual server first and quietly return if that fails; only
            ' version 3 turns a failed bandel into an exception.
            Select Case VirtualServer.Connection.TeamspeakVersion
                Case 2
                    If Not VirtualServer.SelectServer() Then Return
                    VirtualServer.Connection.ExecuteCommand(([String].Format("bandel {0}", Id)))
                Case 3
                    If Not VirtualServer.SelectServer() Then Return
                    VirtualServer.Connection.ExecuteCommand(([String].Format("bandel banid={0}", Id)))
                    If Not VirtualServer.Connection.LastCommandSuccess Then
                        VirtualServer.Connection.ThrowTS3Exception()
                    End If
            End Select
        End Sub

        ''' <summary>
        ''' Saves the ban
        ''' </summary>
        Public Sub Save()
            ' Only a ban without an id (0 or less) is sent. For an existing ban Save does nothing,
            ' so edits to Minutes or IpAddress are not sent.
            If Id <= 0 Then
                'Check to see if ban exists first
                For Each b In _service.Bans.Keys
                    ' Each known ban's address is compared as an exact string before any command,
                    ' so a duplicate throws without contacting the server.
                    If _service.Bans(b).IpAddress = IpAddress Then
                        Throw New Exception(([String].Format("{0} is already banned", IpAddress)))
                    End If
                Next
                Select Case VirtualServer.Connection.TeamspeakVersion
                    Case 2
                        If Not VirtualServer.SelectServer() Then Return
                        ' A positive Minutes adds a duration; 0 or less sends the address alone.
                        If Minutes > 0 Then
                            _service.Connection.ExecuteCommand(([String].Format("banadd {0} {1}", IpAddress, Minutes)))
                        Else
                            _service.Connection.ExecuteCommand(([String].Format("banadd {0}", IpAddress)))
                        End If
                        If Not _service.Connection.LastCommandSuccess Then
                            Throw New Exception("Ban failed.")
                        End If
                    Case 3
                        If Not VirtualServer.SelectServer() Then Return
                        If Minutes > 0 Then
                            ' Version 3 expects seconds, so Minutes 30 sends time=1800.
                            _service.Connection.ExecuteCommand(([String].Format("banadd ip={0} time={1}", IpAddress, (Minutes * 60))))
                        Else
                            _service.Connection.ExecuteCommand(([String].Format("banadd ip={0}", IpAddress)))
                        End If
                        If Not VirtualServer.Connection.LastCommandSuccess Then
                            VirtualServer.Connection.ThrowTS3Exception()
                        End If
                    Case Else
                        Throw New NotImplementedException("Command not implemented.")
                End Select
            End If
        End Sub
    End Class
#End Region
End Namespace
