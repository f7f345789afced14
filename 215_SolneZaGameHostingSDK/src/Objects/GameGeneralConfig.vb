Imports SolneZa.SDK.Objects

Namespace Objects
    ''' <summary>
    ''' Rows are keyed by GameId and ServiceId. Exactly one of the two must be positive and the
    ''' other 0: a game-wide row or a per-service row. ValidateKeys enforces this.
    ''' </summary>
    Public Class GameGeneralConfig
        Inherits SolneZa.SDK.Objects.ObjectBase
        ''' <summary>Name of this object's table in the game export data set.</summary>
        Public Const DataTableName As String = "GameGeneralConfig"

        ''' <summary>
        ''' Represents the game general configuration object.
        ''' </summary>
        Public Sub New()
            ' Both keys start at 0 and the row is marked New, so a bare instance fails
            ' ValidateKeys until exactly one key is set positive. The overloaded constructors
            ' below start from this state.
            UseApplicationDataField = False
            TableName = "GameGeneralConfig"
            ' Splitting the comma list gives two key column names, GameId and ServiceId, in that
            ' order.
            KeyColumns = "GameId,ServiceId".Split(","c)
            SetValue("GameId", 0)
            SetValue("ServiceId", 0)
            DefaultSortColumn = "GameId"
            RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Loads the game-wide row. ServiceId stays at its default of 0, as ValidateKeys requires.
        ''' </summary>
        Public Sub New(gameId As Integer)
            ' Chaining to the parameterless constructor first sets the table name, the key columns
            ' and the zeroed keys, which SetValue, ValidateKeys and Find below depend on.
            Me.New()
            SetValue("GameId", gameId)
            ' Validating before Find means a gameId of 0 or less throws
            ' ArgumentOutOfRangeException for GameId instead of running a lookup. For example,
            ' gameId 0 leaves both keys at 0 and reaches the final branch of ValidateKeys.
            ValidateKeys()

            ' Find reports success as a Boolean, and a missing row becomes a general Exception
            ' carrying the formatted not-found message.
            If Not Find() Then
                Throw New Exception(Resources.Objects.Game.Message_NotFoundFormat(gameId))
            End If
        End Sub

        ''' <summary>
        ''' Loads the per-service row. GameId stays 0, and the not-found message reports the service
        ''' id.
        ''' </summary>
        Public Sub New([service] As Service)
            Me.New()
            ' Reading ServiceId from a service that is Nothing throws NullReferenceException
            ' before any key is set.
            SetValue("ServiceId", [service].ServiceId)
            ' A service whose ServiceId is 0 or negative fails here with
            ' ArgumentOutOfRangeException for GameId, because GameId is still 0.
            ValidateKeys()

            If Not Find() Then
                ' Uses the ServiceId property, which reads back the value just stored, so the
                ' message shows the id taken from the service.
                Throw New Exception(Resources.Objects.Game.Message_NotFoundFormat(ServiceId))
            End If
        End Sub

        Public Property GameId As Integer
            Get
                ' Returns the stored key column as an integer, which is 0 after construction until
                ' a key is assigned.
                Return GetIntegerValue("GameId")
            End Get
            Set
                If IsNothing(Value) Then Throw New ArgumentNullException("GameId")
                SetValue("GameId", Value)
            End Set
        End Property

        Public Property ServiceId As Integer
            Get
                Return GetIntegerValue("ServiceId")
            End Get
            Set
                If IsNothing(Value) Then Throw New ArgumentNullException("ServiceId")
                SetValue("ServiceId", Value)
            End Set
        End Property

        Public Property StartOnCPU0 As Boolean
            Get
                ' Flags are stored as integers, and only a stored 1 reads True. An unset column
                ' (default 0) or any other value, such as 2, reads False.
                Return GetIntegerValue("StartOnCPU0", 0).Equals(1)
            End Get
            Set
                ' IIf yields 1 or 0, so the column always receives one of those two integers.
                SetValue("StartOnCPU0", IIf(value, 1, 0))
            End Set
        End Property

        Public Property InteractWithDesktop As Boolean
            Get
                Return GetIntegerValue("InteractWithDesktop", 0).Equals(1)
            End Get
            Set
                SetValue("InteractWithDesktop", IIf(value, 1, 0))
            End Set
        End Property

        Public Property EnableDefaultConfigIcon As Boolean
            Get
                ' Backed by the column DFTCFGIcon rather than a column named after the property.
                ' The same 1/0 convention applies.
                Return GetIntegerValue("DFTCFGIcon", 0).Equals(1)
            End Get
            Set
                SetValue("DFTCFGIcon", IIf(value, 1, 0))
            End Set
        End Property

        Public Property EnableLogViewer As Boolean
            Get
                Return GetIntegerValue("EnableLogViewer", 0).Equals(1)
            End Get
            Set
                SetValue("EnableLogViewer", IIf(value, 1, 0))
            End Set
        End Property

        Public Property LogExtensions As String
            Get
                ' Trailing semicolons are removed on read only, e.g. "log;txt;" reads as
                ' "log;txt". The stored value is unchanged.
                Return GetStringValue("LogExtensions").TrimEnd(";"c)
            End Get
            Set
                If IsNothing(Value) Then Throw New ArgumentNullException("Enumerator")
                ' The setter stores the text as given, so trailing semicolons stay in the data and
                ' are trimmed only when read.
                SetValue("LogExtensions", Value)
            End Set
        End Property

        Public Property BrandedText As String
            Get
                ' Returns the stored text unchanged. Spacing and placement are kept in the
                ' separate flags AddSpaceToBrandedText and BrandedTextAtEnd.
                Return GetStringValue("BrandedText")
            End Get
            Set
                If IsNothing(Value) Then Throw New ArgumentNullException("BrandedText")
                SetValue("BrandedText", Value)
            End Set
        End Property

        Public Property AddSpaceToBrandedText As Boolean
            Get
                Return GetIntegerValue("AddSpaceToBrandedText", 0).Equals(1)
            End Get
            Set
                SetValue("AddSpaceToBrandedText", IIf(value, 1, 0))
            End Set
        End Property

        Public Property BrandedTextAtEnd As Boolean
            Get
                Return GetIntegerValue("BrandedTextAtEnd", 0).Equals(1)
            End Get
            Set
                SetValue("BrandedTextAtEnd", IIf(value, 1, 0))
            End Set
        End Property

        Public Property BrandedTextRegularExpression As String
            Get
                ' Stored as plain text. Nothing here compiles or checks the pattern, so any string
                ' is accepted on set.
                Return GetStringValue("BrandedTextRegularExpression")
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException("BrandedText")
                SetValue("BrandedTextRegularExpression", value)
            End Set
        End Property

        Public Property BrandedTextRegExCaseInsensitive As Boolean
            Get
                ' Paired with BrandedTextRegularExpression, and stored with the same 1/0
                ' convention as the other flags.
                Return GetIntegerValue("BrandedTextRegExCaseInsensitive", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("BrandedTextRegExCaseInsensitive", IIf(value, 1, 0))
            End Set
        End Property

        Public Property StopDelay As Integer
            Get
                ' Defaults when unset: StopDelay 2, ScheduledTasksLimit 0,
                ' ScheduledTasksIntervalLimit 15. Negative values throw rather than being clamped;
                ' 0 is accepted.
                Return GetIntegerValue("StopDelay", 2)
            End Get
            Set
                If Value < 0 Then Throw New ArgumentOutOfRangeException("StopDelay")

                SetValue("StopDelay", Value)
            End Set
        End Property

        Public Property ScheduledTasksLimit As Integer
            Get
                ' Backed by the column UserScheduledTasksLimit, and reads as 0 when unset.
                Return GetIntegerValue("UserScheduledTasksLimit", 0)
            End Get
            Set
                ' Follows the same rule as StopDelay: a negative value throws, and 0 is stored.
                If Value < 0 Then Throw New ArgumentOutOfRangeException("ScheduledTasksLimit")
                SetValue("UserScheduledTasksLimit", Value)
            End Set
        End Property

        Public Property ScheduledTasksIntervalLimit As Integer
            Get
                ' Backed by the column UserScheduledMinTimeInterval, and reads as 15 when unset.
                Return GetIntegerValue("UserScheduledMinTimeInterval", 15)
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException("ScheduledTasksIntervalLimit")
                SetValue("UserScheduledMinTimeInterval", value)
            End Set
        End Property

        Public Property ForceConfigEditor As Boolean
            Get
                Return GetIntegerValue("ForceConfigEditor", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("ForceConfigEditor", IIf(value, 1, 0))
            End Set
        End Property

        Public Property CollapseModGroups As Boolean
            Get
                Return GetIntegerValue("CollapseModGroups", 0).Equals(1)
            End Get
            Set
                SetValue("CollapseModGroups", IIf(value, 1, 0))
            End Set
        End Property

        Public Property ReuseKeysOnIp As Boolean
            Get
                ' The column name ReuseKeysOnIP differs in case from the property name. Storage
                ' follows the 1/0 flag convention.
                Return GetIntegerValue("ReuseKeysOnIP", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("ReuseKeysOnIP", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' The keyed constructors call this after setting a key and before Find, so a key pair that
        ''' breaks the rule never reaches the lookup.
        ''' </summary>
        Protected Overrides Sub ValidateKeys()
            ' Examples: (GameId 5, ServiceId 0) and (GameId 0, ServiceId 7) pass. (5, 7) throws
            ' for ServiceId, (0, 0) throws for GameId, and (-1, 3) throws for GameId.
            If GameId > 0 Then
                ' A negative ServiceId also fails here when GameId is positive; for example, (5,
                ' -2) throws for ServiceId.
                If ServiceId <> 0 Then Throw New ArgumentOutOfRangeException("ServiceId")
            ElseIf ServiceId > 0 Then
                ' Reached only when GameId is 0 or negative, so (-4, 2) is rejected here for
                ' GameId.
                If GameId <> 0 Then Throw New ArgumentOutOfRangeException("GameId")
            Else
                ' Both keys are 0 or negative here, as in (0, -1), and the exception names GameId
                ' whichever key is wrong.
                Throw New ArgumentOutOfRangeException("GameId")
            End If
        End Sub
    End Class
End Namespace
