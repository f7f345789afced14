Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.Interfaces.Database

Namespace Objects
    ''' <summary>
    ''' Represents a GameMailTemplates object.
    ''' </summary>
    Public Class GameMailTemplates
        Inherits ObjectBase

        ''' <summary>
        ''' Creates a new instance of the GameMailTemplates class.
        ''' </summary>
        Public Sub New()
            MyBase.TableName = "pelvoTo_GameMailTemplates"
            ' Split with no arguments splits on white space, which gives the single key column
            ' GameId, so there is one row per game.
            MyBase.KeyColumns = "GameId".Split()

            ' -1 marks the key as unset on a new row.
            MyBase.SetValue("GameId", -1)
            MyBase.DefaultSortColumn = "GameId"

            Me.RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Creates a new instance of the GameMailTemplates class
        ''' </summary>
        ''' <param name="gameId">Game ID</param>
        Public Sub New(ByVal gameId As Integer)
            Me.New()

            MyBase.SetValue("GameId", gameId)

            ' The key is checked before the lookup. A game with no row throws instead of returning
            ' empty template choices.
            Me.ValidateKeys()

            If Not Me.Find() Then
                Throw New Exception(Resources.Objects.Game.Message_NotFound)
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
        ''' Gets or sets the user install template ID
        ''' </summary>
        ''' <value>Template ID</value>
        ''' <returns>Template ID</returns>
        Public Property InstallUserTemplateId() As String
            Get
                ' All four template IDs are kept in CustomFields, not in columns. A missing or
                ' null value reads as an empty string, and the IDs are kept as strings rather than
                ' numbers.
                Dim value As String = CType(MyBase.CustomFields("InstallUserTemplateId"), String)

                If String.IsNullOrEmpty(value) Then
                    Return String.Empty
                Else
                    Return value
                End If
            End Get
            Set(ByVal value As String)
                ' Null is stored as an empty string so the setter and getter agree. The other
                ' three template properties follow the same rule.
                If value Is Nothing Then value = String.Empty
                MyBase.CustomFields("InstallUserTemplateId") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the admin install template ID
        ''' </summary>
        ''' <value>Template ID</value>
        ''' <returns>Template ID</returns>
        Public Property InstallAdminTemplateId() As String
            Get
                Dim value As String = CType(MyBase.CustomFields("InstallAdminTemplateId"), String)

                If String.IsNullOrEmpty(value) Then
                    Return String.Empty
                Else
                    Return value
                End If
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = String.Empty
                MyBase.CustomFields("InstallAdminTemplateId") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the user reinstall template ID
        ''' </summary>
        ''' <value>Template ID</value>
        ''' <returns>Template ID</returns>
        Public Property ReinstallUserTemplateId() As String
            Get
                Dim value As String = CType(MyBase.CustomFields("ReinstallUserTemplateId"), String)

                If String.IsNullOrEmpty(value) Then
                    Return String.Empty
                Else
                    Return value
                End If
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = String.Empty
                MyBase.CustomFields("ReinstallUserTemplateId") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the admin reinstall template ID
        ''' </summary>
        ''' <value>Template ID</value>
        ''' <returns>Template ID</returns>
        Public Property ReinstallAdminTemplateId() As String
            Get
                Dim value As String = CType(MyBase.CustomFields("ReinstallAdminTemplateId"), String)

                If String.IsNullOrEmpty(value) Then
                    Return String.Empty
                Else
                    Return value
                End If
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = String.Empty
                MyBase.CustomFields("ReinstallAdminTemplateId") = value
            End Set
        End Property
    End Class
End Namespace
