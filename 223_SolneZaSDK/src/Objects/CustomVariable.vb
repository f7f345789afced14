Imports System.Web
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Scripting

Namespace Objects
''' <summary>
''' Represents a custom variable that can be added to organized and additional panels. This object allows those panels to dynamically access 
''' int he settings and provide a more robust defined panel development.
''' </summary>
''' <remarks>
''' This class only works in Web-based environments.  Do not use this class in a service environment.
''' </remarks>
Public Class CustomVariable
    Inherits ObjectBase

    ''' <summary>
    ''' Creates a new instance of the custom variable object.
    ''' </summary>
    Public Sub New()
        ' Keyed by Source, SourceId and VariableId. The empty and -1 defaults fail ValidateKeys
        ' until they are set.
        TableName = "CustomVariables"
        KeyColumns = "Source,SourceId,VariableId".Split(",")
        SetValue("Source", String.Empty)
        SetValue("SourceId", String.Empty)
        SetValue("VariableId", -1)
        AdvancedSort.Add("ViewOrder")
        AdvancedSort.Add("Name")
        RowStatus = RowStatus.New
    End Sub

    ''' <summary>
    ''' Creates a new instance of the custom variable object based on the specified values.
    ''' </summary>
    ''' <param name="source">The variable source, usually the file name or class name, that assigned the custom variable.</param>
    ''' <param name="sourceId">The custom variable source identifier, usually the file path or a unique code per source instance.</param>
    ''' <param name="variableId">The custom variable identifier.</param>
    Public Sub New(source As String, sourceId As String, variableId As Integer)
        Me.New()
        SetValue("Source", source)
        SetValue("SourceId", sourceId)
        SetValue("VariableId", variableId)
        ValidateKeys()
        ' Unlike mail templates, a missing row is an error, and no default is built.
        If Not Find() Then
            Throw New Exception(Resources.Objects.CustomVariable.Message_NotFound)
        End If
    End Sub

    ''' <summary>
    ''' Gets or sets the variable source, usually the file name or class name, that assigned the custom variable.
    ''' </summary>
    ''' <value>
    ''' The filename or class name of the source.
    ''' </value>
    ''' <returns>
    ''' The filename or class name of the source.
    ''' </returns>
    Public Property Source As String
        Get
            Return GetStringValue("Source")
        End Get
        Set(ByVal Value As String)
            ' Nothing throws ArgumentNullException, and blank text throws
            ' ArgumentOutOfRangeException.
            If Value Is Nothing Then Throw New ArgumentNullException("Source")
            If Value.Trim.Equals(String.Empty) Then Throw New ArgumentOutOfRangeException("Source")
            SetValue("Source", Value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the custom variable source identifier, usually the file path or a unique code per source instance.
    ''' </summary>
    ''' <value>
    ''' The file path or unique code identifier.
    ''' </value>
    ''' <returns>
    ''' The file path or unique code identifier.
    ''' </returns>
    Public Property SourceId As String
        Get
            Return GetStringValue("SourceId")
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Throw New ArgumentNullException("SourceId")
            If Value.Trim.Equals(String.Empty) Then Throw New ArgumentOutOfRangeException("SourceId")
            SetValue("SourceId", Value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the custom variable identifier.
    ''' </summary>
    ''' <value>
    ''' The custom variable identifier.
    ''' </value>
    ''' <returns>
    ''' The custom variable identifier.
    ''' </returns>
    Public Property VariableId As Integer
        Get
            Return GetIntegerValue("VariableId")
        End Get
        Set(ByVal Value As Integer)
            SetValue("VariableId", Value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the name of the variable used by the panel.
    ''' </summary>
    ''' <value>
    ''' The name of the variable used by the panel.  Do not include leading %.
    ''' </value>
    ''' <returns>
    ''' The name of the variable used by the panel.
    ''' </returns>
    ''' <exception cref="System.ArgumentNullException">Thrown if the value is null.</exception>
    Public Property Name As String
        Get
            Return GetStringValue("Name")
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) Then Throw New ArgumentNullException("Name")
            ' The name is wrapped as a custom variable token, e.g. "Port" becomes "![Port]". The
            ' parser must recognize it, so only letters, digits and underscores pass.
            Dim ip As New InputParser(String.Format(InputParser.CustomVariableFormat, Value))
            If ip.CustomVariables.Length = 0 Then Throw New Exception(Resources.Objects.CustomVariable.Message_NameNotValidFormat(Value))
            SetValue("Name", Value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the default value for the variable.
    ''' </summary>
    ''' <value>
    ''' The default value for the variable.
    ''' </value>
    ''' <returns>
    ''' The default value for the variable.
    ''' </returns>
    Public Property DefaultValue As String
        Get
            Return GetStringValue("DefaultValue")
        End Get
        Set(ByVal Value As String)
            ' An empty string is allowed, but Nothing is not.
            If Value Is Nothing Then Throw New ArgumentNullException("DefaultValue")
            SetValue("DefaultValue", Value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets a value indicating whether or not the variable is numeric.
    ''' </summary>
    ''' <value>
    ''' Pass true or false indicating whether the variable is numeric.
    ''' </value>
    ''' <returns>
    ''' Returns true if the variable is numeric, otherwise false.
    ''' </returns>
    Public Property IsNumeric As Boolean
        Get
            Return GetIntegerValue("IsNumeric", 0).Equals(1)
        End Get
        Set(ByVal Value As Boolean)
            SetValue("IsNumeric", IIf(Value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the order the variables are displayed in the UI.
    ''' </summary>
    ''' <value>
    ''' Pass an integer indicating the order the variables are displayed in the UI.
    ''' </value>
    ''' <returns>
    ''' Returns an integer indicating the order the variables are displayed in the UI.
    ''' </returns>
    Public Property ViewOrder As Integer
        Get
            Return GetIntegerValue("ViewOrder", 0)
        End Get
        Set(ByVal Value As Integer)
            SetValue("ViewOrder", Value)
        End Set
    End Property

    ''' <summary>
    ''' Stored as 1 or 0. Any other stored value reads as False.
    ''' </summary>
    Public Property PreserveValue As Boolean
        Get
            Return GetIntegerValue("PreserveValue", 0).Equals(1)
        End Get
        Set(ByVal Value As Boolean)
            SetValue("PreserveValue", IIf(Value, 1, 0))
        End Set
    End Property


    Protected Overrides Sub ValidateKeys()
        If IsNothing(Source) Then Throw New ArgumentNullException("Source")
        If Source.Trim.Equals(String.Empty) Then Throw New ArgumentNullException("Source")
        If IsNothing(SourceId) Then Throw New ArgumentNullException("SourceId")
        If SourceId.Trim.Equals(String.Empty) Then Throw New ArgumentNullException("SourceId")
        ' Zero and negative ids, including the -1 default, are rejected.
        If VariableId <= 0 Then Throw New ArgumentOutOfRangeException("VariableId")
    End Sub

    Protected Overrides Sub ValidateDataFields()
        If Name Is Nothing Then Throw New ArgumentNullException("Name")
        ' Whitespace-only names are rejected here even though the Name setter only checks for
        ' empty.
        If Name.Trim.Equals(String.Empty) Then Throw New ArgumentOutOfRangeException("Name", Resources.Objects.CustomVariable.Message_VariableNameRequired)
    End Sub

    ''' <summary>
    ''' Every returned object shares one DataTable and points at its row through RowId. No rows, or
    ''' Nothing from the query, gives an empty list.
    ''' </summary>
    Public Shared Function GetCustomVariables(ByVal source As String, ByVal sourceId As String) As ObjectList
        Dim customVarWhere As WhereList = New WhereList
        customVarWhere.Add("Source", source)
        customVarWhere.Add("SourceId", sourceId)
        Dim ol As ObjectList = New ObjectList
        Dim obj As CustomVariable = New CustomVariable()
        Dim records As Data.DataTable = obj.GetAllRecords(customVarWhere)
        If Not records Is Nothing Then
            For i As Integer = 0 To records.Rows.Count - 1
                Dim row As New CustomVariable
                row.RowStatus = RowStatus.NotModified
                row.RowId = i
                row.ObjectData = records
                ol.Add(row)
            Next
        End If
        Return ol
    End Function

    ''' <summary>
    ''' Keeps only ASCII letters A to Z, a to z and digits 0 to 9. For example, "my-var_1 x" becomes
    ''' "myvar1x", and an empty input returns an empty string.
    ''' </summary>
    Public Shared Function CleanVariableName(varName As String) As String
        Dim result As String = String.Empty
        Dim c As Char
        For Each c In varName
            Dim I As Integer = Asc(c)
            If I >= 65 And I <= 90 Then
                result &= c
            ElseIf I >= 97 And I <= 122 Then
                result &= c
            ElseIf I >= 48 And I <= 57 Then
                result &= c
            End If
        Next
        Return result
    End Function
End Class
End Namespace
