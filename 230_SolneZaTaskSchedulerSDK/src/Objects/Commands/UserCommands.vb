' After a user is deleted, removes that user's tasks and any task or recurring task sourced from
' that user; other commands return NotImplemented.
Imports SolneZa.SDK.Integration
Imports SolneZa.SDK.Objects

Namespace Objects.Commands
Public Class UserCommands
    Inherits CommandBase


    Public Overrides Function ProcessCommand(sender As Object, args As IntegrationEventArgs) As CommandResponse


        Dim usr As User = CType(sender, User)

        Select Case args.Command
            Case IntegrationCommand.PostDelete
                ' Tasks owned by the user id are deleted only for UserType.User; the source-keyed
                ' deletes below run for every user type, matched by runtime type name and the id
                ' as text.
                If usr.UserType = UserType.User Then Task.GetTasks(usr.UserId).DeleteAll()
                Task.GetTasksForSource(usr.GetType.ToString, CStr(usr.UserId)).DeleteAll()
                RecurringTask.GetRecurringTasksForSource(usr.GetType.ToString, CStr(usr.UserId)).DeleteAll()
                Return New CommandResponse(ModuleId, ReturnStatus.Ok)
            Case Else
                ' not handled, let SolneZa handle it instead
                Return New CommandResponse(ModuleId, ReturnStatus.NotImplemented)
        End Select

    End Function
End Class
End Namespace
