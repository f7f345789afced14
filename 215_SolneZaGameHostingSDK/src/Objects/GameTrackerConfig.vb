' Maps a game's tracker and TeamSpeak integration settings onto a row of GameTrackerConfigs, keyed
' by the pair of GameId and TeamSpeakId. Boolean options are stored as 1/0 integer columns. The
' eight Custom* HTML and forum snippets go through CustomFields by name instead of table columns.
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects

Namespace Objects

''' <summary>
''' Represents a game's TrackerConfig configuration.
''' </summary>
''' <inheritdocs />
Public Class GameTrackerConfig
    Inherits SolneZa.SDK.Objects.ObjectBase

    Public Sub New()
        ' This class turns the application data field on, while the other config objects here turn
        ' it off.
        UseApplicationDataField = True
        TableName = $"{NameOf(GameTrackerConfig)}s"
        ' Both ids are key columns and both start at 0.
        KeyColumns = {NameOf(GameId), NameOf(TeamSpeakId)}
        SetValue(NameOf(GameId), 0)
        SetValue(NameOf(TeamSpeakId), 0)
        DefaultSortColumn = NameOf(GameId)

        RowStatus = RowStatus.[New]
    End Sub

    ''' <summary>
    ''' Loads one row by game and TeamSpeak server, calling ValidateKeys before Find. The not-found
    ''' error mentions only gameId, even though both ids select the row.
    ''' </summary>
    Public Sub New(gameId As Integer, teamSpeakServerId As Integer)
        Me.New()

        SetValue(NameOf(GameId), gameId)
        SetValue(NameOf(TeamSpeakId), teamSpeakServerId)

        ValidateKeys()

        If Not Find() Then
            Throw New Exception(Resources.Objects.Game.Message_NotFoundFormat(gameId))
        End If
    End Sub

    Public Property GameId As Integer
        Get
            Return GetIntegerValue(NameOf(GameId))
        End Get
        Set(value As Integer)
            SetValue(NameOf(GameId), value)
        End Set
    End Property

    Public Property TeamSpeakId As Integer
        Get
            Return GetIntegerValue(NameOf(TeamSpeakId))
        End Get
        Set(value As Integer)
            SetValue(NameOf(TeamSpeakId), value)
        End Set
    End Property

    Public Property EnableIntegration As Boolean
        Get
            ' A missing value reads as 0, so every display and submit flag defaults to False.
            Return GetIntegerValue(NameOf(EnableIntegration), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(EnableIntegration), IIf(value, 1, 0))
        End Set
    End Property

    Public Property AutoSubmit As Boolean
        Get
            Return GetIntegerValue(NameOf(AutoSubmit), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(AutoSubmit), IIf(value, 1, 0))
        End Set
    End Property

    Public Property AutoSubmitPrivate As Boolean
        Get
            Return GetIntegerValue(NameOf(AutoSubmitPrivate), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(AutoSubmitPrivate), IIf(value, 1, 0))
        End Set
    End Property

    Public Property ManualSubmit As Boolean
        Get
            Return GetIntegerValue(NameOf(ManualSubmit), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(ManualSubmit), IIf(value, 1, 0))
        End Set
    End Property

    Public Property GameTrakerGameId As String
        Get
            Return GetStringValue(NameOf(GameTrakerGameId))
        End Get
        Set(value As String)
            ' Rejects both Nothing and the empty string, so this column can't be cleared through
            ' the property.
            If String.IsNullOrEmpty(value) Then Throw New ArgumentNullException(NameOf(value))
            SetValue(NameOf(GameTrakerGameId), value)
        End Set
    End Property

    Public Property Display560x90 As Boolean
        Get
            Return GetIntegerValue(NameOf(Display560x90), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(Display560x90), IIf(value, 1, 0))
        End Set
    End Property

    Public Property Display350x20 As Boolean
        Get
            Return GetIntegerValue(NameOf(Display350x20), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(Display350x20), IIf(value, 1, 0))
        End Set
    End Property

    Public Property Display160 As Boolean
        Get
            Return GetIntegerValue(NameOf(Display160), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(Display160), IIf(value, 1, 0))
        End Set
    End Property

    Public Property DisplayHtml As Boolean
        Get
            Return GetIntegerValue(NameOf(DisplayHtml), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(DisplayHtml), IIf(value, 1, 0))
        End Set
    End Property

    Public Property Custom560x90Html As String
        Get
            ' Each Custom* property passes its value straight to and from the CustomFields entry
            ' named after it, with no null substitution, unlike the column-backed string setters.
            Return CStr(CustomFields("Custom560x90Html"))
        End Get
        Set(value As String)
            ' Assigning through the indexer writes the entry for this name directly, without the
            ' null-to-empty conversion the column setters apply.
            CustomFields("Custom560x90Html") = value
        End Set
    End Property

    Public Property Custom560x90Forum As String
        Get
            Return CStr(CustomFields("Custom560x90Forum"))
        End Get
        Set(value As String)
            CustomFields("Custom560x90Forum") = value
        End Set
    End Property

    Public Property Custom350x20Html As String
        Get
            Return CStr(CustomFields("Custom350x20Html"))
        End Get
        Set(value As String)
            CustomFields("Custom350x20Html") = value
        End Set
    End Property


    Public Property Custom350x20Forum As String
        Get
            Return CStr(CustomFields("Custom350x20Forum"))
        End Get
        Set(value As String)
            CustomFields("Custom350x20Forum") = value
        End Set
    End Property

    Public Property Custom160Html As String
        Get
            Return CStr(CustomFields("Custom160Html"))
        End Get
        Set(value As String)
            CustomFields("Custom160Html") = value
        End Set
    End Property


    Public Property Custom160Forum As String
        Get
            Return CStr(CustomFields("Custom160Forum"))
        End Get
        Set(value As String)
            CustomFields("Custom160Forum") = value
        End Set
    End Property

    ''' <summary>
    ''' The HTML and forum snippet pairs follow the display flags above: 560x90, 350x20, 160 and
    ''' HTML each have one Html and one Forum entry.
    ''' </summary>
    Public Property CustomHtmlHtml As String
        Get
            Return CStr(CustomFields("CustomHtmlHtml"))
        End Get
        Set(value As String)
            CustomFields("CustomHtmlHtml") = value
        End Set
    End Property

    Public Property CustomHtmlForum As String
        Get
            Return CStr(CustomFields("CustomHtmlForum"))
        End Get
        Set(value As String)
            CustomFields("CustomHtmlForum") = value
        End Set
    End Property

End Class
End Namespace
