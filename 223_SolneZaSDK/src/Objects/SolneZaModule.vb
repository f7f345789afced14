' Maps rows of gsp_Modules, keyed by a string ModuleId, with the module's name held in the
' ServiceName column. The id constructor loads one row and throws when it is absent. GetModules
' loads every row into one DataTable and wraps each row in its own object, which points at that
' shared table through RowId.
Imports System
Imports System.Data
Imports SolneZa.Interfaces

Namespace Objects
Public Class SolneZaModule
    Inherits ObjectBase

#Region "Constructors"
    Public Sub New()
        ' Table Info
        TableName = "gsp_Modules"
        KeyColumns = "ModuleId".Split()

        ' Add default values
        SetValue("ModuleId", String.Empty)

        ' Sort column
        DefaultSortColumn = "ServiceName"

        ' Disable application data 
        UseApplicationDataField = False

        ' New object
        RowStatus = RowStatus.New
    End Sub

    ''' <summary>
    ''' A missing module raises a plain Exception naming the id, not ObjectNotFoundException.
    ''' </summary>
    Public Sub New(ByVal moduleId As String)
        MyClass.New()

        ' Set the values
        SetValue("ModuleId", moduleId)

        ' Find
        ValidateKeys()
        If Me.Find() = False Then
            Throw New Exception("Module '" + moduleId + "' was not found.")
        End If
    End Sub
#End Region

#Region "Public Properties"

    Public Property ModuleId() As String
        Get
            Return GetStringValue("ModuleId")
        End Get
        Set(value As String)
            If IsNothing(value) Then
                Throw New ArgumentNullException("ModuleId cannot be null.")
            End If
            SetValue("ModuleId", value)
        End Set
    End Property

    Public Property Name() As String
        Get
            Return GetStringValue("ServiceName")
        End Get
        Set(value As String)
            If IsNothing(value) Then
                Throw New ArgumentNullException("Name cannot be null.")
            End If
            SetValue("ServiceName", value)
        End Set
    End Property

    Public Property Version() As String
        Get
            Return GetStringValue("ModuleVersion")
        End Get
        Set(value As String)
            If IsNothing(value) Then
                Throw New ArgumentNullException("Version cannot be null.")
            End If
            SetValue("ModuleVersion", value)
        End Set
    End Property

    Public Property Enabled() As Boolean
        Get
            ' Read as an integer and true only for exactly 1; the setter passes the Boolean itself
            ' to SetValue.
            Return GetIntegerValue("ModuleEnabled", 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue("ModuleEnabled", value)
        End Set
    End Property

    Public ReadOnly Property ComponentDirectory() As String
        Get
            Return GetStringValue("ComponentDirectory")
        End Get
    End Property

    Public ReadOnly Property SecurityClass() As String
        Get
            Return GetStringValue("NameSpace")
        End Get
    End Property

#End Region

#Region "Public Static Methods"

    Public Shared Function GetModules() As ObjectList
        Dim o As New SolneZaModule()
        Dim moduleObj As SolneZaModule, i As Integer
        Dim dt As DataTable

        Dim ol As New ObjectList()

        dt = o.GetAllRecords(New SolneZa.Interfaces.Database.WhereList)

        If dt IsNot Nothing Then
            For i = 0 To dt.Rows.Count - 1
                ' Every object gets the same dt, with RowId i selecting its row, and is marked
                ' NotModified because it comes straight from the query.
                moduleObj = New SolneZaModule()
                moduleObj.RowStatus = RowStatus.NotModified
                moduleObj.RowId = i
                moduleObj.ObjectData = dt

                ol.Add(moduleObj)
            Next
        End If

        Return ol

    End Function

#End Region

#Region "Override Functions"

    Protected Overrides Sub ValidateKeys()
        ' Null and empty ids are rejected separately, so the id constructor fails before Find runs
        ' any query.
        If IsNothing(ModuleId) Then Throw New ArgumentNullException("ModuleId cannot be null.")

        If String.IsNullOrEmpty(ModuleId) Then Throw New ArgumentOutOfRangeException("ModuleId cannot be null.", "Value cannot be an empty string.")
    End Sub

#End Region

End Class
End Namespace
