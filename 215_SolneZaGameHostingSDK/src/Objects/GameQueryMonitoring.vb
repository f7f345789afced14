Imports SolneZa.GameHosting.SDK.GameMonitor
Imports SolneZa.SDK.Misc

Namespace Objects
    ''' <summary>
    ''' A database representation of a game's query monitoring settings.
    ''' </summary>
    Public Class GameQueryMonitoring
        Inherits SolneZa.SDK.Objects.ObjectBase

#Region "New Instances"

        ''' <summary>
        ''' Creates a blank instance mapped to the GameQueryMonitoring table and keyed by GameId. It
        ''' sets GameId 0 as a placeholder, which ValidateKeys rejects, and marks the row read-only.
        ''' </summary>
        Sub New()
            TableName = "GameQueryMonitoring"
            ' KeyColumns takes a comma-separated list of column names, which here yields the
            ' single name GameId.
            KeyColumns = "GameId".Split(",")

            ' Default 0 for no keys specified
            SetValue("GameId", 0)

            DefaultSortColumn = "GameId"
            RowStatus = SolneZa.SDK.Objects.RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Loads the settings row for gameId. A non-positive id throws ArgumentOutOfRangeException
        ''' before any lookup. A missing row throws with the game's not-found message.
        ''' </summary>
        Sub New(ByVal gameId As Integer)
            Me.New()
            SetValue("GameId", gameId)

            ' Keys are checked before Find so that an invalid id never reaches the lookup.
            ValidateKeys()

            ' make sure we are good to go!
            If Me.Find() = False Then
                Throw New Exception(Resources.Objects.Game.Message_NotFound)
            End If
        End Sub

#End Region

#Region "Validation"

        ''' <summary>
        ''' GameId must be positive, so the 0 set by the parameterless constructor counts as no key.
        ''' </summary>
        Protected Overrides Sub ValidateKeys()
            If Me.GameId <= 0 Then
                Throw New ArgumentOutOfRangeException("GameId")
            End If
        End Sub

#End Region

