Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.GameHosting.SDK.Resources
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects

Namespace Objects
    ''' <summary>
    ''' Represents the GameIdentity object.
    ''' </summary>
    Public Class GameIdentity
        Inherits ObjectBase

        ''' <summary>
        ''' Creates a new instance of the GameIdentity class.
        ''' </summary>
        Public Sub New()
            ' This row has no application data field, unlike GameLink, so no AppData values are
            ' read from it or written to it.
            MyBase.UseApplicationDataField = False

            MyBase.TableName = "pelvoTo_Games"
            ' The key names both GameId and ServiceId, but ValidateKeys lets only one of them be
            ' set, so each lookup is either by game or by service.
            MyBase.KeyColumns = "GameId,ServiceId".Split(","c)

            ' Both keys start at 0, which ValidateKeys reads as unset. Each constructor then sets
            ' exactly one of them to a positive value before Find.
            MyBase.SetValue("GameId", 0)
            MyBase.SetValue("ServiceId", 0)
            MyBase.DefaultSortColumn = "GameId"

            Me.RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Creates a new instance of the GameIdentity class for the specified game ID
        ''' </summary>
        ''' <param name="gameId">Game ID</param>
        Public Sub New(ByVal gameId As Integer)
            Me.New()

            MyBase.SetValue("GameId", gameId)

            ' A gameId of zero or below throws here, before any database lookup.
            Me.ValidateKeys()

            If Not Me.Find() Then
                Throw New Exception(GameHosting.SDK.Resources.Objects.Game.Message_NotFound)
            End If
        End Sub

        ''' <summary>
        ''' Creates a new instance of the GameIdentity class for the specified service
        ''' </summary>
        ''' <param name="service">Service</param>
        Public Sub New(ByVal service As Service)
            Me.New()

            ' service.ServiceId is read directly, so passing Nothing fails here with a
            ' NullReferenceException.
            MyBase.SetValue("ServiceId", service.ServiceId)

            Me.ValidateKeys()

            If Not Me.Find() Then
                Throw New Exception(GameHosting.SDK.Resources.Objects.Game.Message_NotFound)
            End If
        End Sub

        ''' <summary>
        ''' Gets or sets the run as type
        ''' </summary>
        ''' <value>Run as</value>
        ''' <returns>Run as</returns>
        Public Property RunAs() As RunAs
            Get
                ' A missing column reads as 0. Enum.Parse accepts a numeric string with no named
                ' member and returns that number without throwing.
                Return CType([Enum].Parse(GetType(RunAs), MyBase.GetIntegerValue("RunAs", 0).ToString()), RunAs)
            End Get
            Set(ByVal value As RunAs)
                MyBase.SetValue("RunAs", CInt(value))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the game ID
        ''' </summary>
        ''' <value>Game ID</value>
        ''' <returns>Game ID</returns>
        Public Property GameId() As Integer
            Get
                Return MyBase.GetIntegerValue("GameId")
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException(Resources.Objects.Game.Validator_GameId)
                End If

                MyBase.SetValue("GameId", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the service ID
        ''' </summary>
        ''' <value>Service ID</value>
        ''' <returns>Service ID</returns>
        Public Property ServiceId() As Integer
            Get
                Return MyBase.GetIntegerValue("ServiceId")
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException(Resources.Objects.Game.Validator_ServiceId)
                End If

                MyBase.SetValue("ServiceId", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the username that the game will run under
        ''' </summary>
        ''' <returns>Username</returns>
        ''' <value>Username</value>
        Public Property UserName() As String
            Get
                Return MyBase.GetStringValue("UserName")
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = String.Empty

                MyBase.SetValue("UserName", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the user password
        ''' </summary>
        ''' <returns>Password</returns>
        ''' <value>Password</value>
        Public Property Password() As String
            Get
                ' An empty stored value is returned as is, so DecryptString128Bit is never called
                ' on an unset password.
                If String.IsNullOrEmpty(MyBase.GetStringValue("Password")) Then
                    Return String.Empty
                End If

                Return SolneZa.SDK.Security.Encryption.DecryptString128Bit(MyBase.GetStringValue("Password"))
            End Get
            Set(ByVal value As String)
                ' Null and empty both store an empty string without encrypting it, which keeps the
                ' getter's empty check valid.
                If String.IsNullOrEmpty(value) Then
                    MyBase.SetValue("Password", String.Empty)
                Else
                    MyBase.SetValue("Password", SolneZa.SDK.Security.Encryption.EncryptString128Bit(value))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Validates the keys
        ''' </summary>
        Protected Overrides Sub ValidateKeys()
            ' Exactly one key must be positive and the other must be 0. For example, GameId 5 with
            ' ServiceId 0 passes, GameId 5 with ServiceId 3 throws, and both 0 throws.
            If Me.GameId > 0 Then
                If Me.ServiceId <> 0 Then
                    Throw New ArgumentOutOfRangeException(Resources.Objects.Game.Validator_ServiceId)
                End If
            ElseIf Me.ServiceId > 0 Then
                If Me.GameId <> 0 Then
                    Throw New ArgumentOutOfRangeException(Resources.Objects.Game.Validator_GameId)
                End If
            Else
                Throw New ArgumentOutOfRangeException(Resources.Objects.Game.Validator_GameId)
            End If
        End Sub

        ''' <summary>
        ''' Validates the data fields
        ''' </summary>
        Protected Overrides Sub ValidateDataFields()
            ' A specific user needs a name. A name of only spaces counts as empty.
            If Me.RunAs = RunAs.SpecificUser AndAlso Me.UserName.Trim() = String.Empty Then
                Throw New Exception(Resources.Objects.GameIdentity.Message_UserNameRequired)
            End If
        End Sub
    End Class
End Namespace
