Imports SolneZa.SDK.Integration
Imports SolneZa.SDK.Objects

Namespace Objects.Commands
Public Class ServerCommands
    Inherits CommandBase

    ''' <summary>
    ''' Rebuilds the step list of every recurring task without the steps for this server. A step whose
    ''' server id array holds it loses it there, and is dropped when none is left. Only tasks that
    ''' lost a step or a server are written back.
    ''' </summary>
    Private Sub RemoveStepsWithServer(targetServer As Server, db As SolneZa.Interfaces.Database.IDatabaseProvider)
        Dim modified As Boolean
        For Each rTask As RecurringTask In RecurringTask.GetRecurringTasks()
            modified = False
            Dim steps As New List(Of RecurringStep)
            For Each rStep In rTask.Steps
                If rStep.ServerId <> targetServer.ServerId Then
                    If rStep.ServerIds IsNot Nothing AndAlso Array.IndexOf(rStep.ServerIds, targetServer.ServerId) <> -1 Then
                        rStep.ServerIds = Array.FindAll(rStep.ServerIds, Function(id) id <> targetServer.ServerId)
                        modified = True
                        If rStep.ServerIds.Length = 0 Then Continue For
                    End If
                    steps.Add(rStep)
                Else
                    modified = True
                End If
            Next

            If modified Then
                rTask.Steps = steps.ToArray()
                ' A task whose steps all ran on this server has none left, so it is deleted rather
                ' than saved empty.
                If rTask.Steps.Length = 0 Then
                    rTask.Delete()
                Else
                    rTask.Save()
                End If
            End If
        Next
    End Sub

    Public Overrides Function ProcessCommand(sender As Object, args As IntegrationEventArgs) As CommandResponse


        Dim srv As Server = CType(sender, Server)

        Select Case args.Command
            Case IntegrationCommand.PostDelete
                RemoveStepsWithServer(srv, args.Connection)
                Return New CommandResponse(ModuleId, ReturnStatus.Ok)
            Case IntegrationCommand.PostInstall
                Dim component As New ServerEnabledComponent()
                component.SetDatabaseManager(args.Connection)
                component.ServerId = srv.ServerId
                component.ModuleId = "TaskScheduler"
                component.ComponentId = 1
                ' Checks first so that installing the same server again does not add a second
                ' component row.
                If Not component.Find() Then
                    component.Save()
                End If
                component.DestroyDbReference()
                Return New CommandResponse(ModuleId, ReturnStatus.Ok)
            Case Else
                ' not handled, let SolneZa handle it instead
                Return New CommandResponse(ModuleId, ReturnStatus.NotImplemented)
        End Select

    End Function
End Class
End Namespace
