' Applies package-level integration commands to the game and TeamSpeak services of a user package.
' ProcessCommand casts the sender to UserPackage and matches args.Command against Suspend,
' Unsuspend and Terminate. It runs the matching private routine and answers OK, while any other
' command falls through to NotImplemented. Each routine loads the package's game services and then
' its TeamSpeak services by UserPackageId, and applies the same action to each, in that order.
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Integration
Imports SolneZa.Interfaces.Database

Namespace Objects.Commands
    Public Class UserPackageCommands
        Inherits CommandBase

        Private Sub Suspend(userPkg As UserPackage, dbManager As IDatabaseProvider)

            ' If someone's package is suspended we'll just suspend all the services.
            Dim services As ObjectList = Service.GetServicesByUserPackageId(userPkg.UserPackageId)
            ' A package with no services loops zero times and still reports OK to the caller.
            For Each svc As Service In services
                svc.Suspend(False, True)
            Next

            ' Teamspeak services needs some love too
            Dim tsServices As ObjectList = TeamSpeakService.GetTeamSpeakServicesByUserPackageId(userPkg.UserPackageId)
            For Each svc As TeamSpeakService In tsServices
                svc.Suspend(False, True)
            Next

        End Sub

        Private Sub Unsuspend(userPkg As UserPackage, dbManager As IDatabaseProvider)

            ' If someone's package is unsuspended we'll just unsuspend all the services.
            Dim services As ObjectList = Service.GetServicesByUserPackageId(userPkg.UserPackageId)
            For Each svc As Service In services
                svc.Unsuspend(False, True)
            Next

            ' Teamspeak services needs some love too
            Dim tsServices As ObjectList = TeamSpeakService.GetTeamSpeakServicesByUserPackageId(userPkg.UserPackageId)
            For Each svc As TeamSpeakService In tsServices
                svc.Unsuspend(False, True)
            Next

        End Sub

        Private Sub Terminate(userPkg As UserPackage, dbManager As IDatabaseProvider)

            ' If someone's package is terminated we'll just delete all the services.
            Dim services As ObjectList = Service.GetServicesByUserPackageId(userPkg.UserPackageId)
            For Each svc As Service In services
                ' Game services are uninstalled before their record is deleted, while the
                ' TeamSpeak services below are only deleted.
                svc.Uninstall(True, True)
                svc.Delete()
            Next

            services = TeamSpeakService.GetTeamSpeakServicesByUserPackageId(userPkg.UserPackageId)
            For Each svc As TeamSpeakService In services
                svc.Delete()
            Next


        End Sub

        Public Overrides Function ProcessCommand(ByVal sender As Object, ByVal args As IntegrationEventArgs) As CommandResponse

            ' CType throws if the sender is not a UserPackage, so the command must be raised with
            ' the package itself as sender.
            Dim userPkg As UserPackage = CType(sender, UserPackage)

            Select Case args.Command

                Case "Suspend"
                    ' OK is returned only after every service call has returned. An exception from
                    ' one service leaves the later services untouched and propagates to the
                    ' caller.
                    Suspend(userPkg, args.Connection)

                    Return New CommandResponse(ModuleId, ReturnStatus.OK)

                Case "Unsuspend"
                    Unsuspend(userPkg, args.Connection)

                    Return New CommandResponse(ModuleId, ReturnStatus.OK)

                Case "Terminate"
                    Terminate(userPkg, args.Connection)

                    Return New CommandResponse(ModuleId, ReturnStatus.OK)

            End Select

            Return New CommandResponse(ModuleId, ReturnStatus.NotImplemented)
        End Function
    End Class
End Namespace
