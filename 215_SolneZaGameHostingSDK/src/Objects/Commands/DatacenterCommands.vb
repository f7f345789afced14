' Handles integration commands raised for a datacenter. A delete is refused while any game package
' service row still references the datacenter. Other commands return NotImplemented.
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Integration
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects

Namespace Objects.Commands
    Public Class DatacenterCommands
        Inherits CommandBase

        Public Overrides Function ProcessCommand(ByVal sender As Object, ByVal args As SolneZa.SDK.Integration.IntegrationEventArgs) As CommandResponse

            Dim datacenter As SolneZa.SDK.Objects.Datacenter = sender

            Select Case args.Command
                Case "delete"

                    ' Every matching row is fetched only to count it, and any count above zero
                    ' blocks the delete.
                    Dim count As Integer = args.Connection.Execute(String.Format("SELECT * FROM tcg_game_package_service WHERE datacenterId={0}", datacenter.DatacenterId)).Rows.Count

                    If count > 0 Then
                        ' AbortError with an attached exception carries the message back to the
                        ' caller. OK lets the delete proceed.
                        Dim StatusResponse As New CommandResponse(ModuleId, ReturnStatus.AbortError)
                        StatusResponse.Exception = New Exception(Resources.Objects.TeamSpeakServer.Message_DatacenterDelete)
                        Return StatusResponse
                    End If

                    Return New CommandResponse(ModuleId, ReturnStatus.OK)
            End Select

            Return New CommandResponse(ModuleId, ReturnStatus.NotImplemented)
        End Function

    End Class
End Namespace
