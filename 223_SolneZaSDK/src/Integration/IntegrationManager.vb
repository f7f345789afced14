' Runs each module command registered for the sender's type name and the arguments' command, in
' order. It creates each handler from its class name, stamps the module id on it and collects the
' responses. A Nothing response is recorded as NotImplemented, and an AbortError response ends the
' run by throwing its exception.
Imports SolneZa.SDK.Misc

Namespace Integration

    Public Class IntegrationManager
        Public Shared Function ExecuteCommand(sender As Object, args As IntegrationEventArgs) As CommandResponseList
            If sender Is Nothing Then
                Throw New ArgumentNullException("sender")
            ElseIf args Is Nothing Then
                Throw New ArgumentNullException("args")
            End If

            Dim returning As CommandResponseList = New CommandResponseList
            Dim command As Objects.ModuleCommand
            Dim commandClass As IModule
            Dim returnValue As CommandResponse

            For Each command In Objects.ModuleCommand.GetCommands(sender.GetType.ToString, args.Command)
                Try
                    ' Load failures are rethrown with the class name, keeping the original error
                    ' as the inner exception.
                    commandClass = CType(Activator.CreateInstance(Type.GetType(command.CommandClass, True)), IModule)
                Catch ex As Exception
                    Throw New Exception(String.Format("Unable to load command {0} from module. The error occored is: {1}", command.CommandClass, ex.Message), ex)
                End Try

                commandClass.ModuleId = command.ModuleId
                returnValue = commandClass.ProcessCommand(sender, args)

                If returnValue Is Nothing Then
                    returnValue = New CommandResponse(commandClass.ModuleId, ReturnStatus.NotImplemented)
                End If

                returning.Add(returnValue)

                ' The aborting response is already in the list, but the throw means callers never
                ' receive that list.
                If returnValue.ReturnStatus = ReturnStatus.AbortError Then
                    Throw returnValue.Exception
                End If
            Next

            Return returning
        End Function
    End Class

End Namespace
