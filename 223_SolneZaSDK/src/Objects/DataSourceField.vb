Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Security
Imports SolneZa.Interfaces.Database

Namespace Objects
''' <summary>
''' Represents a data source field based on a column used within an organized or additional panel.
''' </summary>
''' <remarks>
''' The application uses the list of data source fields as a metadata store for what to display on the grid and
''' the columns used by a panel.
''' </remarks>
Public Class DataSourceField
    Inherits ObjectBase
    ''' <summary>
    ''' Filled only by SetDefaultValues, which only GetDataSourceFields calls. A field created
    ''' directly has empty argument lists.
    ''' </summary>
    Private _arguments As New ArrayList
    Private _arguments2 As New ArrayList
    ''' <summary>
    ''' Parsed on first read of RequiredPermissions and then reused, so later changes to the column
    ''' are not seen.
    ''' </summary>
    Private _requiredPermissionsGroups As GroupInfo() = Nothing
    ''' <summary>
    ''' Creates a new instance of the data source field object.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        TableName = "DataSourceFields"
        ' A field is identified by its ClassName and FieldName together.
        KeyColumns = "ClassName,FieldName".Split(",")
        SetValue("ClassName", String.Empty)
        SetValue("FieldName", String.Empty)
        DefaultSortColumn = "ViewOrder"
        RowStatus = RowStatus.New
    End Sub

    ''' <summary>
    ''' Gets the name of the class where the data source field resides.
    ''' </summary>
    ''' <value>
    ''' The name of the class where the data source field resides.
    ''' </value>
    ''' <returns>
    ''' The name of the class where the data source field resides.
    ''' </returns>
    Public ReadOnly Property ClassName As String
        Get
            Return GetStringValue("ClassName")
        End Get
    End Property

    ''' <summary>
    ''' Gets the field name of the data source field.
    ''' </summary>
    ''' <value>
    ''' The field name of the data source field.
    ''' </value>
    ''' <returns>
    ''' The field name of the data source field.
    ''' </returns>
    Public ReadOnly Property FieldName As String
        Get
            Return GetStringValue("FieldName")
        End Get
    End Property

    ''' <summary>
    ''' Gets the object data store source name of the field.
    ''' </summary>
    ''' <value>
    ''' The object data store source name of the field.
    ''' </value>
    ''' <returns>
    ''' The object data store source name of the field.
    ''' </returns>
    Public ReadOnly Property AssemblyName As String
        Get
            Return GetStringValue("AssemblyName")
        End Get
    End Property

    ''' <summary>
    ''' Gets the default header text for the field.
    ''' </summary>
    ''' <value>
    ''' The default header text for the field.
    ''' </value>
    ''' <returns>
    ''' The default header text for the field.
    ''' </returns>
    Public ReadOnly Property HeaderText As String
        Get
            Return GetStringValue("HeaderText")
        End Get
    End Property

    ''' <summary>
    ''' Gets the column type of the field.
    ''' </summary>
    ''' <value>
    ''' The enum value of the column type.
    ''' </value>
    ''' <returns>
    ''' Specifies the column type of the field.
    ''' </returns>
    Public ReadOnly Property ColumnType As ColumnType
        Get
            ' The stored integer becomes the enum. Enum.Parse accepts a number that is not a
            ' defined member and returns it without error.
            Return [Enum].Parse(GetType(ColumnType), GetIntegerValue("ColumnType").ToString)
        End Get
    End Property

    ''' <summary>
    ''' Gets the arguments defined in the Arguments XML field of the column.
    ''' </summary>
    ''' <value>
    ''' The arguments for the column.
    ''' </value>
    ''' <returns>
    ''' The arguments for the column.
    ''' </returns>
    Public ReadOnly Property Arguments As ArrayList
        Get
            Return _arguments
        End Get
    End Property

    ''' <summary>
    ''' Gets the arguments defined in the Arguments2 XML field of the column.
    ''' </summary>
    ''' <value>
    ''' The arguments for the column.
    ''' </value>
    ''' <returns>
    ''' The arguments for the column.
    ''' </returns>
    Public ReadOnly Property Arguments2 As ArrayList
        Get
            Return _arguments2
        End Get
    End Property

    ''' <summary>
    ''' Gets a value indicating whether or this is the default for a given assembly source.
    ''' </summary>
    ''' <value>
    ''' True if this field is the default for a given assembly source.
    ''' </value>
    ''' <returns>
    ''' Returns true if this field is the default for a given assembly source.
    ''' </returns>
    Public ReadOnly Property IsDefault As Boolean
        Get
            Return GetIntegerValue("IsDefault").Equals(1)
        End Get
    End Property

    ''' <summary>
    ''' Gets a value indicating whether or not this is the default sort column.
    ''' </summary>
    ''' <value>
    ''' True if this field is the default sort column for the fields.
    ''' </value>
    ''' <returns>
    ''' Returns true or false if this field is the default sort column for the fields.
    ''' </returns>
    Public ReadOnly Property DefaultOrder As Boolean
        Get
            ' True only when ViewOrder is exactly 1.
            Return GetIntegerValue("ViewOrder").Equals(1)
        End Get
    End Property

    ''' <summary>
    ''' Gets the class name for a template if the panel is templated.
    ''' </summary>
    ''' <value>
    ''' The class name for the template.
    ''' </value>
    ''' <returns>
    ''' Returns the class name for the template.
    ''' </returns>
    Public ReadOnly Property TemplateClass As String
        Get
            Return GetStringValue("TemplateClass")
        End Get
    End Property

    ''' <summary>
    ''' Gets the groups permitted to this panel property.
    ''' </summary>
    ''' <value>
    ''' The groups parsed from the encoded permissions.
    ''' </value>
    ''' <returns>
    ''' Returns the groups parsed from the encoded permissions.
    ''' </returns>
    ''' <remarks>
    ''' The permission parser parses the encoded array object.
    ''' </remarks>
    Public ReadOnly Property RequiredPermissions As GroupInfo()
        Get
            If _requiredPermissionsGroups Is Nothing Then
                Dim p As New PermissionsParser(GetStringValue("RequiredPermissions"))
                _requiredPermissionsGroups = p.Groups
            End If
            Return _requiredPermissionsGroups
        End Get
    End Property

    ''' <summary>
    ''' Reads XML keys "1", "2" and so on, stopping at the first missing key. Keys 1, 2 and 4 give
    ''' two entries. Entries are appended, so a second call would duplicate them.
    ''' </summary>
    Private Sub SetDefaultValues()
        Dim index As Integer = 1
        If Not IsNothing(GetStringValue("Arguments")) AndAlso
           Not GetStringValue("Arguments").Trim.Equals(
               String.Empty) Then
            Dim xml As XmlField = New XmlField(GetStringValue("Arguments"))
            While Not xml.GetValue(index.ToString) Is Nothing
                _arguments.Add(xml.GetValue(index.ToString))
                index += 1
            End While
        End If
        index = 1
        If Not IsNothing(GetStringValue("Arguments2")) AndAlso
           Not GetStringValue("Arguments2").Trim.Equals(
               String.Empty) Then
            Dim xml As XmlField = New XmlField(GetStringValue("Arguments2"))
            While Not xml.GetValue(index.ToString) Is Nothing
                _arguments2.Add(xml.GetValue(index.ToString))
                index += 1
            End While
        End If
    End Sub

    ''' <summary>
    ''' Gets a list of data source fields for a given class source value.
    ''' </summary>
    ''' <param name="className">The class name to obtain the data source columns.</param>
    ''' <returns>Returns an <see cref="SolneZa.SDK.Objects.ObjectList"/> based off the criteria passed</returns>
    Public Shared Function GetDataSourceFields(ByVal className As String) As ObjectList
        Return GetDataSourceFields(className, "ViewOrder")
    End Function

    ''' <summary>
    ''' Gets a list of data source fields for a given class source value.
    ''' </summary>
    ''' <param name="className">The class name to obtain the data source columns.</param>
    ''' <param name="orderColumn">The name of the column to sort the data source columns.</param>
    ''' <returns>Returns an <see cref="SolneZa.SDK.Objects.ObjectList"/> based off the criteria passed</returns>
    Public Shared Function GetDataSourceFields(ByVal className As String, ByVal orderColumn As String) As ObjectList
        If IsNothing(className) Then Throw New ArgumentNullException("className")
        If IsNothing(className) Then Throw New ArgumentNullException("dataSource")
        Dim ol As New ObjectList
        Dim obj As New DataSourceField
        ' One cache entry per class and sort column, e.g. "X" with "ViewOrder" gives
        ' "SolneZa.DSF.X.ViewOrder".
        Dim key As String = "SolneZa.DSF." & className & "." & orderColumn
        Dim dt As Data.DataTable = Nothing

        ' The cache is read only in a web environment, but the store below runs in any
        ' environment.
        If Utility.IsWebEnvironment Then
            dt = Cache.GetFromCache(key)
        End If

        If dt Is Nothing Then
            Dim customVarWhere As New WhereList
            customVarWhere.Add("ClassName", className)
            obj.DefaultSortColumn = orderColumn
            dt = obj.GetAllRecords(customVarWhere)
            ' The loaded table is stored even when it is Nothing.
            Cache.StoreToCache(key, dt)
        End If

        If Not dt Is Nothing Then
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim dsf As New DataSourceField
                dsf.RowStatus = RowStatus.NotModified
                dsf.RowId = i
                ' All fields share the same table, and each one reads its own row through RowId.
                dsf.ObjectData = dt
                dsf.SetDefaultValues()
                ol.Add(dsf)
            Next
        End If
        Return ol
    End Function

End Class
End Namespace
