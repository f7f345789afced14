Imports SolneZa.SDK.Web.References.ModuleApiGateway

Namespace Objects
    ''' <summary>
    ''' Asks the task scheduler on a server, through that server's module API gateway, to run or
    ''' to cancel a task; the call returns without waiting for the task.
    ''' </summary>
    Public Class ModuleCommands

        Public Function StartTask(ByVal server As SolneZa.SDK.Objects.Server, ByVal taskId As Integer) As Boolean
            Dim result As CommandResponse = Nothing
            Return server.ModuleApiGateway.ExecuteModuleCommand("StartTask", taskId, result, False)
        End Function

        Public Function CancelTask(ByVal server As SolneZa.SDK.Objects.Server, ByVal taskId As Integer) As Boolean
            Dim result As CommandResponse = Nothing
            Return server.ModuleApiGateway.ExecuteModuleCommand("CancelTask", taskId, result, False)
        End Function

    End Class
End Namespace
