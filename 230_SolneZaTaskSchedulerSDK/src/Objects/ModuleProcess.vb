Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Objects

Namespace Objects

''' <summary>
''' A row of tblModuleProcess, keyed by ModuleId and ProcessId, that describes one process a module
''' offers to the scheduler.
''' </summary>
Public Class ModuleProcess
    Inherits ObjectBase

    Public Sub New()
        TableName = "tblModuleProcess"
        KeyColumns = "ModuleId,ProcessId".Split(","c)
        SetValue("ModuleId", String.Empty)
        SetValue("ProcessId", -1)
        RowStatus = Global.SolneZa.SDK.Objects.RowStatus.[New]
    End Sub

    ''' <summary>
    ''' Loads an existing row. It throws ArgumentOutOfRangeException for an empty module id or a
    ''' process id of 0 or less, and throws Exception when no row is found.
    ''' </summary>
    Public Sub New(moduleId As String, processId As Integer)
        Me.New()
        SetValue("ModuleId", moduleId)
        SetValue("ProcessId", processId)
        ValidateKeys()

        If Not Find() Then Throw New Exception("Process with id " & processId & " for module " & moduleId & " not found.")
    End Sub

    ''' <summary>
    ''' Internal module id
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ModuleId As String
        Get
            Return GetStringValue("ModuleId")
        End Get
        Set(value As String)
            SetValue("ModuleId", value)
        End Set
    End Property

    ''' <summary>
    ''' ID of this process.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ProcessId As Integer
        Get
            Return GetIntegerValue("ProcessId")
        End Get
        Set(value As Integer)
            SetValue("ProcessId", value)
        End Set
    End Property

    ''' <summary>
    ''' 1 for RPC caller
    ''' 2 for scheduler 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property TaskCategory As Integer
        Get
            Return GetIntegerValue("TaskCategory")
        End Get
    End Property

    ''' <summary>
    ''' Process class that should be instantiated for this process.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ProcessClass As String
        Get
            Return GetStringValue("ProcessClass")
        End Get
    End Property

    ''' <summary>
    ''' Name of the process to execute
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Command As String
        Get
            Return GetStringValue("Command")
        End Get
    End Property

    ''' <summary>
    ''' Friendly name of this process.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Name As String
        Get
            Return GetStringValue("Name")
        End Get
    End Property

    ''' <summary>
    ''' If this process can be selected by users or not
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Enabled As Boolean
        Get
            ' Only a stored 1 counts as enabled. A missing column or any other number gives False.
            Return (GetIntegerValue("Enabled", 0).Equals(1))
        End Get
    End Property


    ''' <summary>
    ''' Action to take when this process fails.  0 = abort, 1 = ignore, 2 = retry
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OnFailureAction As SolneZa.TaskScheduler.ModuleApi.StepActions
        Get
            ' A missing column gives 0. A stored number that StepActions does not define still
            ' parses and yields an undefined member.
            Return [Enum].Parse(GetType(ModuleApi.StepActions), GetIntegerValue("OnFailureAction", 0).ToString())
        End Get
    End Property

    ''' <summary>
    ''' Action to take when this process succeeds.  0 = abort, 1 = ignore, 2 = retry
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OnSuccessAction As SolneZa.TaskScheduler.ModuleApi.StepActions
        Get
            Return [Enum].Parse(GetType(ModuleApi.StepActions), GetIntegerValue("OnSuccessAction", 0).ToString())
        End Get
    End Property

    ''' <summary>
    ''' Number of retries if task fails.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property MaxRetries As Integer
        Get
            Return GetIntegerValue("MaxRetries", 0)
        End Get
    End Property

    ''' <summary>
    ''' Number of minutes between retries.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property RetryInterval As Integer
        Get
            Return GetIntegerValue("RetryInterval", 0)
        End Get
    End Property

    ''' <summary>
    ''' ID of a user control to display when creating a task for this process.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ConfigUserControlId As Integer
        Get
            ' The column is named ConfigUserControl.
            Return GetIntegerValue("ConfigUserControl", 0)
        End Get
    End Property


    Protected Overrides Sub ValidateKeys()
        If String.IsNullOrEmpty(ModuleId) Then Throw New ArgumentOutOfRangeException("moduleId", "moduleId is required.")
        ' The parameterless constructor's default of -1 always fails here, so a key must be set
        ' before validation.
        If ProcessId <= 0 Then Throw New ArgumentOutOfRangeException("processId", "processId is required and must be greater than 0.")
    End Sub

    ''' <summary>
    ''' Gets a list of processes provided by modules.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetModuleProcesses() As Global.SolneZa.SDK.Objects.ObjectList
        ' An empty WhereList returns every process row.
        Return (New ModuleProcess()).GetObjectList(New WhereList())
    End Function
End Class


''' <summary>
''' One step of a recurring task. GetServerIds decides which servers it targets.
''' </summary>
<Serializable()>
Public Class RecurringStep
    ''' <summary>
    ''' Nothing means the name has not been looked up yet.
    ''' </summary>
    Private _processName As String = Nothing
    Private _serverName As String = Nothing
    Public Property ModuleId As String
    Public Property ProcessId As Integer
    Public Property ServerId As Integer
    Public Property ServerIds As Integer()
    Public Property Arguments As String

    Public ReadOnly Property ProcessName As String
        Get
            If _processName Is Nothing Then
                ' When the key is incomplete, nothing is cached, so a key set later is still
                ' looked up.
                If String.IsNullOrEmpty(ModuleId) Or ProcessId = 0 Then Return String.Empty
                ' The shared flag is restored in Finally, so it is not left on if the lookup
                ' throws.
                Dim skipSecurity As Boolean = ObjectBase.GlobalSkipSecurityCheck
                Try
                    ObjectBase.GlobalSkipSecurityCheck = True
                    ' The constructor throws when the process row is missing. That exception
                    ' reaches the caller, unlike in ServerName.
                    Dim moduleProc As New ModuleProcess(ModuleId, ProcessId)
                    _processName = moduleProc.Name
                Finally
                    ObjectBase.GlobalSkipSecurityCheck = skipSecurity
                End Try
            End If
            Return _processName
        End Get
    End Property

    Public ReadOnly Property ServerName As String
        Get
            Try
                If _serverName Is Nothing Then
                    If String.IsNullOrEmpty(ModuleId) Or ProcessId = 0 Or ServerId = 0 Then Return String.Empty
                    Dim skipSecurity As Boolean = ObjectBase.GlobalSkipSecurityCheck
                    Try
                        ObjectBase.GlobalSkipSecurityCheck = True
                        _serverName = Server.GetServerFromCache(ServerId).Name
                    Finally
                        ObjectBase.GlobalSkipSecurityCheck = skipSecurity
                    End Try
                End If
            Catch ex As Exception
                _serverName = String.Empty
            End Try
            Return _serverName
        End Get
    End Property

    ''' <summary>
    ''' If ServerIds is Nothing, returns {ServerId}. If it is empty, returns every enabled server,
    ''' for example {3, 7} when servers 3 and 7 are enabled. Otherwise returns ServerIds as stored.
    ''' </summary>
    Public Function GetServerIds() As Integer()
        If ServerIds Is Nothing Then Return {ServerId}
        If ServerIds.Length = 0 Then
            Dim list As New List(Of Integer)
            For Each srv As Server In Server.GetEnabledServers()
                list.Add(srv.ServerId)
            Next
            Return list.ToArray()
        End If
        Return ServerIds
    End Function
End Class

End Namespace
