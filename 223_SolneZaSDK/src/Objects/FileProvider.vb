' Maps one row of the file-provider table onto typed properties, read and written through the
' ObjectBase value store. A row is keyed by a module id plus a numeric provider id. The
' parameterless constructor sets up the table, key columns, sort and placeholder keys for a new
' row. The keyed constructor chains to it, fills in the real keys, validates them and loads the
' row, throwing when none matches. The assembly and class properties hold names for the server and
' client sides, and UniqueId joins the two keys into one string.
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Misc

Namespace Objects
Public Class FileProvider
    Inherits ObjectBase
#Region " Constructor "
    Public Sub New()
        TableName = FileSystem.TDatabase.FileProviders
        ' Joining with a comma and splitting again yields a two-element array, module id first and
        ' provider id second, which forms the composite key.
        KeyColumns = (FileSystem.TFileProviders.ModuleId & "," & FileSystem.TFileProviders.ProviderId).Split(",".ToCharArray())
        ' These are placeholder keys: an empty module id and -1 both fail ValidateKeys, so a
        ' default instance cannot be looked up until real keys are set.
        SetValue(FileSystem.TFileProviders.ModuleId, String.Empty)
        SetValue(FileSystem.TFileProviders.ProviderId, -1)
        DefaultSortColumn = FileSystem.TFileProviders.Name
        RowStatus = RowStatus.New
    End Sub
    Public Sub New(ByVal moduleId As String,
                   ByVal providerId As Integer)
        ' Chaining first puts the table and key setup in place before the keys are overwritten.
        ' The check runs before Find, so invalid keys never reach the database.
        Me.New()
        SetValue(FileSystem.TFileProviders.ModuleId, moduleId)
        SetValue(FileSystem.TFileProviders.ProviderId, providerId)
        ValidateKeys()
        If Not Find() Then Throw New Exception(String.Format("File provider {0}.{1} could not be found.", moduleId, providerId))
    End Sub
#End Region
#Region " Properties "
    Public Property ModuleId() As String
        Get
            Return GetStringValue(FileSystem.TFileProviders.ModuleId)
        End Get
        Set(ByVal value As String)
            SetValue(FileSystem.TFileProviders.ModuleId, value)
        End Set
    End Property
    Public Property ProviderId() As Integer
        Get
            ' Falls back to -1 when the value is missing, matching the constructor's placeholder.
            Return GetIntegerValue(FileSystem.TFileProviders.ProviderId, -1)
        End Get
        Set(ByVal value As Integer)
            SetValue(FileSystem.TFileProviders.ProviderId, value)
        End Set
    End Property
    Public Property Name() As String
        Get
            Return GetStringValue(FileSystem.TFileProviders.Name)
        End Get
        Set(ByVal value As String)
            ' Nothing is rejected, but an empty string is stored as given.
            If value Is Nothing Then
                Throw New ArgumentNullException("Name")
            Else
                SetValue(FileSystem.TFileProviders.Name, value)
            End If
        End Set
    End Property
    Public Property ServerAssembly() As String
        Get
            Return GetStringValue(FileSystem.TFileProviders.ServerAssembly)
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                Throw New ArgumentNullException("ServerAssembly")
            Else
                SetValue(FileSystem.TFileProviders.ServerAssembly, value)
            End If
        End Set
    End Property
    Public Property ServerClass() As String
        Get
            Return GetStringValue(FileSystem.TFileProviders.ServerClass)
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                Throw New ArgumentNullException("ServerClass")
            Else
                SetValue(FileSystem.TFileProviders.ServerClass, value)
            End If
        End Set
    End Property
    Public Property ClientAssembly() As String
        Get
            Return GetStringValue(FileSystem.TFileProviders.ClientAssembly)
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                Throw New ArgumentNullException("ClientAssembly")
            Else
                SetValue(FileSystem.TFileProviders.ClientAssembly, value)
            End If
        End Set
    End Property
    Public Property ClientClass() As String
        Get
            Return GetStringValue(FileSystem.TFileProviders.ClientClass)
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                Throw New ArgumentNullException("ClientClass")
            Else
                SetValue(FileSystem.TFileProviders.ClientClass, value)
            End If
        End Set
    End Property
    Public ReadOnly Property UniqueId() As String
        Get
            ' Module id, then a period, then the provider id, so module "M" with provider 3 gives
            ' "M.3".
            Return ModuleId & "."c & ProviderId
        End Get
    End Property
#End Region
#Region " Protected Methods "
    Protected Overrides Sub ValidateKeys()
        If String.IsNullOrEmpty(ModuleId) Then Throw New ArgumentOutOfRangeException("ModuleId")
        ' Provider ids start at 1; zero and the -1 placeholder are both refused.
        If ProviderId <= 0 Then Throw New ArgumentOutOfRangeException("ProviderId")
    End Sub
#End Region
#Region " Shared Methods "
    ''' <summary>
    ''' Passes an empty WhereList, so no filter is added here and the list follows the default Name
    ''' sort set by the constructor.
    ''' </summary>
    Public Shared Function GetFileProviders() As ObjectList
        Dim obj As New FileProvider
        Dim where As New WhereList
        Return obj.GetObjectList(where)
    End Function
#End Region
End Class
End Namespace
