' Maps the single SDKGameWebConsoles row for a game, which holds the game's web console settings.
' The finding constructor loads it by game id or throws. The output and input sources are stored
' as integers and read back as enums. Output filters are kept as one comma-joined string and split
' again on read.
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Objects

Namespace Objects
    ''' <summary>
    ''' Represents a Game WebConsole Configuration
    ''' </summary>
    Public Class GameWebConsole
        Inherits ObjectBase


        Public Sub New()
            TableName = "SDKGameWebConsoles"
            ' Split with no arguments splits on whitespace, so the key list holds the single
            ' column GameId.
            KeyColumns = "GameId".Split()
            SetValue("GameId", -1)
            DefaultSortColumn = "GameId"
            UseApplicationDataField = False
            RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Finds the Game WebConsole configuration for the given game.
        ''' </summary>
        ''' <param name="gameId">Game Id</param>
        ''' <remarks></remarks>
        Public Sub New(gameId As Integer)
            Me.New()
            SetValue("GameId", gameId)

            ValidateKeys()

            If Not Find() Then
                ' A missing row reports the game not-found message, with the game id as its
                ' argument.
                Throw New Exception(Resources.Objects.Game.Message_NotFoundFormat(gameId))
            End If
        End Sub


        ''' <summary>
        ''' Game Id
        ''' </summary>
        Public Property GameId As Integer
            Get
                Return GetIntegerValue("GameId")
            End Get
            Set(value As Integer)
                If IsNothing(value) Then Throw New ArgumentNullException(NameOf(value))
                SetValue("GameId", value)
            End Set
        End Property


        ''' <summary>
        ''' Enable WebConsole
        ''' </summary>
        Public Property EnableWebConsole As Boolean
            Get
                Return GetIntegerValue("EnableWebConsole", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("EnableWebConsole", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Output Source of Game WebConsole
        ''' </summary>
        Public Property OutputSource As WebConsoleOutputSource
            Get
                ' The stored integer is converted to WebConsoleOutputSource, and 0 is used when no
                ' value is stored. InputSource follows the same rule.
                Return GetIntegerValue("OutputSource", 0)
            End Get
            Set(value As WebConsoleOutputSource)
                SetValue("OutputSource", value)
            End Set
        End Property

        ''' <summary>
        ''' Input Source of Game WebConsole
        ''' </summary>
        Public Property InputSource As WebConsoleInputSource
            Get
                Return GetIntegerValue("InputSource", 0)
            End Get
            Set(value As WebConsoleInputSource)
                SetValue("InputSource", value)
            End Set
        End Property

        ''' <summary>
        ''' Log File
        ''' </summary>
        Public Property LogFile As String
            Get
                Return GetStringValue("LogFile")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("LogFile", value)
            End Set
        End Property


        ''' <summary>
        ''' Print RCON response
        ''' </summary>
        Public Property PrintRConResponse As Boolean
            Get
                Return GetIntegerValue("PrintRConResponse", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("PrintRConResponse", IIf(value, 1, 0))
            End Set
        End Property

        Public Property OutputFilters As String()
            Get
                ' An empty stored string splits into a one-element array holding "", not an empty
                ' array, so callers see {""} after Nothing was set.
                Return GetStringValue("OutputFilters").Split(","c)
            End Get
            Set(value As String())
                ' Each entry is trimmed in place in the array the caller passed. For example, {" a
                ' ", "b"} is stored as "a,b".
                If Not value Is Nothing Then
                    For i As Integer = 0 To value.Length - 1
                        value(i) = value(i).Trim
                    Next
                End If
                SetValue("OutputFilters", If(value Is Nothing, String.Empty, String.Join(",", value)))
            End Set
        End Property
    End Class
End Namespace
