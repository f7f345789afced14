Imports SolneZa.SDK.Objects

Namespace Objects
    ''' <summary>
    ''' Maps one permission row in ts_service_permissions, keyed by service, port, user and
    ''' permission key, and decides whether a given user may use it.
    ''' </summary>
    Public Class TeamSpeakServicePermission
        Inherits ObjectBase

#Region " Class Methods "
        Public Sub New()
            ' Object lists for this type are cached, and the default sort column is permissionkey.
            EnableCacheForObjectList = True
            UseApplicationDataField = False
            TableName = "ts_service_permissions"
            ' The four key columns start at 0, 0, 0 and an empty string until real values are set.
            KeyColumns = "serviceid,port,userid,permissionkey".Split(","c)
            SetValue("serviceid", 0)
            SetValue("port", 0)
            SetValue("userid", 0)
            SetValue("permissionkey", String.Empty)
            DefaultSortColumn = "permissionkey"
            RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Sets all four key values first, then calls ValidateKeys and Find in that order, so the
        ''' lookup runs with the given keys.
        ''' </summary>
        Public Sub New(teamSpeakId As Integer, port As Integer, userId As Integer, permissionKey As String)
            Me.New()

            SetValue("serviceid", teamSpeakId)
            SetValue("port", port)
            SetValue("userid", userId)
            SetValue("permissionkey", permissionKey)

            ValidateKeys()
            Find()
        End Sub
#End Region

#Region " Class Properties "
        Public Property TeamspeakId As Integer
            Get
                Return GetIntegerValue("serviceid")
            End Get
            Set(value As Integer)
                SetValue("serviceid", value)
            End Set
        End Property

        Public Property Port As Integer
            Get
                Return GetIntegerValue("port")
            End Get
            Set(value As Integer)
                SetValue("port", value)
            End Set
        End Property

        Public Property UserId As Integer
            Get
                Return GetIntegerValue("userid")
            End Get
            Set(value As Integer)
                SetValue("userid", value)
            End Set
        End Property

        Public Property PermissionKey As String
            Get
                Return GetStringValue("permissionkey")
            End Get
            Set(value As String)
                ' Null and empty keys both raise ArgumentNullException, so the empty default from
                ' the first constructor cannot be set back through this property.
                If [String].IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException("permissionkey")
                End If
                SetValue("permissionkey", value)
            End Set
        End Property

        Public Property SubUserAccess As Boolean
            Get
                ' Stored as an integer; a missing value reads as 0, and any value other than 1
                ' reads as False.
                Return GetIntegerValue("subuseraccess", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("subuseraccess", IIf(value, 1, 0))
            End Set
        End Property
#End Region

#Region " Class Methods "
        ''' <summary>
        ''' Filters only by service and port, so rows for every user and permission key on that port
        ''' come back.
        ''' </summary>
        Public Shared Function GetTeamSpeakServicePermissions(teamSpeakId As Integer, port As Integer) As ObjectList
            Dim obj As New TeamSpeakServicePermission
            Dim where As New Interfaces.Database.WhereList
            where.Add("serviceid", teamSpeakId)
            where.Add("port", port)
            Return obj.GetObjectList(where)
        End Function

        Public Function CurrentUserHasPermission() As Boolean
            Return UserHasPermission(SolneZa.SDK.Session.GetCurrentUser())
        End Function

        ''' <summary>
        ''' Admin and SubAdmin users always get True. A User with Read on ts_service gets True
        ''' outside a web environment; in a web environment they need a selected service matching
        ''' this row's serviceid and port and owned by them. A User without that right gets
        ''' SubUserAccess if they are a sub-user, else True. Any other user type falls through to
        ''' False. Example: a web sub-user with Read, whose selected service is 5 on port 9987, gets
        ''' True only for rows with serviceid 5 and port 9987.
        ''' </summary>
        Public Function UserHasPermission(user As User) As Boolean
            Select Case user.UserType
                Case UserType.Admin
                    Return True
                Case UserType.SubAdmin
                    Dim ownerId = user.OwnerId
                    Return True
                Case UserType.User
                    If SolneZa.SDK.Security.SecurityManager.UserHasPermission(user, "ts_service", SolneZa.Interfaces.Security.AccessRight.Read) Then
                        If SolneZa.SDK.Utility.IsWebEnvironment() Then
                            Dim selectedService = TeamSpeakService.GetSelectedTeamSpeakService()
                            Return selectedService IsNot Nothing AndAlso selectedService.TeamSpeakId = TeamspeakId AndAlso selectedService.Port = Port AndAlso selectedService.UserId = user.UserId
                        Else
                            Return True
                        End If
                    Else
                        If user.IsSubUser Then
                            Return SubUserAccess
                        Else
                            Return True
                        End If
                    End If

            End Select
            Return False
        End Function
#End Region

    End Class
End Namespace
