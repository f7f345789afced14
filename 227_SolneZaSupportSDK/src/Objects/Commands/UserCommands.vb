' Handles integration commands raised for a user and, on a delete, removes or detaches that user's
' support data. ProcessCommand casts the sender to a User and sends the "delete" command to
' DeleteUser, which runs direct SQL through the connection supplied in the event arguments. The
' parent SupportConfig's DeleteTicketsWithUser flag then decides whether the user's tickets are
' deleted or kept with ownership cleared. Any other command returns NotImplemented.
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Integration
Imports SolneZa.SDK.Objects

Namespace Objects.Commands
    Public Class UserCommands
        Inherits CommandBase

        Public Overrides Function ProcessCommand(sender As Object, args As IntegrationEventArgs) As CommandResponse
            ' CType throws InvalidCastException when the sender is not a User.
            Dim user As User = CType(sender, User)
            Select Case args.Command
                Case "delete"
                    DeleteUser(user, args.Connection)
                    Return New CommandResponse(ModuleId, ReturnStatus.OK)
            End Select
            Return New CommandResponse(ModuleId, ReturnStatus.NotImplemented)
        End Function

        Private Sub DeleteUser(user As User, connection As IDatabaseProvider)
            connection.ExecuteNonQuery(String.Format("UPDATE Ticket SET CreatedBy = 0 WHERE CreatedBy = {0}", user.UserId))
            connection.ExecuteNonQuery(String.Format("UPDATE Ticket SET OwnerId = 0 WHERE OwnerId = {0}", user.UserId))
            connection.ExecuteNonQuery(String.Format("DELETE FROM CustomFieldValue WHERE UserId = 0 AND ParentId = {0} AND ModuleId = 'Support'", user.UserId))
            connection.ExecuteNonQuery(String.Format("DELETE FROM SupportCategory WHERE UserId = {0}", user.UserId))

            ' The flag is read from the config that governs the user's parent account, not from a
            ' config keyed on the deleted user.
            If SupportConfig.GetParentSupportConfig(user).DeleteTicketsWithUser Then
                SupportTicket.GetUserSupportTickets(user.UserId, Nothing).DeleteAll()
            Else
                ' Detach the tickets from the user, keep their name as the owner name
                For Each ticket As SupportTicket In SupportTicket.GetUserSupportTickets(user.UserId, Nothing)
                    ticket.CreatedBy = 0
                    ticket.OwnerId = 0
                    If user.FullName.Trim = String.Empty Then
                        ticket.OwnerName = user.UserName
                    Else
                        ' For example, user name "admin" with full name "Site Admin" gives "admin
                        ' (Site Admin)"; a blank full name leaves just the user name.
                        ticket.OwnerName = String.Format("{0} ({1})", user.UserName, user.FullName)
                    End If
                    ticket.Save()

                    ' Only replies written by the deleted user are reassigned to 0; replies by
                    ' other people keep their owner.
                    For Each reply As SupportTicketReply In SupportTicketReply.GetTicketReplies(ticket.UserId, ticket.TicketId)
                        If reply.OwnerId = user.UserId Then
                            reply.OwnerId = 0
                            reply.Save()
                        End If
                    Next
                Next
            End If
        End Sub
    End Class
End Namespace
