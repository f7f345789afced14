Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects


Namespace Objects

''' <summary>
''' Represents a game template.
''' </summary>
''' <inheritdocs />
Public Class GameTemplate
    Inherits SolneZa.SDK.Objects.ObjectBase

    ''' <summary>
    ''' The -1 GameId and empty TemplateKey are written directly, bypassing the TemplateKey setter
    ''' check. Both would fail ValidateKeys.
    ''' </summary>
    Public Sub New()
        EnableCacheForObjectList = True
        UseApplicationDataField = False
        TableName = $"{NameOf(GameTemplate)}s"
        ' A template row is identified by the pair, so one game can hold several templates under
        ' different keys.
        KeyColumns = {"GameId", "TemplateKey"}
        SetValue(NameOf(GameId), -1)
        SetValue(NameOf(TemplateKey), String.Empty)
        DefaultSortColumn = NameOf(TemplateKey)

        RowStatus = RowStatus.[New]
    End Sub

    Public Sub New(gameId As Integer, templateKey As String)
        Me.New()

        SetValue(NameOf(GameId), gameId)
        SetValue(NameOf(TemplateKey), templateKey)

        ValidateKeys()

        ' The result of Find is not checked. A missing row does not throw, and the object keeps
        ' the given keys.
        Find()
    End Sub

    ''' <summary>
    ''' Gets the parent game for this template.
    ''' </summary>
    Public Property GameId As Integer
        Get
            Return GetIntegerValue(NameOf(GameId))
        End Get
        Set(value As Integer)
            SetValue(NameOf(GameId), value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the template key.
    ''' </summary>
    Public Property TemplateKey As String
        Get
            Return GetStringValue(NameOf(TemplateKey))
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) Then Throw New ArgumentNullException(NameOf(value))
            SetValue(NameOf(TemplateKey), value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the template game for the reference game
    ''' </summary>
    Public Property TemplateGameId As Integer
        Get
            ' Reads as -1 when no template game is set.
            Return GetIntegerValue(NameOf(TemplateGameId), -1)
        End Get
        Set(value As Integer)
            SetValue(NameOf(TemplateGameId), value)
        End Set
    End Property

    Protected Overrides Sub ValidateKeys()
        If GameId <= 0 Then Throw New ArgumentOutOfRangeException(NameOf(GameId))
        ' Catches an empty key passed to the constructor, which writes it without the setter's
        ' check.
        If TemplateKey.Equals(String.Empty) Then Throw New ArgumentOutOfRangeException(NameOf(TemplateKey))
    End Sub

    ''' <summary>
    ''' Gets a list of templates by GameId.
    ''' </summary>
    ''' <param name="gameId">The GameId of the game.</param>
    ''' <returns>A list of template objects.</returns>
    Public Shared Function GetGameTemplates(gameId As Integer) As SolneZa.SDK.Objects.ObjectList
        Dim template As New GameTemplate()

        Dim filter As New SolneZa.Interfaces.Database.WhereList()
        filter.Add(NameOf(GameId), gameId)

        Return template.GetObjectList(filter)
    End Function

End Class
End Namespace
