Imports SolneZa.SDK
Imports SolneZa.SDK.Objects

Namespace Objects

''' <summary>
''' Represents a game's TextConsole configuration.
''' </summary>
''' <inheritdocs />
Public Class GameTextConsole
    Inherits SolneZa.SDK.Objects.ObjectBase

    ''' <summary>
    ''' The table name is a literal here, while the other classes build theirs from NameOf.
    ''' </summary>
    Public Sub New()
        TableName = "GameTextConsoles"
        ' Split with no arguments splits on whitespace, so this yields the one-element array
        ' {"GameId"}.
        KeyColumns = NameOf(GameId).Split()
        SetValue(NameOf(GameId), -1)
        DefaultSortColumn = NameOf(GameId)
        UseApplicationDataField = False

        RowStatus = RowStatus.[New]
    End Sub

    Public Sub New(gameId As Integer)
        Me.New()

        SetValue(NameOf(GameId), gameId)

        ValidateKeys()

        ' A game without a stored text console configuration is an error here.
        If Not Find() Then
            Throw New Exception(Resources.Objects.Game.Message_NotFoundFormat(gameId))
        End If
    End Sub

    ''' <summary>
    ''' Gets or sets the parent game for this configuration.
    ''' </summary>
    Public Property GameId As Integer
        Get
            Return GetIntegerValue(NameOf(GameId))
        End Get
        Set(value As Integer)
            If IsNothing(value) Then Throw New ArgumentNullException(NameOf(value))
            SetValue(NameOf(GameId), value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets whether or not the text console should manage the input stream.
    ''' </summary>
    Public Property ManagedInput As Boolean
        Get
            ' No default is passed here, unlike most flags. Only a stored 1 reads as true.
            Return GetIntegerValue(NameOf(ManagedInput)).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(ManagedInput), IIf(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets whether or not the text console should manage the output stream.
    ''' </summary>
    Public Property ManagedOutput As Boolean
        Get
            Return GetIntegerValue(NameOf(ManagedOutput)).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(ManagedOutput), IIf(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Stop Commands, separated by newlines.
    ''' </summary>
    Public Property StopCommands As String
        Get
            Return GetStringValue(NameOf(StopCommands))
        End Get
        Set(value As String)
            If (value Is Nothing) Then value = String.Empty
            SetValue(NameOf(StopCommands), value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets how long to wait for the game to exit after issuing the StopCommands, in seconds.
    ''' If the game doesn't stop before the given time, the game will be killed forcefully.
    ''' </summary>
    Public Property WaitForExit As Integer
        Get
            ' Reads as 1 second when unset. The setter rejects anything below 1, so a zero or
            ' negative wait cannot be stored through this property.
            Return GetIntegerValue(NameOf(WaitForExit), 1)
        End Get
        Set(value As Integer)
            If value < 1 Then
                Throw New ArgumentOutOfRangeException(NameOf(WaitForExit))
            End If

            SetValue(NameOf(WaitForExit), value)
        End Set
    End Property
End Class
End Namespace
