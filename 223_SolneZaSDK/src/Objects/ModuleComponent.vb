' Represents a component attached to a module, read from ModuleXref joined with Modules and
' limited to modules with a component. The private constructor means instances come only from the
' shared GetServerComponents overloads. These load every matching row into one DataTable and wrap
' each row in its own object pointing at that shared table. ModuleName is cached in a field
' because PreSave removes the joined ModuleName column before saving.
Imports SolneZa.Interfaces.Database

Namespace Objects

Public Class ModuleComponent
    Inherits ObjectBase

    ''' <summary>
    ''' Holds the last ModuleName read, so the property still answers after PreSave has dropped the
    ''' column.
    ''' </summary>
    Private m_moduleName As String = String.Empty

    ''' <summary>
    ''' Private, so outside code cannot create a blank component; only the shared methods of this
    ''' class build instances.
    ''' </summary>
    Private Sub New()
        Me.TableName = "ModuleXref"
        Me.KeyColumns = "ModuleID,ComponentID".Split(",".ToCharArray())
        Me.SetValue("ModuleID", String.Empty)
        Me.SetValue("ComponentID", -1)
        Me.AdvancedSort.Add("DisplayOrder")
        Me.AdvancedSort.Add("Name")
        Me.UseApplicationDataField = False

        ' The select joins Modules to ModuleXref on ModuleID and keeps only rows where
        ' HasComponent is 1, adding a ModuleName column to the ModuleXref columns.
        Me.SelectColumns.Add("ModuleXref.*")
        Me.SelectColumns.Add("DisplayOrder", SqlFunction.None, "ModuleName")
        Me.SelectTables.Add("Modules")
        Me.SelectTables.Add("ModuleXref")
        Me.SelectWhere.Add("Modules.ModuleID", ColumnOperator.TableEqual, "ModuleXref.ModuleID")
        Me.SelectWhere.Add("HasComponent", 1)

        Me.RowStatus = RowStatus.[New]
    End Sub

    Public ReadOnly Property ModuleId() As String
        Get
            Return Me.GetStringValue("ModuleID")
        End Get
    End Property

    Public ReadOnly Property ComponentId() As Integer
        Get
            Return Me.GetIntegerValue("ComponentID", -1)
        End Get
    End Property

    Public ReadOnly Property ModuleName() As String
        Get
            ' Refreshes the cache while the column exists; once it is removed, the last cached
            ' value is returned, or an empty string if it was never read.
            If Me.ObjectData.Columns.Contains("ModuleName") Then
                Me.m_moduleName = Me.GetStringValue("ModuleName")
            End If
            Return Me.m_moduleName
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return Me.GetStringValue("Name")
        End Get
    End Property

    Public ReadOnly Property ShortName() As String
        Get
            Return Me.GetStringValue("CommandName")
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return Me.GetStringValue("Description")
        End Get
    End Property

    Public ReadOnly Property ComponentType() As ServerComponentType
        Get
            ' A missing ComponentType falls back to ServerComponentType.Standard.
            Return CType(Me.GetIntegerValue("ComponentType", ServerComponentType.Standard), ServerComponentType)
        End Get
    End Property

    Public ReadOnly Property Visible() As Boolean
        Get
            ' Missing or any value other than 1 gives False.
            Return Me.GetIntegerValue("Visible", 0).Equals(1)
        End Get
    End Property

    Public Shared Function GetServerComponents(ByVal visible As Boolean) As ObjectList
        Dim obj As New ModuleComponent
        Dim where As New WhereList
        ' Converts the flag to the stored integer: True filters on 1, False on 0.
        where.Add("Visible", IIf(visible, 1, 0))
        Dim list As ObjectList = New ObjectList()
        Dim dataTableAll As DataTable = obj.GetAllRecords(where)
        If Not dataTableAll Is Nothing Then
            ' Each row gets its own wrapper, for example three rows produce objects with RowId 0,
            ' 1 and 2, marked NotModified because they came straight from the database.
            For Row As Integer = 0 To dataTableAll.Rows.Count - 1
                Dim moduleComponent As New ModuleComponent()
                moduleComponent.RowStatus = RowStatus.NotModified
                moduleComponent.RowId = Row
                ' Every wrapper shares the same DataTable, so a column change made through one
                ' object is seen by all of them.
                moduleComponent.ObjectData = dataTableAll
                list.Add(moduleComponent)
            Next
        End If

        Return list
    End Function

    ''' <summary>
    ''' Passes an empty filter, so only the built-in HasComponent condition and join restrict the
    ''' rows, whatever their Visible value.
    ''' </summary>
    Public Shared Function GetServerComponents() As ObjectList
        Dim obj As New ModuleComponent
        Dim where As New WhereList
        Dim list As ObjectList = New ObjectList()
        Dim dataTableAll As DataTable = obj.GetAllRecords(where)
        If Not dataTableAll Is Nothing Then
            For Row As Integer = 0 To dataTableAll.Rows.Count - 1
                Dim moduleComponent As New ModuleComponent()
                moduleComponent.RowStatus = RowStatus.NotModified
                moduleComponent.RowId = Row
                moduleComponent.ObjectData = dataTableAll
                list.Add(moduleComponent)
            Next
        End If

        Return list
    End Function

    Protected Overrides Function PreSave() As Boolean
        ' Caches the name, then drops the joined ModuleName column so it is not part of the
        ' ModuleXref row being saved; because the table is shared, the column disappears for every
        ' sibling object too.
        If Me.ObjectData.Columns.Contains("ModuleName") Then
            Me.m_moduleName = Me.GetStringValue("ModuleName")
            Me.ObjectData.Columns.Remove("ModuleName")
        End If
    End Function

End Class

End Namespace
