Option Strict On
Option Explicit On
Option Infer Off
Namespace Objects
    Public Class DefaultVariable
        Inherits ObjectBase
#Region "Constructor(s)"
        Public Sub New()
            TableName = "defaultVariables"
            ' The key is source plus variableId, so the same variableId can exist under several
            ' sources.
            KeyColumns = "source,variableId".Split(","c)
            ' -1 marks a variable that has not been saved yet.
            SetValue("variableId", -1)
            ' Lists sort by source first, then by viewOrder.
            AdvancedSort.Add("source")
            AdvancedSort.Add("viewOrder")
            RowStatus = SolneZa.SDK.Objects.RowStatus.[New]
            UseApplicationDataField = False
        End Sub
#End Region
#Region "Propert(y/ies)"
        ''' <summary>
        ''' Source(s) that the variable applies to
        ''' </summary>
        Public Property Source() As String
            Get
                Return GetStringValue("source")
            End Get
            Set
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException("source can not be null")
                End If
                SetValue("source", Value)
            End Set
        End Property
        ''' <summary>
        ''' The id of the variable
        ''' </summary>
        Public Property VariableId() As Integer
            Get
                Return GetIntegerValue("variableId", -1)
            End Get
            Set
                SetValue("variableId", Value)
            End Set
        End Property
        ''' <summary>
        ''' Is the variable user created(Custom)
        ''' </summary>
        Public Property IsCustom() As Boolean
            Get
                ' Stored as 1 or 0; any stored value other than 1 reads as False. ReadOnly and
                ' DefaultValueIsScript follow the same rule.
                Return (GetIntegerValue("isCustom", 0).Equals(1))
            End Get
            Set
                SetValue("isCustom", IIf(value, 1, 0))
            End Set
        End Property
        ''' <summary>
        ''' Description of the variable
        ''' </summary>
        Public Property Description() As String
            Get
                Return GetStringValue("description")
            End Get
            Set
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException("description can not be null")
                End If
                SetValue("description", Value)
            End Set
        End Property
        ''' <summary>
        ''' Name of the variable
        ''' </summary>
        Public Property Name() As String
            Get
                Return GetStringValue("name")
            End Get
            Set
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException("name can not be null")
                End If
                SetValue("name", Value)
            End Set
        End Property
        ''' <summary>
        ''' Default value for the variable
        ''' </summary>
        Public Property DefaultValue() As String
            Get
                Return GetStringValue("defaultValue")
            End Get
            Set
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException("defaultValue can not be null")
                End If
                SetValue("defaultValue", Value)
            End Set
        End Property
        ''' <summary>
        ''' Is the variable read only
        ''' </summary>
        Public Property [ReadOnly]() As Boolean
            Get
                Return (GetIntegerValue("readOnly", 0).Equals(1))
            End Get
            Set
                SetValue("readOnly", IIf(value, 1, 0))
            End Set
        End Property
        ''' <summary>
        ''' Is the default value a script
        ''' </summary>
        Public Property DefaultValueIsScript() As Boolean
            Get
                Return (GetIntegerValue("valueIsScript", 0).Equals(1))
            End Get
            Set
                SetValue("valueIsScript", IIf(value, 1, 0))
            End Set
        End Property
        ''' <summary>
        ''' View display order
        ''' </summary>
        Public Property ViewOrder() As Integer
            Get
                Return GetIntegerValue("viewOrder", 0)
            End Get
            Set
                SetValue("viewOrder", Value)
            End Set
        End Property
        ''' <summary>
        ''' Data type of the variable
        ''' </summary>
        Public Property VariableType() As Integer
            Get
                ' Defaults to 1 when no type is stored, so such a row passes a GetDefaultVariables
                ' filter that lists type 1.
                Return GetIntegerValue("variableType", 1)
            End Get
            Set
                SetValue("variableType", Value)
            End Set
        End Property
#End Region
#Region "Method(s)"
        ''' <summary>
        ''' Get all of the default variables for a list of sources
        ''' </summary>
        ''' <param name="sources">
        ''' 	An array of sources. 
        ''' 	If specific variable types are needed then pass them through with the source after a "|" and a comma delimited list after the "|" symbol
        ''' </param>
        ''' <remarks>
        ''' The "|" symbol is only supported in the method in SolneZa 2.0.6.0 or greater
        ''' </remarks>
        Public Shared Function GetDefaultVariables(ParamArray sources() As String) As ObjectList
            ' Maps each bare source name to the variable types allowed for it; an empty array
            ' means no type filter for that source. Passing the same source twice makes
            ' Dictionary.Add throw ArgumentException. When an array is passed, its entries are
            ' rewritten in place with the "|" part stripped. For example, "servers|1|3" becomes
            ' "servers" with types 1 and 3.
            Dim sourcesWithVariablesTypes As New Dictionary(Of String, Integer())
            ' Loop through all of the user defined sources with the variable types
            For i As Integer = 0 To sources.Length - 1
                ' Split the string on "|"
                Dim tempArray As String() = sources(i).Split("|"c)
                ' The source always comes first
                sources(i) = tempArray(0)
                ' Array.Resize on Nothing creates a new array with one slot per type, and zero
                ' slots when the entry has no "|".
                Dim sourceVariableTypes As Integer() = Nothing
                ' Resize the variable types first
                Array.Resize(sourceVariableTypes, tempArray.Length - 1)
                ' Second item is the start of the variable types, 
                For x As Integer = 1 To tempArray.Length - 1
                    ' A type that is not numeric throws InvalidCastException.
                    sourceVariableTypes(x - 1) = CInt(tempArray(x))
                Next
                ' Add the restrictions in to the source arrays
                sourcesWithVariablesTypes.Add(sources(i), sourceVariableTypes)
            Next
            ' Get a list of default variables for the sources(ignore the variable types)
            Dim variableQuery As New DefaultVariable()
            Dim whereList As New SolneZa.Interfaces.Database.WhereList()
            ' The query filters on source only; type restrictions are applied in memory below.
            whereList.Add("source", SolneZa.Interfaces.Database.ColumnOperator.IN, sources)
            Dim results As ObjectList = variableQuery.GetObjectList(whereList)
            ' The list sources are based on the keys of the dictionary and not the "source" column in the database
            For i As Integer = results.Count - 1 To 0 Step -1
                Dim variable As DefaultVariable = DirectCast(results(i), DefaultVariable)
                ' A row is removed only when its source has types listed and its VariableType is
                ' not among them. With servers|1|3, a type-2 row is dropped and a type-1 row kept.
                ' If the database matches source regardless of case, a row whose source differs in
                ' case from the requested key is not found here and stays unfiltered.
                If sourcesWithVariablesTypes.ContainsKey(variable.Source) Then
                    ' Check if the user defined the variable type, if it's specified and that specific type of variable matches the database
                    If sourcesWithVariablesTypes(variable.Source).Length > 0 AndAlso Array.IndexOf(Of Integer)(sourcesWithVariablesTypes(variable.Source), variable.VariableType) = -1 Then
                        ' The user defined variable type doesn't match this variable, so remove it
                        results.RemoveAt(i)
                    End If
                End If
            Next
            Return results
        End Function
#End Region
    End Class
End Namespace
