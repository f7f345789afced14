''' <summary>
''' One step of a task to be created through TaskInfo: which module process runs, on which server,
''' with which arguments.
''' </summary>
<Serializable()>
Public Class StepInfo

    Public Sub New()
    End Sub

    Public Sub New(ByVal displayName As String, ByVal moduleId As String, ByVal processId As Integer, ByVal serverId As Integer, ByVal arguments As String)
        Me.DisplayName = displayName
        Me.ModuleId = moduleId
        Me.ProcessId = processId
        Me.ServerId = serverId
        Me.Arguments = arguments
    End Sub

    Public Property DisplayName As String
    Public Property ModuleId As String
    Public Property ProcessId As Integer
    Public Property ServerId As Integer
    Public Property Arguments As String
End Class
