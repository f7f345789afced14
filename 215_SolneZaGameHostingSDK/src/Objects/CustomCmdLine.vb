' Represents one row of gsp_CustomCommandLines, keyed by the pair ServiceId and CmdLineId, holding
' a description, a command line text and an XML block of variables. Properties read and write
' column values through the base class's GetStringValue, GetIntegerValue and SetValue. The keyed
' constructor sets both keys, checks that each is positive, then loads the row and throws if it is
' absent. The shared GetCustomCommandLines lists every row for one service. Variables is parsed
' lazily into a cached XmlField, and PreSave writes that cache back so that edits made to the
' returned object are stored.
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports SolneZa.Interfaces.Database

Namespace Objects
    Public Class CustomCmdLine
        Inherits ObjectBase

#Region "Properties"

        Public Property Description As String
            Get
                Return GetStringValue("Description")
            End Get
            Set(ByVal value As String)
                ' Null and empty are both rejected with ArgumentNullException, so a description
                ' can never be set to blank.
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException("Description")
                End If

                SetValue("Description", value)
            End Set
        End Property

        Public Property CommandLine As String
            Get
                Return GetStringValue("CommandLine")
            End Get
            Set(ByVal value As String)
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException("CommandLine")
                End If

                SetValue("CommandLine", value)
            End Set
        End Property


        Private _variables As XmlField
        Public Property Variables As XmlField
            Get
                ' Parsed on first read only, and later reads return the same instance. Changes
                ' made to it stay in memory until PreSave or the setter serializes them.
                If _variables Is Nothing Then _variables = New XmlField(GetStringValue("Variables"))
                Return _variables
            End Get
            Set(ByVal value As XmlField)
                _variables = value

                SetValue("Variables", _variables.ToString())
            End Set
        End Property

        Public Sub New()
            UseApplicationDataField = False
            TableName = "gsp_CustomCommandLines"
            KeyColumns = "ServiceId,CmdLineId".Split(","c)
            ' The -1 placeholders make ValidateKeys fail on a default-constructed row until real
            ' positive ids are set.
            SetValue("ServiceId", -1)
            SetValue("CmdLineId", -1)
            DefaultSortColumn = "Description"
            RowStatus = RowStatus.[New]
        End Sub

        Public Sub New(serviceId As Integer, commandlineId As Integer)
            Me.New()
            SetValue("ServiceId", serviceId)
            SetValue("CmdLineId", commandlineId)

            ValidateKeys()

            If Not Find() Then
                Throw New Exception(Resources.Objects.CustomCmdLine.Message_NotFound)
            End If
        End Sub

        Public Property ServiceId() As Integer
            Get
                Return GetIntegerValue("ServiceId")
            End Get
            Set(ByVal value As Integer)
                SetValue("ServiceId", value)
            End Set
        End Property

        Public Property CmdLineId() As Integer
            Get
                Return GetIntegerValue("CmdLineId")
            End Get
            Set(ByVal value As Integer)
                SetValue("CmdLineId", value)
            End Set
        End Property

#End Region

#Region "Inherited Events"

        Protected Overrides Function PreSave() As Boolean
            If _variables IsNot Nothing Then SetValue("Variables", _variables.ToString())
            Return MyBase.PreSave()
        End Function

        Protected Overrides Sub ValidateKeys()

            If ServiceId <= 0 Then
                Throw New ArgumentOutOfRangeException("ServiceId")
            End If

            If CmdLineId <= 0 Then
                Throw New ArgumentOutOfRangeException("CmdLineId")
            End If

        End Sub

#End Region

#Region "Shared Functions"

        Public Shared Function GetCustomCommandLines(serviceId As Integer) As ObjectList
            Dim filter As New WhereList
            filter.Add("ServiceId", serviceId)

            Return New CustomCmdLine().GetObjectList(filter)
        End Function
#End Region

    End Class
End Namespace
