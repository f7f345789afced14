Imports System.Web
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.GameHosting.SDK.Resources
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects

Namespace Objects
    ''' <summary>
    ''' Represents the GameKey object.
    ''' </summary>
    Public Class GameKey
        Inherits ObjectBase

        ''' <summary>
        ''' Creates a new instance of the GameKey class.
        ''' </summary>
        Public Sub New()
            MyBase.TableName = "pelvoTo_GameKeys"
            ' A key row is identified by the pair of GameId and KeyId.
            MyBase.KeyColumns = "GameId,KeyId".Split(",".ToCharArray())

            ' -1 marks both keys as unset on a new row.
            MyBase.SetValue("GameId", -1)
            MyBase.SetValue("KeyId", -1)

            Me.RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Creates a new instance of the GameKey class for the specified game and key IDs
        ''' </summary>
        ''' <param name="gameId">Game ID</param>
        ''' <param name="gameKeyId">Key ID</param>
        Public Sub New(ByVal gameId As Integer, ByVal gameKeyId As Integer)
            Me.New()

            MyBase.SetValue("GameId", gameId)
            MyBase.SetValue("KeyId", gameKeyId)

            ' The keys are checked before the lookup, and a missing row throws instead of leaving
            ' an empty object.
            Me.ValidateKeys()

            If Not Me.Find() Then
                Throw New Exception(Resources.Objects.GameKey.Message_NotFoundFormat(gameId, gameKeyId))
            End If
        End Sub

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
        ''' Gets or sets the key ID
        ''' </summary>
        ''' <value>Key ID</value>
        ''' <returns>Key ID</returns>
        Public Property KeyId() As Integer
            Get
                Return MyBase.GetIntegerValue("KeyId")
            End Get
            Set(ByVal value As Integer)
                MyBase.SetValue("KeyId", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the key
        ''' </summary>
        ''' <value>The key</value>
        ''' <returns>The key</returns>
        Public Property [Key]() As String
            Get
                Return MyBase.GetStringValue("Key")
            End Get
            Set(ByVal value As String)
                ' Null or empty is rejected, but a key of only spaces is still accepted.
                If String.IsNullOrEmpty(value) Then Throw New ArgumentNullException(Resources.Objects.String.Validator_Key)
                MyBase.SetValue("Key", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the ID of the server the key belongs to
        ''' </summary>
        ''' <value>Server ID</value>
        ''' <returns>Server ID</returns>
        Public Property ServerId() As Integer
            Get
                Return MyBase.GetIntegerValue("ServerId")
            End Get
            Set(ByVal value As Integer)
                MyBase.SetValue("ServerId", value)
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
                MyBase.SetValue("ServiceId", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets a value that determines if the key is hidden
        ''' </summary>
        ''' <value><c>True</c> if [hide]; otherwise, <c>false</c></value>
        ''' <returns><c>True</c> if [hide]; otherwise, <c>false</c></returns>
        Public Property Hide() As Boolean
            Get
                ' The flag is stored as an integer, and only 1 reads as True. Reusable below uses
                ' the same 0/1 rule.
                Return MyBase.GetIntegerValue("Hide").Equals(1)
            End Get
            Set(ByVal value As Boolean)
                MyBase.SetValue("Hide", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets a value that determines if the key is re-usable
        ''' </summary>
        ''' <value><c>True</c> if [reusable]; otherwise, <c>false</c></value>
        ''' <returns><c>True</c> if [reusable]; otherwise, <c>false</c></returns>
        Public Property Reusable() As Boolean
            Get
                Return MyBase.GetIntegerValue("Reusable").Equals(1)
            End Get
            Set(ByVal value As Boolean)
                MyBase.SetValue("Reusable", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the server IP address the key is being used on
        ''' </summary>
        ''' <value>IP address</value>
        ''' <returns>IP address</returns>
        Public Property IpAddress() As String
            Get
                Return MyBase.GetStringValue("IpAddress")
            End Get
            Set(ByVal value As String)
                MyBase.SetValue("IpAddress", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets a value that determines if the key is being used by a service
        ''' </summary>
        ''' <value><c>True</c> if [assigned]; otherwise, <c>false</c></value>
        ''' <returns><c>True</c> if [assigned]; otherwise, <c>false</c></returns>
        Public ReadOnly Property Assigned() As Boolean
            Get
                ' A key counts as assigned only when ServiceId is positive; 0 or a negative value
                ' means it is free.
                Return Me.ServiceId > 0
            End Get
        End Property

        ''' <summary>
        ''' Gets the list of keys for the specified game ID
        ''' </summary>
        ''' <param name="gameId">Game ID</param>
        ''' <returns>List of keys</returns>
        Public Shared Function GetKeys(ByVal gameId As Integer) As ObjectList
            Dim w As New WhereList()
            w.Add("GameId", gameId)

            Dim list As New ObjectList()
            ' The new GameKey is used only to run the query, and the list it returns replaces the
            ' empty list created above.
            list = New GameKey().GetObjectList(w)

            Return list
        End Function

        ''' <summary>
        ''' Gets the key being used by the specified service
        ''' </summary>
        ''' <param name="serviceId">Service ID</param>
        ''' <returns>Game key</returns>
        Public Shared Function GetKeyForService(ByVal serviceId As Integer) As GameKey
            Dim w As New WhereList()
            w.Add("ServiceId", serviceId)

            Dim list As New ObjectList()
            list = New GameKey().GetObjectList(w)

            ' Nothing is returned when no key uses the service. When several rows match, the first
            ' in list order is returned.
            If list.Count = 0 Then
                Return Nothing
            End If

            Return DirectCast(list(0), GameKey)
        End Function

        ''' <summary>
        ''' Gets the selected key from the Query String
        ''' </summary>
        ''' <returns>GameKey</returns>
        Public Shared Shadows Function GetSelectedKey() As GameKey
            ' The key is cached for the page load under "GameKey", so later calls in the same
            ' request return the same object. A Nothing result is not cached, so each such call
            ' reads the query string again.
            With Utility.PageLoadVariables
                If .Item("GameKey") Is Nothing Then
                    Dim cgid As String = HttpContext.Current.Request.QueryString("cgid")
                    Dim keyid As String = HttpContext.Current.Request.QueryString("keyid")

                    ' The cgid can be selected by the CGID switcher
                    If cgid Is Nothing AndAlso Not Game.GetSelectedGame() Is Nothing Then
                        cgid = CType(IIf(Game.GetSelectedGame().KeysTemplate = 0, Game.GetSelectedGame().GameId, Game.GetSelectedGame().KeysTemplate), String)
                    End If

                    ' A missing or non-numeric value returns Nothing. A numeric pair with no
                    ' matching row throws from the constructor.
                    If Not cgid Is Nothing AndAlso Not keyid Is Nothing AndAlso IsNumeric(cgid) AndAlso IsNumeric(keyid) Then
                        .Item("GameKey") = New GameKey(CType(cgid, Integer), CType(keyid, Integer))
                        Return CType(.Item("GameKey"), GameKey)
                    Else
                        Return Nothing
                    End If
                Else
                    Return CType(.Item("GameKey"), GameKey)
                End If
            End With
        End Function
    End Class
End Namespace
