Imports SolneZa.SDK.Misc
Imports System.Xml.Serialization
Imports SolneZa.SDK

Namespace GameMonitor
    ''' <summary>
    ''' Defines a rule to monitor
    ''' </summary>
    <Serializable()>
    Public Class GameMonitorRule

        Private _ruleValue As String
        Private _ruleName As String
        Private _ruleOperator As String
        Private _ruleActions As ActionFlags
        Private _skipIfNullOrEmpty As Boolean = False
        Private _userTemplateId As String = String.Empty
        Private _adminTemplateId As String = String.Empty
        Private _scriptIds() As Integer

        ''' <summary>
        ''' The value to check
        ''' </summary>
        ''' <value>Any text</value>
        ''' <returns>The rule value</returns>
        Public Property Rule() As String
            Get
                ' Rule is backed by _ruleName. The value being compared against lives in Value.
                Return _ruleName
            End Get
            Set(value As String)
                _ruleName = value
            End Set
        End Property

        ''' <summary>
        ''' The operator to check against the value
        ''' </summary>
        ''' <value>Any math operator</value>
        ''' <returns>The rule operator</returns>
        Public Property [Operator]() As String
            Get
                Return _ruleOperator
            End Get
            Set(value As String)
                _ruleOperator = value
            End Set
        End Property

        ''' <summary>
        ''' The value to compare with
        ''' </summary>
        ''' <value>Any string</value>
        ''' <returns>The rule value</returns>
        Public Property Value() As String
            Get
                Return _ruleValue
            End Get
            Set(value As String)
                _ruleValue = value
            End Set
        End Property

        ''' <summary>
        ''' The actions to perform if this rule matches
        ''' </summary>
        ''' <value>One or more actions</value>
        ''' <returns>The rule actions</returns>
        Public Property Actions() As ActionFlags
            Get
                Return _ruleActions
            End Get
            Set(value As ActionFlags)
                _ruleActions = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing is accepted and stored as given, unlike the template ids.
        ''' </summary>
        Public Property ScriptIds() As Integer()
            Get
                Return _scriptIds
            End Get
            Set(value As Integer())
                _scriptIds = value
            End Set
        End Property

        ''' <summary>
        ''' Setting Nothing stores an empty string, so this property never returns Nothing.
        ''' </summary>
        Public Property UserTemplateId As String
            Get
                Return _userTemplateId
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                _userTemplateId = value
            End Set
        End Property

        ''' <summary>
        ''' Like UserTemplateId, Nothing is turned into an empty string and never returned.
        ''' </summary>
        Public Property AdminTemplateId As String
            Get
                Return _adminTemplateId
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                _adminTemplateId = value
            End Set
        End Property

        ''' <summary>
        ''' Defaults to False when the rule is created or deserialised without this value.
        ''' </summary>
        Public Property SkipIfNullOrEmpty() As Boolean
            Get
                Return _skipIfNullOrEmpty
            End Get
            Set(value As Boolean)
                _skipIfNullOrEmpty = value
            End Set
        End Property
    End Class
End Namespace
