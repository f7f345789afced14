' Handles integration commands raised for a package. On delete, the game package with the same
' PackageId is removed when Find locates it. OK is returned whether or not one existed, and any
' other command returns NotImplemented.
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Integration
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects

Namespace Objects.Commands
    Public Class PackageCommands
        Inherits CommandBase

        Public Overrides Function ProcessCommand(ByVal sender As Object, ByVal args As SolneZa.SDK.Integration.IntegrationEventArgs) As CommandResponse

            Dim package As SolneZa.SDK.Objects.Package = sender

            Select Case args.Command
                Case "delete"

                    Dim gamePackage As New GamePackage
                    gamePackage.PackageId = package.PackageId

                    If gamePackage.Find() Then
                        gamePackage.Delete()
                    End If

                    Return New CommandResponse(ModuleId, ReturnStatus.OK)
            End Select

            Return New CommandResponse(ModuleId, ReturnStatus.NotImplemented)
        End Function

    End Class
End Namespace