#Region "Properties"

        ''' <summary>
        ''' Gets or sets the GameId for the game
        ''' </summary>
        Public Property GameId As Integer
            Get
                Return GetIntegerValue("GameId")
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("GameId")
                End If
                SetValue("GameId", value)
            End Set
        End Property

#Region "Query Monitoring"

        ''' <summary>
        ''' Gets or sets the query interval
        ''' </summary>
        Public Property QueryInterval As Integer
            Get
                ' The column holds milliseconds and the property returns seconds. With no stored
                ' value the default of 5 * 60 * 1000 = 300000 ms reads as 300. The "/" operator
                ' yields a Double, which is rounded back to Integer with banker's rounding: a
                ' stored 1500 ms reads as 2, and 2500 ms also reads as 2.
                Return GetIntegerValue("QueryInterval", 5 * 60 * 1000) / 1000
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then
                    value = 0
                End If

                ' Seconds are turned back into milliseconds, so any value above 2147483 falls
                ' outside the Integer range. Negative input has already been clamped to 0.
                SetValue("QueryInterval", value * 1000)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the query interval after failure.
        ''' </summary>
        Public Property QueryIntervalRetry As Integer
            Get
                ' This uses the same millisecond storage as QueryInterval. The default of 0.5 * 60
                ' * 1000 = 30000 ms reads as 30 seconds.
                Return GetIntegerValue("QueryIntervalRetry", 0.5 * 60 * 1000) / 1000
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then
                    value = 0
                End If

                SetValue("QueryIntervalRetry", value * 1000)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets whether query failure detection is enabled.
        ''' </summary>
        Public Property EnableQueryFailureDetection As Boolean
            Get
                ' Only a stored 1 reads as enabled, and any other integer reads as disabled. With
                ' no stored value this check defaults to on.
                Return GetIntegerValue("EnableQueryFailureDetection", 1).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                ' IIf gives 1 or 0, keeping the column in the form the getter compares against.
                SetValue("EnableQueryFailureDetection", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the query failure actions.
        ''' </summary>
        Public Property QueryFailureActions As ActionFlags
            Get
                ' The stored integer goes through its string form into Enum.Parse. A numeric
                ' string parses even when it matches no single named member, so combined flag
                ' values round-trip. The stored value 10 is used when nothing is stored.
                Return CType([Enum].Parse(GetType(ActionFlags), GetIntegerValue("QueryFailureActions", 10).ToString), ActionFlags)
            End Get
            Set(ByVal value As ActionFlags)
                ' Flags are stored as their plain integer value, which is the form the getter
                ' parses back.
                SetValue("QueryFailureActions", CInt(value))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the query failure scripts.
        ''' </summary>
        Public Property QueryFailureScripts As Integer()
            Get
                ' Script lists live in CustomFields rather than in a column. A missing entry reads
                ' as an empty array, so callers can loop over it without checking for Nothing.
                If CustomFields("QueryFailureScripts") Is Nothing Then
                    Return New Integer() {}
                End If
                Return CType(CustomFields("QueryFailureScripts"), Integer())
            End Get
            Set(ByVal value As Integer())
                ' The array is stored as given, including Nothing, which the getter then reports
                ' as empty.
                CustomFields("QueryFailureScripts") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the user template to send when a query failure occurs.
        ''' </summary>
        Public Property QueryFailureUserTemplateId As String
            Get
                ' A missing or empty template id always reads as String.Empty, never as Nothing.
                Dim result As String = CType(CustomFields("QueryFailureUserTemplateId"), String)
                If String.IsNullOrEmpty(result) Then
                    Return String.Empty
                End If
                Return result
            End Get
            Set(ByVal value As String)
                ' Nothing is normalised to String.Empty so the stored field matches what the
                ' getter returns.
                If value Is Nothing Then
                    value = String.Empty
                End If
                CustomFields("QueryFailureUserTemplateId") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the admin template to send when a query failure occurs.
        ''' </summary>
        Public Property QueryFailureAdminTemplateId As String
            Get
                Dim result As String = CType(CustomFields("QueryFailureAdminTemplateId"), String)
                If String.IsNullOrEmpty(result) Then
                    Return String.Empty
                End If
                Return result
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                CustomFields("QueryFailureAdminTemplateId") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the max number of query failures allowed.
        ''' </summary>
        Public Property QueryFailureMaxAllowed As Integer
            Get
                ' Three failures are allowed when nothing is stored.
                Return GetIntegerValue("QueryFailureMaxAllowed", 3)
            End Get
            Set(ByVal value As Integer)
                ' Negative counts are clamped to 0.
                If value < 0 Then
                    value = 0
                End If
                SetValue("QueryFailureMaxAllowed", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the actions taken when the max allowed query failures has been reached.
        ''' </summary>
        Public Property QueryFailureMaxAllowedActions As ActionFlags
            Get
                ' With no stored value, the max-allowed actions default to the stored value 0.
                Return CType([Enum].Parse(GetType(ActionFlags), GetIntegerValue("QueryFailureMaxAllowedActions", 0).ToString), ActionFlags)
            End Get
            Set(ByVal value As ActionFlags)
                SetValue("QueryFailureMaxAllowedActions", CInt(value))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the scripts run when the max allowed query failures has been reached.
        ''' </summary>
        Public Property QueryFailureMaxAllowedScripts As Integer()
            Get
                If CustomFields("QueryFailureMaxAllowedScripts") Is Nothing Then
                    Return New Integer() {}
                End If
                Return CType(CustomFields("QueryFailureMaxAllowedScripts"), Integer())
            End Get
            Set(ByVal value As Integer())
                CustomFields("QueryFailureMaxAllowedScripts") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the user template to send when the max allowed query failures has been reached.
        ''' </summary>
        Public Property QueryFailureMaxAllowedUserTemplateId As String
            Get
                Dim result As String = CType(CustomFields("QueryFailureMaxAllowedUserTemplateId"), String)
                If String.IsNullOrEmpty(result) Then
                    Return String.Empty
                End If
                Return result
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                CustomFields("QueryFailureMaxAllowedUserTemplateId") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the admin template to send when the max allowed query failures has been reached.
        ''' </summary>
        Public Property QueryFailureMaxAllowedAdminTemplateId As String
            Get
                Dim result As String = CType(CustomFields("QueryFailureMaxAllowedAdminTemplateId"), String)
                If String.IsNullOrEmpty(result) Then
                    Return String.Empty
                End If
                Return result
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                CustomFields("QueryFailureMaxAllowedAdminTemplateId") = value
            End Set
        End Property

#End Region

#Region "Slot Detection"

        ''' <summary>
        ''' Gets or sets whether zero slots triggers failover actions.
        ''' </summary>
        Public Property EnableSlotDetection As Boolean
            Get
                Return GetIntegerValue("EnableSlotDetection", 1).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                SetValue("EnableSlotDetection", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the zero slot detection failover actions.
        ''' </summary>
        Public Property SlotDetectionActions As ActionFlags
            Get
                ' Zero-slot, private and brand detection all default their actions to the stored
                ' value 9.
                Return CType([Enum].Parse(GetType(ActionFlags), GetIntegerValue("SlotDetectionActions", 9).ToString), ActionFlags)
            End Get
            Set(ByVal value As ActionFlags)
                SetValue("SlotDetectionActions", CInt(value))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the zero slot detection failover scripts.
        ''' </summary>
        Public Property SlotDetectionScripts As Integer()
            Get
                If CustomFields("SlotDetectionScripts") Is Nothing Then
                    Return New Integer() {}
                End If
                Return CType(CustomFields("SlotDetectionScripts"), Integer())
            End Get
            Set(ByVal value As Integer())
                CustomFields("SlotDetectionScripts") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets how many additional free slots should exist on the server when checking for low slots.
        ''' </summary>
        Public Property SlotDetectionAdditionalSlots As Integer
            Get
                ' This value has no clamping, so whatever is set, including a negative number, is
                ' stored as given.
                Return GetIntegerValue("SlotDetectionAdditionalSlots", 0)
            End Get
            Set(ByVal value As Integer)
                SetValue("SlotDetectionAdditionalSlots", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the user template to send when a low slot situation occurs.
        ''' </summary>
        Public Property SlotDetectionUserTemplateId As String
            Get
                Dim result As String = CType(CustomFields("SlotDetectionUserTemplateId"), String)
                If String.IsNullOrEmpty(result) Then
                    Return String.Empty
                End If
                Return result
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                CustomFields("SlotDetectionUserTemplateId") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the admin template to send when a low slot situation occurs.
        ''' </summary>
        Public Property SlotDetectionAdminTemplateId As String
            Get
                Dim result As String = CType(CustomFields("SlotDetectionAdminTemplateId"), String)
                If String.IsNullOrEmpty(result) Then
                    Return String.Empty
                End If
                Return result
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                CustomFields("SlotDetectionAdminTemplateId") = value
            End Set
        End Property

#End Region

#Region "Private Detection"

        ''' <summary>
        ''' Gets or sets whether private detection triggers failover actions
        ''' </summary>
        Public Property EnablePrivateDetection As Boolean
            Get
                Return GetIntegerValue("EnablePrivateDetection", 1).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                SetValue("EnablePrivateDetection", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the private detection failover actions.
        ''' </summary>
        Public Property PrivateDetectionActions As ActionFlags
            Get
                Return CType([Enum].Parse(GetType(ActionFlags), GetIntegerValue("PrivateDetectionActions", 9).ToString), ActionFlags)
            End Get
            Set(ByVal value As ActionFlags)
                SetValue("PrivateDetectionActions", CInt(value))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the private detection failover scripts.
        ''' </summary>
        Public Property PrivateDetectionScripts As Integer()
            Get
                If CustomFields("PrivateDetectionScripts") Is Nothing Then
                    Return New Integer() {}
                End If
                Return CType(CustomFields("PrivateDetectionScripts"), Integer())
            End Get
            Set(ByVal value As Integer())
                CustomFields("PrivateDetectionScripts") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the user template to send when a private detection issue occurs
        ''' </summary>
        Public Property PrivateDetectionUserTemplateId As String
            Get
                Dim result As String = CType(CustomFields("PrivateDetectionUserTemplateId"), String)
                If String.IsNullOrEmpty(result) Then
                    Return String.Empty
                End If
                Return result
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                CustomFields("PrivateDetectionUserTemplateId") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the admin template to send when a private detection issue occurs
        ''' </summary>
        Public Property PrivateDetectionAdminTemplateId As String
            Get
                Dim result As String = CType(CustomFields("PrivateDetectionAdminTemplateId"), String)
                If String.IsNullOrEmpty(result) Then
                    Return String.Empty
                End If
                Return result
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                CustomFields("PrivateDetectionAdminTemplateId") = value
            End Set
        End Property

#End Region

#Region "Brand Detection"

        ''' <summary>
        ''' Gets or sets whether brand detection triggers failover actions
        ''' </summary>
        Public Property EnableBrandDetection As Boolean
            Get
                Return GetIntegerValue("EnableBrandDetection", 1).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                SetValue("EnableBrandDetection", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the brand detection failover actions.
        ''' </summary>
        Public Property BrandDetectionActions As ActionFlags
            Get
                Return CType([Enum].Parse(GetType(ActionFlags), GetIntegerValue("BrandDetectionActions", 9).ToString), ActionFlags)
            End Get
            Set(ByVal value As ActionFlags)
                SetValue("BrandDetectionActions", CInt(value))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the brand detection failover scripts.
        ''' </summary>
        Public Property BrandDetectionScripts As Integer()
            Get
                If CustomFields("BrandDetectionScripts") Is Nothing Then
                    Return New Integer() {}
                End If
                Return CType(CustomFields("BrandDetectionScripts"), Integer())
            End Get
            Set(ByVal value As Integer())
                CustomFields("BrandDetectionScripts") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the user template to send when a brand detection issue occurs
        ''' </summary>
        Public Property BrandDetectionUserTemplateId As String
            Get
                Dim result As String = CType(CustomFields("BrandDetectionUserTemplateId"), String)
                If String.IsNullOrEmpty(result) Then
                    Return String.Empty
                End If
                Return result
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                CustomFields("BrandDetectionUserTemplateId") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the admin template to send when a brand detection issue occurs
        ''' </summary>
        Public Property BrandDetectionAdminTemplateId As String
            Get
                Dim result As String = CType(CustomFields("BrandDetectionAdminTemplateId"), String)
                If String.IsNullOrEmpty(result) Then
                    Return String.Empty
                End If
                Return result
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                CustomFields("BrandDetectionAdminTemplateId") = value
            End Set
        End Property

#End Region

#Region "Rule Detection"

        ''' <summary>
        ''' Gets or sets whether rule detection is enabled.
        ''' </summary>
        Public Property EnableRuleDetection As Boolean
            Get
                ' Unlike the other detection switches, rule detection defaults to off.
                Return GetIntegerValue("EnableRuleDetection", 0).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                SetValue("EnableRuleDetection", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Cache of the deserialised Rules column, filled on demand by the Rules getter.
        ''' </summary>
        Private _configs As GameMonitorRule()

        ''' <summary>
        ''' Gets or sets the monitoring rules
        ''' </summary>
        Public Property Rules As GameMonitorRule()
            Get
                ' The parsed rules are cached in _configs on the first read. Later reads return
                ' that same array without parsing the column again, until Rules is set.
                If _configs Is Nothing Then
                    ' Array.Resize on Nothing creates a zero-length array. An empty Rules column
                    ' therefore yields an empty array rather than Nothing, and the type lookup
                    ' below has an instance to work on.
                    Array.Resize(_configs, 0)

                    If String.IsNullOrEmpty(GetStringValue("Rules")) = False Then
                        ' The XML must describe a GameMonitorRule array in the form the setter
                        ' writes it.
                        _configs = CType(ObjectXml.XmlToObject(GetStringValue("Rules"), _configs.GetType()), GameMonitorRule())
                    End If
                End If
                Return _configs
            End Get
            Set(ByVal value As GameMonitorRule())
                _configs = Nothing
                If value Is Nothing Then
                    ' Nothing is stored as an empty string, which the getter reads as no rules.
                    SetValue("Rules", String.Empty)
                Else
                    SetValue("Rules", ObjectXml.ObjectToXml(value))
                End If
            End Set
        End Property

#End Region

#Region "Stats Options"

        ''' <summary>
        ''' Gets or sets whether stats are enabled.
        ''' </summary>
        Public Property EnableStats As Boolean
            Get
                Return GetIntegerValue("EnableStats", 1).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                SetValue("EnableStats", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets whether live stats are enabled.
        ''' </summary>
        Public Property EnableLiveStats As Boolean
            Get
                Return GetIntegerValue("EnableLiveStats", 1).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                SetValue("EnableLiveStats", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the polling interval for statistics (seconds).
        ''' </summary>
        Public Property StatsInterval As Integer
            Get
                ' This interval is stored in seconds as given, unlike the query intervals, which
                ' are held in milliseconds.
                Return GetIntegerValue("StatsInterval", 15 * 60)
            End Get
            Set(ByVal value As Integer)
                ' Zero or negative input becomes 15 seconds. This differs from the 900-second (15
                ' * 60) default the getter returns when nothing is stored.
                If value <= 0 Then
                    value = 15
                End If
                SetValue("StatsInterval", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the max number of days that detailed stats will be stored before being rolled up
        ''' </summary>
        Public Property StatsDetailedMaxDays As Integer
            Get
                Return GetIntegerValue("StatsDetailedMaxDays", 7)
            End Get
            Set(ByVal value As Integer)
                ' There is no range check here, so zero or negative day counts are stored as
                ' given.
                SetValue("StatsDetailedMaxDays", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the max number of days that historical stats will be stored.
        ''' </summary>
        Public Property StatsHistoricalMaxDays As Integer
            Get
                Return GetIntegerValue("StatsHistoricalMaxDays", 30)
            End Get
            Set(ByVal value As Integer)
                SetValue("StatsHistoricalMaxDays", value)
            End Set
        End Property

#End Region

#End Region

    End Class

End Namespace
