Namespace Objects
    ''' <summary>
    ''' Port settings for one game, stored one row per game in ta_GamePorts and keyed by gameId
    ''' alone. Every property reads and writes its value by column name through the base class. The
    ''' property name and the column name must stay paired, and they do not always match in wording.
    ''' </summary>
    Public Class GamePorts
        Inherits SolneZa.SDK.Objects.ObjectBase
        ''' <summary>Name of this object's table in the game export data set.</summary>
        Public Const DataTableName As String = "ta_GamePorts"

        ''' <summary>
        ''' Builds a record that is not tied to any stored row. Its key is the -1 placeholder and
        ''' every other column is unset, so the getters return their defaults: PortIncrement reads
        ''' 1, GamePort reads 0, OnlyUsePrimaryIP reads False and UniquePorts reads the enum value
        ''' 0. A caller must set GameId to a positive number before anything that calls
        ''' ValidateKeys.
        ''' </summary>
        Public Sub New()
            Me.UseApplicationDataField = True
            ' This holds the same text as the DataTableName constant, but the constant is not used
            ' here, so renaming the table means changing both.
            Me.TableName = "ta_GamePorts"
            ' Splitting on an empty separator array splits on white space, so this yields the
            ' single key column "gameId". Adding a second key column would need a real separator
            ' here, as the anti-cheat record uses a comma.
            Me.KeyColumns = "gameId".Split(New Char() {})
            ' -1 is a placeholder that ValidateKeys rejects. A record built with this constructor
            ' needs a positive GameId before its keys are validated.
            Me.SetValue("gameId", -1)
            Me.DefaultSortColumn = "gameId"
            ' The record starts as a new row. The gameId constructor goes on to look up an
            ' existing one.
            Me.RowStatus = SolneZa.SDK.Objects.RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Loads the port settings of an existing game. An id of zero or less throws
        ''' ArgumentOutOfRangeException before any lookup. When Find returns False, a plain
        ''' Exception with the formatted not-found message is thrown, so a constructed instance
        ''' always had a successful Find.
        ''' </summary>
        Public Sub New(ByVal gameId As Integer)
            ' The parameterless constructor must run first. It sets the table, key columns and
            ' sort column that ValidateKeys and Find depend on, and its -1 key is overwritten on
            ' the next line.
            Me.New()
            Me.SetValue("gameId", gameId)
            ' This runs the override at the end of this class, which reads the key back through
            ' the GameId getter. For a gameId of 0 or -3 it throws at this point, so Find is never
            ' reached with a key that is not positive.
            Me.ValidateKeys()
            ' The Boolean from Find is the only thing checked here. False leads to the throw
            ' below, and True lets the constructor finish with the instance it has.
            If Not Me.Find() Then
                ' The message text comes from the Game resources rather than a port-specific
                ' entry, and String.Format fills it with the requested gameId.
                Throw New Exception(String.Format(SolneZa.GameHosting.SDK.Resources.Objects.Game.Message_NotFound, gameId))
            End If
        End Sub

        ''' <summary>
        ''' This is the key column. ValidateKeys reads it through this getter, so any positive
        ''' number set here, such as 1 or 500, passes validation.
        ''' </summary>
        Public Property GameId() As Integer
            Get
                Return Me.GetIntegerValue("gameId")
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("gameId")
                Else
                    ' The setter only stores the number. Changing GameId on a loaded record
                    ' changes the key value it holds, and nothing in this class reloads the other
                    ' columns to match.
                    Me.SetValue("gameId", value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Round trip: setting True stores 1, and the getter then compares 1 = 1 and returns True.
        ''' Setting False stores 0, which reads back as False.
        ''' </summary>
        Public Property OnlyUsePrimaryIP() As Boolean
            Get
                ' Stored as an integer flag. Only exactly 1 reads as True; 0, an absent value, or
                ' any other number such as 2 reads as False.
                Return Me.GetIntegerValue("onlyUsePrimaryIP", 0) = 1
            End Get
            Set(ByVal value As Boolean)
                ' IIf returns Object, so the column receives a boxed Integer 1 or 0, never a
                ' Boolean. This keeps the stored value comparable with the getter's test against
                ' 1.
                Me.SetValue("onlyUsePrimaryIP", IIf(value, 1, 0))
            End Set
        End Property

        Public Property OnlyUseDefaultPorts() As Boolean
            Get
                ' Same 1/0 flag encoding: only a stored 1 reads as True.
                Return Me.GetIntegerValue("onlyUseDefaultPorts", 0) = 1
            End Get
            Set(ByVal value As Boolean)
                ' Writing False stores an explicit 0 rather than leaving the column empty. Both
                ' cases read back as False, but a row may go from having no value to holding 0.
                Me.SetValue("onlyUseDefaultPorts", IIf(value, 1, 0))
            End Set
        End Property

        Public Property SupportsIpv6() As Boolean
            Get
                ' Same 1/0 flag encoding: only a stored 1 reads as True.
                Return Me.GetIntegerValue("supportsIpv6", 0) = 1
            End Get
            Set(ByVal value As Boolean)
                Me.SetValue("supportsIpv6", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' The setter has no range check. A value such as 70000 or -1 is stored and read back
        ''' exactly as given.
        ''' </summary>
        Public Property GamePort() As Integer
            Get
                ' Reads 0 when the column holds no value, so a stored 0 cannot be told apart from
                ' an unset port.
                Return Me.GetIntegerValue("gamePort", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("gamePort", value)
            End Set
        End Property

        ''' <summary>
        ''' QueryPort and QueryPortExpression are separate columns. Setting one does not change the
        ''' other, and nothing in this class works out this number from the expression text.
        ''' </summary>
        Public Property QueryPort() As Integer
            Get
                ' Reads 0 when the column holds no value, as GamePort does.
                Return Me.GetIntegerValue("queryPort", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("queryPort", value)
            End Set
        End Property

        ''' <summary>
        ''' The backing column is spelled "rconPort" with a lower-case c, unlike the property name.
        ''' As with QueryPort, this number is stored apart from RConPortExpression.
        ''' </summary>
        Public Property RConPort() As Integer
            Get
                ' Reads 0 when the column holds no value, as GamePort does.
                Return Me.GetIntegerValue("rconPort", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("rconPort", value)
            End Set
        End Property

        ''' <summary>
        ''' Step between ports. The getter never returns less than 1.
        ''' </summary>
        Public Property PortIncrement() As Integer
            Get
                ' The default argument 1 covers a column with no value.
                Dim num As Integer = Me.GetIntegerValue("portIncrement", 1)
                ' A stored 0 or negative step reads back as 1. For example, -5 gives 1 and 3 gives
                ' 3.
                If num <= 0 Then
                    num = 1
                End If
                Return num
            End Get
            Set(ByVal value As Integer)
                ' The setter does not clamp. A 0 or -5 written here stays in the row, even though
                ' the getter reports it as 1, and anything reading the column directly sees the
                ' raw number.
                Me.SetValue("portIncrement", value)
            End Set
        End Property

        ''' <summary>
        ''' Formula text for the query port. It is stored as given with no parsing, so malformed
        ''' text is accepted.
        ''' </summary>
        Public Property QueryPortExpression() As String
            Get
                ' Unlike the integer getters, no default argument is passed, so what an empty
                ' column yields is whatever GetStringValue returns for it.
                Return Me.GetStringValue("queryPortExpression")
            End Get
            Set(ByVal value As String)
                ' Only Nothing is rejected. An empty string passes and is stored.
                If IsNothing(value) Then
                    Throw New ArgumentNullException("queryPortExpression")
                Else
                    Me.SetValue("queryPortExpression", value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Formula text for the remote-console port, stored without parsing. Nothing is rejected;
        ''' an empty string is stored.
        ''' </summary>
        Public Property RConPortExpression() As String
            Get
                ' This getter and the setter below both use the column "rconPortExpression". If
                ' the column is renamed, both strings must change together.
                Return Me.GetStringValue("rconPortExpression")
            End Get
            Set(ByVal value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("rConPortExpression")
                Else
                    Me.SetValue("rconPortExpression", value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' CustomPort1 through CustomPort50 each map to the column customPortN and read 0 when that
        ''' column has no value. The number in each property name is paired with its column by hand,
        ''' so copying a block means changing both places.
        ''' </summary>
        Public Property CustomPort1() As Integer
            Get
                ' Each custom port setter stores any Integer. Nothing checks it against GamePort,
                ' QueryPort, RConPort or the other custom ports, so two properties can hold the
                ' same port number.
                Return Me.GetIntegerValue("customPort1", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort1", value)
            End Set
        End Property

        Public Property CustomPort2() As Integer
            Get
                Return Me.GetIntegerValue("customPort2", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort2", value)
            End Set
        End Property

        Public Property CustomPort3() As Integer
            Get
                Return Me.GetIntegerValue("customPort3", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort3", value)
            End Set
        End Property

        Public Property CustomPort4() As Integer
            Get
                Return Me.GetIntegerValue("customPort4", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort4", value)
            End Set
        End Property

        Public Property CustomPort5() As Integer
            Get
                Return Me.GetIntegerValue("customPort5", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort5", value)
            End Set
        End Property

        Public Property CustomPort6() As Integer
            Get
                Return Me.GetIntegerValue("customPort6", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort6", value)
            End Set
        End Property

        Public Property CustomPort7() As Integer
            Get
                Return Me.GetIntegerValue("customPort7", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort7", value)
            End Set
        End Property

        Public Property CustomPort8() As Integer
            Get
                Return Me.GetIntegerValue("customPort8", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort8", value)
            End Set
        End Property

        Public Property CustomPort9() As Integer
            Get
                Return Me.GetIntegerValue("customPort9", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort9", value)
            End Set
        End Property

        ''' <summary>
        ''' CustomPort1 through CustomPort10 are the only custom ports whose expression property
        ''' below has a column and a setter.
        ''' </summary>
        Public Property CustomPort10() As Integer
            Get
                Return Me.GetIntegerValue("customPort10", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort10", value)
            End Set
        End Property

        ''' <summary>
        ''' From CustomPort11 onward, the matching expression property is read-only and returns an
        ''' empty string, so only the number is stored for these ports.
        ''' </summary>
        Public Property CustomPort11() As Integer
            Get
                Return Me.GetIntegerValue("customPort11", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort11", value)
            End Set
        End Property

        Public Property CustomPort12() As Integer
            Get
                Return Me.GetIntegerValue("customPort12", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort12", value)
            End Set
        End Property

        Public Property CustomPort13() As Integer
            Get
                Return Me.GetIntegerValue("customPort13", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort13", value)
            End Set
        End Property

        Public Property CustomPort14() As Integer
            Get
                Return Me.GetIntegerValue("customPort14", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort14", value)
            End Set
        End Property

        Public Property CustomPort15() As Integer
            Get
                Return Me.GetIntegerValue("customPort15", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort15", value)
            End Set
        End Property

        Public Property CustomPort16() As Integer
            Get
                Return Me.GetIntegerValue("customPort16", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort16", value)
            End Set
        End Property

        Public Property CustomPort17() As Integer
            Get
                Return Me.GetIntegerValue("customPort17", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort17", value)
            End Set
        End Property

        Public Property CustomPort18() As Integer
            Get
                Return Me.GetIntegerValue("customPort18", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort18", value)
            End Set
        End Property

        Public Property CustomPort19() As Integer
            Get
                Return Me.GetIntegerValue("customPort19", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort19", value)
            End Set
        End Property

        Public Property CustomPort20() As Integer
            Get
                Return Me.GetIntegerValue("customPort20", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort20", value)
            End Set
        End Property

        Public Property CustomPort21() As Integer
            Get
                Return Me.GetIntegerValue("customPort21", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort21", value)
            End Set
        End Property

        Public Property CustomPort22() As Integer
            Get
                Return Me.GetIntegerValue("customPort22", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort22", value)
            End Set
        End Property

        Public Property CustomPort23() As Integer
            Get
                Return Me.GetIntegerValue("customPort23", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort23", value)
            End Set
        End Property

        Public Property CustomPort24() As Integer
            Get
                Return Me.GetIntegerValue("customPort24", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort24", value)
            End Set
        End Property

        Public Property CustomPort25() As Integer
            Get
                Return Me.GetIntegerValue("customPort25", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort25", value)
            End Set
        End Property

        Public Property CustomPort26() As Integer
            Get
                Return Me.GetIntegerValue("customPort26", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort26", value)
            End Set
        End Property

        Public Property CustomPort27() As Integer
            Get
                Return Me.GetIntegerValue("customPort27", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort27", value)
            End Set
        End Property

        Public Property CustomPort28() As Integer
            Get
                Return Me.GetIntegerValue("customPort28", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort28", value)
            End Set
        End Property

        Public Property CustomPort29() As Integer
            Get
                Return Me.GetIntegerValue("customPort29", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort29", value)
            End Set
        End Property

        Public Property CustomPort30() As Integer
            Get
                Return Me.GetIntegerValue("customPort30", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort30", value)
            End Set
        End Property

        Public Property CustomPort31() As Integer
            Get
                Return Me.GetIntegerValue("customPort31", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort31", value)
            End Set
        End Property

        Public Property CustomPort32() As Integer
            Get
                Return Me.GetIntegerValue("customPort32", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort32", value)
            End Set
        End Property

        Public Property CustomPort33() As Integer
            Get
                Return Me.GetIntegerValue("customPort33", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort33", value)
            End Set
        End Property

        Public Property CustomPort34() As Integer
            Get
                Return Me.GetIntegerValue("customPort34", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort34", value)
            End Set
        End Property

        Public Property CustomPort35() As Integer
            Get
                Return Me.GetIntegerValue("customPort35", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort35", value)
            End Set
        End Property

        Public Property CustomPort36() As Integer
            Get
                Return Me.GetIntegerValue("customPort36", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort36", value)
            End Set
        End Property

        Public Property CustomPort37() As Integer
            Get
                Return Me.GetIntegerValue("customPort37", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort37", value)
            End Set
        End Property

        Public Property CustomPort38() As Integer
            Get
                Return Me.GetIntegerValue("customPort38", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort38", value)
            End Set
        End Property

        Public Property CustomPort39() As Integer
            Get
                Return Me.GetIntegerValue("customPort39", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort39", value)
            End Set
        End Property

        Public Property CustomPort40() As Integer
            Get
                Return Me.GetIntegerValue("customPort40", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort40", value)
            End Set
        End Property

        Public Property CustomPort41() As Integer
            Get
                Return Me.GetIntegerValue("customPort41", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort41", value)
            End Set
        End Property

        Public Property CustomPort42() As Integer
            Get
                Return Me.GetIntegerValue("customPort42", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort42", value)
            End Set
        End Property

        Public Property CustomPort43() As Integer
            Get
                Return Me.GetIntegerValue("customPort43", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort43", value)
            End Set
        End Property

        Public Property CustomPort44() As Integer
            Get
                Return Me.GetIntegerValue("customPort44", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort44", value)
            End Set
        End Property

        Public Property CustomPort45() As Integer
            Get
                Return Me.GetIntegerValue("customPort45", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort45", value)
            End Set
        End Property

        Public Property CustomPort46() As Integer
            Get
                Return Me.GetIntegerValue("customPort46", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort46", value)
            End Set
        End Property

        Public Property CustomPort47() As Integer
            Get
                Return Me.GetIntegerValue("customPort47", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort47", value)
            End Set
        End Property

        Public Property CustomPort48() As Integer
            Get
                Return Me.GetIntegerValue("customPort48", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort48", value)
            End Set
        End Property

        Public Property CustomPort49() As Integer
            Get
                Return Me.GetIntegerValue("customPort49", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort49", value)
            End Set
        End Property

        ''' <summary>
        ''' This is the highest-numbered custom port. A CustomPort51 would need its own property
        ''' written out here in the same way.
        ''' </summary>
        Public Property CustomPort50() As Integer
            Get
                Return Me.GetIntegerValue("customPort50", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("customPort50", value)
            End Set
        End Property

        ''' <summary>
        ''' CustomPort1Expression through CustomPort10Expression map to the columns
        ''' customPortNExpression. Each rejects Nothing but stores an empty string or unparsed
        ''' formula text as given.
        ''' </summary>
        Public Property CustomPort1Expression() As String
            Get
                ' The getter returns the text only. Nothing in this class evaluates it into
                ' CustomPort1, so the stored number and the expression can disagree.
                Return Me.GetStringValue("customPort1Expression")
            End Get
            Set(ByVal value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("customPort1Expression")
                Else
                    Me.SetValue("customPort1Expression", value)
                End If
            End Set
        End Property

        Public Property CustomPort2Expression() As String
            Get
                Return Me.GetStringValue("customPort2Expression")
            End Get
            Set(ByVal value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("customPort2Expression")
                Else
                    Me.SetValue("customPort2Expression", value)
                End If
            End Set
        End Property

        Public Property CustomPort3Expression() As String
            Get
                Return Me.GetStringValue("customPort3Expression")
            End Get
            Set(ByVal value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("customPort3Expression")
                Else
                    Me.SetValue("customPort3Expression", value)
                End If
            End Set
        End Property

        Public Property CustomPort4Expression() As String
            Get
                Return Me.GetStringValue("customPort4Expression")
            End Get
            Set(ByVal value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("customPort4Expression")
                Else
                    Me.SetValue("customPort4Expression", value)
                End If
            End Set
        End Property

        Public Property CustomPort5Expression() As String
            Get
                Return Me.GetStringValue("customPort5Expression")
            End Get
            Set(ByVal value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("customPort5Expression")
                Else
                    Me.SetValue("customPort5Expression", value)
                End If
            End Set
        End Property

        Public Property CustomPort6Expression() As String
            Get
                Return Me.GetStringValue("customPort6Expression")
            End Get
            Set(ByVal value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("customPort6Expression")
                Else
                    Me.SetValue("customPort6Expression", value)
                End If
            End Set
        End Property

        Public Property CustomPort7Expression() As String
            Get
                Return Me.GetStringValue("customPort7Expression")
            End Get
            Set(ByVal value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("customPort7Expression")
                Else
                    Me.SetValue("customPort7Expression", value)
                End If
            End Set
        End Property

        Public Property CustomPort8Expression() As String
            Get
                Return Me.GetStringValue("customPort8Expression")
            End Get
            Set(ByVal value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("customPort8Expression")
                Else
                    Me.SetValue("customPort8Expression", value)
                End If
            End Set
        End Property

        Public Property CustomPort9Expression() As String
            Get
                Return Me.GetStringValue("customPort9Expression")
            End Get
            Set(ByVal value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("customPort9Expression")
                Else
                    Me.SetValue("customPort9Expression", value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' CustomPort10Expression is the last expression that reads and writes a column. Every
        ''' expression after it is a fixed read-only value.
        ''' </summary>
        Public Property CustomPort10Expression() As String
            Get
                Return Me.GetStringValue("customPort10Expression")
            End Get
            Set(ByVal value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("customPort10Expression")
                Else
                    Me.SetValue("customPort10Expression", value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' This returns String.Empty without reading the row and has no setter. Code that reads it
        ''' the same way as CustomPort1Expression through CustomPort10Expression always gets an
        ''' empty string, whatever the row holds in a column of that name.
        ''' </summary>
        Public ReadOnly Property CustomPort11Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort12Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort13Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort14Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort15Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort16Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort17Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort18Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort19Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort20Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort21Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort22Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort23Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort24Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort25Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort26Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort27Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort28Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort29Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort30Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort31Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort32Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort33Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort34Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort35Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort36Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort37Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort38Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort39Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort40Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort41Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort42Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort43Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort44Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort45Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort46Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort47Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort48Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property CustomPort49Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        ''' <summary>
        ''' CustomPort50Expression gives the same fixed empty result as CustomPort11Expression
        ''' through CustomPort49Expression.
        ''' </summary>
        Public ReadOnly Property CustomPort50Expression() As String
            Get
                Return String.Empty
            End Get
        End Property

        ''' <summary>
        ''' Stored as the enum's integer value, and a column with no value reads as 0. CType does
        ''' not check that the number is a defined member. A stored value outside the enum comes
        ''' back as an unnamed UniquePorts value instead of throwing.
        ''' </summary>
        Public Property UniquePorts() As SolneZa.GameHosting.SDK.Objects.UniquePorts
            Get
                Return CType(Me.GetIntegerValue("uniquePorts", 0), SolneZa.GameHosting.SDK.Objects.UniquePorts)
            End Get
            Set(ByVal value As SolneZa.GameHosting.SDK.Objects.UniquePorts)
                ' Converted to Integer so the column holds the number, not the enum type.
                Dim num As Integer = CInt(value)
                ' An undefined value is stored as its number. For example, CType(99, UniquePorts)
                ' writes 99, and the getter later returns it as an unnamed value 99.
                Me.SetValue("uniquePorts", num)
            End Set
        End Property

        ''' <summary>
        ''' Backed by the column "enableBindIp", whose name differs from the property. Renaming
        ''' either one breaks the mapping. The same unchecked integer-to-enum cast as UniquePorts
        ''' applies.
        ''' </summary>
        Public Property EnableForceBindIp() As SolneZa.GameHosting.SDK.Objects.ForceBindIp
            Get
                Return CType(Me.GetIntegerValue("enableBindIp", 0), SolneZa.GameHosting.SDK.Objects.ForceBindIp)
            End Get
            Set(ByVal value As SolneZa.GameHosting.SDK.Objects.ForceBindIp)
                Dim num As Integer = CInt(value)
                ' The getter above and this setter must name the same column, "enableBindIp".
                ' Changing one string alone would make values written here unreadable through the
                ' property.
                Me.SetValue("enableBindIp", num)
            End Set
        End Property

        ''' <summary>
        ''' Only a positive gameId is a valid key, which also rejects the -1 placeholder set by the
        ''' parameterless constructor.
        ''' </summary>
        Protected Overrides Sub ValidateKeys()
            ' The key is read through the GameId getter, so this check sees whatever was last
            ' stored. With -1 from the parameterless constructor, or with 0, it throws, while 1
            ' and higher pass.
            If (Me.GameId <= 0) Then
                ' The parameter name given is the key column's name, so the message points at the
                ' single column listed in KeyColumns.
                Throw New ArgumentOutOfRangeException("gameId")
            End If
        End Sub


    End Class
End Namespace
