' Maps a feature permission row in the xpermissions table, keyed by gameid, serviceid, userid and
' a permission key, with per-role access flags stored as 1 or 0. A game lookup reads the game's
' row directly. A service lookup tries the service's own row only when the service uses a custom
' template, and otherwise falls back to the game's row or its feature permission template.
' UserHasPermission picks which flag applies from the user's type, and for keys outside a fixed
' list SubUserAccess also requires the owner-level row to grant user access. Saves and deletes
' clear a named cache, and the shared helpers list rows for one game or one service.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices
Imports SolneZa.SDK.Cache
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security

Namespace Objects
    Public Class GamePermission : Inherits ObjectBase

        ''' <summary>
        ''' Object-list caching is switched on only in a web environment. All four key columns start
        ''' at 0 or empty, and the row is marked New.
        ''' </summary>
        Sub New()
            MyBase.EnableCacheForObjectList = SolneZa.SDK.Utility.IsWebEnvironment()
            MyBase.UseApplicationDataField = False
            Me.TableName = "xpermissions"
            KeyColumns = "gameid,serviceid,userid,key".Split(","c)
            MyBase.SetValue("gameid", 0)
            MyBase.SetValue("serviceid", 0)
            MyBase.SetValue("userid", 0)
            MyBase.SetValue("key", String.Empty)

            DefaultSortColumn = "key"

            MyBase.RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Loads a game-level row with serviceid and userid forced to 0. gameId must be above 0 and
        ''' the key non-empty, or ValidateKeys throws. Unlike GamePaths, a failed Find raises
        ''' nothing here.
        ''' </summary>
        Sub New(ByVal gameId As Integer, ByVal permissionKey As String)
            Me.New

            MyBase.SetValue("gameid", gameId)
            MyBase.SetValue("serviceid", 0)
            MyBase.SetValue("userid", 0)
            MyBase.SetValue("key", permissionKey)

            ' Validate keys
            ValidateKeys()

            ' Find by pk
            Me.Find()
        End Sub

        ''' <summary>
        ''' Resolves a service's permission for a key. gameid stays 0 from the base constructor, so
        ''' ValidateKeys accepts the positive serviceid.
        ''' </summary>
        Sub New(ByVal service As SolneZa.GameHosting.SDK.Objects.Service, ByVal permissionKey As String)
            Me.New()

            MyBase.SetValue("serviceid", service.ServiceId)
            MyBase.SetValue("key", permissionKey)

            ' Validate keys
            ValidateKeys()

            Dim foundPermission As Boolean = False

            ' find service specific permission if enabled
            If service.CustomPermissionsTemplate Then
                foundPermission = True
            End If

            ' When the service has no custom template, OrElse skips Find entirely. With a custom
            ' template, Find is tried on the service row, and a miss falls through to the game
            ' lookup below.
            If Not foundPermission OrElse Not Me.Find() Then
                Dim cachedGame As Game = Nothing

                ' In a web request, the already selected game is reused when it is the service's
                ' game; otherwise the game is loaded by id.
                If SolneZa.SDK.Utility.IsWebEnvironment() AndAlso Game.GetSelectedGame().GameId = service.GameId Then
                    cachedGame = Game.GetSelectedGame()
                End If

                If IsNothing(cachedGame) Then
                    cachedGame = New Game(service.GameId)
                End If

                ' Find by game
                ' Default to the service's game id
                MyBase.SetValue("serviceid", 0)

                ' check for feature permission template
                If cachedGame.FeaturePermissionsTemplate = 0 Then
                    ' default gameId template
                    MyBase.SetValue("gameid", cachedGame.GameId)
                Else
                    ' custom feature permission template
                    MyBase.SetValue("gameid", cachedGame.FeaturePermissionsTemplate)
                End If

                ' Looks up the game-level row, using the game's FeaturePermissionsTemplate as
                ' gameid when it is non-zero. For example, game 12 with template 4 reads the row
                ' for gameid 4, serviceid 0, userid 0 and the same key.
                Me.Find()
            End If
        End Sub

        Public Property GameId() As Integer
            Get
                Return MyBase.GetIntegerValue("gameid")
            End Get
            Set(value As Integer)
                MyBase.SetValue("gameid", value)
            End Set
        End Property

        Public Property ServiceId() As Integer
            Get
                Return MyBase.GetIntegerValue("serviceid")
            End Get
            Set(value As Integer)
                MyBase.SetValue("serviceid", value)
            End Set
        End Property

        Public Property UserId() As Integer
            Get
                Return MyBase.GetIntegerValue("userid")
            End Get
            Set(value As Integer)
                MyBase.SetValue("userid", value)
            End Set
        End Property

        ''' <summary>
        ''' Null or empty keys are rejected here, and ValidateKeys also rejects the empty key the
        ''' base constructor starts with.
        ''' </summary>
        Public Property PermissionKey() As String
            Get
                Return MyBase.GetStringValue("key")
            End Get
            Set(value As String)
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException("key")
                Else
                    MyBase.SetValue("key", value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Each access flag is stored as 1 or 0 and reads True only for exactly 1, with a missing
        ''' value counting as 0.
        ''' </summary>
        Public Property SubAdminAccess() As Boolean
            Get
                Return MyBase.GetIntegerValue("subadminaccess", 0).Equals(1)
            End Get
            Set(value As Boolean)
                MyBase.SetValue("subadminaccess", IIf(value, 1, 0))
            End Set
        End Property

        Public Property ResellerAccess() As Boolean
            Get
                Return MyBase.GetIntegerValue("resaccess", 0).Equals(1)
            End Get
            Set(value As Boolean)
                MyBase.SetValue("resaccess", IIf(value, 1, 0))
            End Set
        End Property

        Public Property ResellerOverride() As Boolean
            Get
                Return MyBase.GetIntegerValue("resoverride", 0).Equals(1)
            End Get
            Set(value As Boolean)
                MyBase.SetValue("resoverride", IIf(value, 1, 0))
            End Set
        End Property

        Public Property UserAccess() As Boolean
            Get
                Return MyBase.GetIntegerValue("useraccess", 0).Equals(1)
            End Get
            Set(value As Boolean)
                MyBase.SetValue("useraccess", IIf(value, 1, 0))
            End Set
        End Property

        Public Property SubUserAccess() As Boolean
            Get
                ' The owner check below runs only when all of these hold: the key starts with
                ' neither control. nor console., it is not features.ftp, tasks, tasks.logs or
                ' tasks.crontab, and UserId is above 0. For any other key, the stored flag is
                ' returned as is.
                If Not Me.PermissionKey.StartsWith("control.") And Not Me.PermissionKey.StartsWith("console.") And
                    Me.PermissionKey <> "features.ftp" And
                    Me.PermissionKey <> "tasks" And
                    Me.PermissionKey <> "tasks.logs" And
                    Me.PermissionKey <> "tasks.crontab" AndAlso
                    Me.UserId > 0 Then

                    If MyBase.GetIntegerValue("subuseraccess", 0).Equals(1) Then

                        ' check game permission for user access before running overrides, we dont wanna override access that a subuser doesnt have access to.

                        Dim ownerPermission As GamePermission
                        Dim cachedGame As Game = Nothing

                        ' The game comes from the web selection when one exists, else from the
                        ' row's service. If neither yields a game, the owner check is skipped and
                        ' the stored flag is returned.
                        If SolneZa.SDK.Utility.IsWebEnvironment() Then
                            cachedGame = Game.GetSelectedGame()
                        End If

                        If IsNothing(cachedGame) And Me.ServiceId > 0 Then
                            Dim userservice As New Service(Me.ServiceId)
                            cachedGame = New Game(userservice.GameId)
                        End If
                        ' load game permission
                        If Not IsNothing(cachedGame) Then

                            ' Find by owner permission
                            ownerPermission = New GamePermission
                            ' Builds the owner-level lookup with the same key and with serviceid
                            ' and userid at 0. gameid is the feature template when it is above 0,
                            ' otherwise the game itself.
                            If cachedGame.FeaturePermissionsTemplate > 0 Then
                                ownerPermission.GameId = cachedGame.FeaturePermissionsTemplate
                            Else
                                ownerPermission.GameId = cachedGame.GameId
                            End If
                            ownerPermission.ServiceId = 0
                            ownerPermission.UserId = 0
                            ownerPermission.PermissionKey = Me.PermissionKey
                            ' If the owner row is missing, or its UserAccess is off, the sub user
                            ' is denied even with subuseraccess 1. If UserAccess is on, control
                            ' falls through to the stored flag. For example, a key outside the
                            ' list with UserId 9, subuseraccess 1 and owner UserAccess 0 returns
                            ' False.
                            If ownerPermission.Find Then
                                If ownerPermission.UserAccess = True Then
                                Else
                                    Return False
                                End If
                            Else
                                Return False
                            End If
                        End If
                    End If
                End If
                Return MyBase.GetIntegerValue("subuseraccess", 0).Equals(1)
            End Get
            Set(value As Boolean)
                MyBase.SetValue("subuseraccess", IIf(value, 1, 0))
            End Set
        End Property

        '''<summary>
        ''' Validate keys. Throws exceptions if keys are invalid.
        '''</summary>
        Protected Overrides Sub ValidateKeys()
            ' Applies the same gameid/serviceid rule as GamePaths, with exactly one positive and
            ' the other 0, and also requires a non-empty permission key. userid is not checked.
            If Me.GameId > 0 Then
                If Not Me.ServiceId = 0 Then
                    Throw New ArgumentOutOfRangeException("serviceid")
                End If
            ElseIf Me.ServiceId > 0 Then
                If Not Me.GameId = 0 Then
                    Throw New ArgumentOutOfRangeException("gameid")
                End If
            Else
                Throw New ArgumentOutOfRangeException("gameid")
            End If

            If Me.PermissionKey.Equals(String.Empty) Then
                Throw New ArgumentOutOfRangeException("key")
            End If
        End Sub

        '''<summary>
        ''' Function determines whether or not current users role allows them to save permissions. Returns boolean.
        '''</summary>
        Public Overrides Function CanSave() As Boolean
            ' Outside a web environment, or when no role is selected, saving is allowed.
            If SolneZa.SDK.Utility.IsWebEnvironment() AndAlso Role.GetSelectedRole IsNot Nothing Then
                Return Role.GetSelectedRole.CanSave
            Else
                Return True
            End If
        End Function

        Public Overrides Function CanDelete() As Boolean
            ' Deletion is gated by the selected role's CanSave value, the same check CanSave uses.
            If SolneZa.SDK.Utility.IsWebEnvironment() AndAlso Role.GetSelectedRole IsNot Nothing Then
                Return Role.GetSelectedRole.CanSave
            Else
                Return True
            End If
        End Function

        '''<summary>
        ''' Clean up after save. Internal use only.
        '''</summary>
        Protected Overrides Sub PostSave()
            ' Runs after a save. The same cache name is cleared after a delete, so both kinds of
            ' change clear it.
            ClearCache("gspermissions")
        End Sub

        '''<summary>
        ''' Clean up after delete. Internal use only.
        '''</summary>
        Protected Overrides Sub PostDelete()
            ClearCache("gspermissions")
        End Sub

        ''' <summary>
        ''' Evaluates this permission for the session's current user through UserHasPermission.
        ''' </summary>
        Public Function CurrentUserHasPermission() As Boolean
            Return UserHasPermission(SolneZa.SDK.Session.GetCurrentUser)
        End Function

        Public Function UserHasPermission(ByVal user As SolneZa.SDK.Objects.User) As Boolean
            ' Admins always pass. Sub admins get SubAdminAccess when OwnerId is 2 and UserAccess
            ' otherwise. User types not listed leave the Select and return the Boolean default,
            ' False.
            Select Case user.UserType
                Case UserType.Admin
                    Return True
                Case UserType.SubAdmin
                    If user.OwnerId = 2 Then
                        ' reseller
                        Return Me.SubAdminAccess
                    Else
                        Return Me.UserAccess
                    End If
                Case UserType.User
                    ' Users holding both services and services.command.edit at the levels passed
                    ' to SecurityManager get UserAccess only in a web request whose selected
                    ' service matches this row's game or service and has UserPackageId 0.
                    ' Otherwise they get ResellerAccess.
                    If SecurityManager.UserHasPermission(user, "services", 3) AndAlso SecurityManager.UserHasPermission(user, "services.command.edit", 12) Then
                        ' reseller
                        Dim cachedService As SDK.Objects.Service = SDK.Objects.Service.GetSelectedService
                        If SolneZa.SDK.Utility.IsWebEnvironment AndAlso SDK.Objects.Service.GetSelectedService IsNot Nothing AndAlso _
                            (cachedService.GameId = Me.GameId Or cachedService.ServiceId = Me.ServiceId) AndAlso cachedService.UserPackageId = 0 Then
                            Return Me.UserAccess
                        Else
                            Return Me.ResellerAccess
                        End If
                    Else
                        ' Users without those two permissions are split into sub users, who go
                        ' through the owner check in SubUserAccess, and ordinary users.
                        If user.IsSubUser Then
                            Return Me.SubUserAccess
                        Else
                            Return Me.UserAccess
                        End If
                    End If
            End Select
        End Function

        ''' <summary>
        ''' Filters by gameid alone, so the list holds every key and user row stored under that game
        ''' id.
        ''' </summary>
        Public Shared Function GetGamePermissions(ByVal gameId As Integer) As SolneZa.SDK.Objects.ObjectList
            Dim permission As New GamePermission
            Dim whereList As New SolneZa.Interfaces.Database.WhereList
            whereList.Add("gameid", gameId)
            Return permission.GetObjectList(whereList)
        End Function

        ''' <summary>
        ''' Filters by serviceid alone, so it returns only the service's own rows, not the
        ''' game-level rows the service constructor falls back to.
        ''' </summary>
        Public Shared Function GetServicePermissions(ByVal serviceId As Integer) As SolneZa.SDK.Objects.ObjectList
            Dim permission As New GamePermission
            Dim whereList As New SolneZa.Interfaces.Database.WhereList
            whereList.Add("serviceid", serviceId)
            Return permission.GetObjectList(whereList)
        End Function

    End Class

End Namespace
