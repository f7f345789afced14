Imports SolneZa.SDK.Objects
Imports SolneZa.Support.SDK
Imports SolneZa.Support.SDK.Objects

''' <summary>227 support tickets, stored in the panel's database (Emulator.sql on deploy/db.sh's MariaDB).</summary>
Public Class SupportTicketTests

    ''' <summary>
    ''' A new ticket is stamped by the system; its public replies and private notes are listed
    ''' apart, and deleting the ticket deletes both.
    ''' </summary>
    <MariaDbFact>
    Public Sub Ticket_RepliesAndPrivateNotesAreListedApart()
        UseApplicationDatabase()
        ObjectBase.GlobalSkipSecurityCheck = True
        Dim category As New SupportCategory With {.Name = "Tests"}
        Try
            Assert.True(category.GenerateKey())
            Assert.True(category.Save())
            Dim ticket As New SupportTicket With {.UserId = 1, .SupportCategoryId = category.SupportCategoryId, .Subject = "Server does not start",
                                                   .Priority = SupportTicketPriority.High, .Status = SupportTicketStatus.Open}
            Assert.True(ticket.GenerateKey())
            Assert.True(ticket.Save())

            Dim stored As New SupportTicket(1, ticket.TicketId)
            Assert.Equal(SupportTicketPriority.High, stored.Priority)
            Assert.Equal(1, stored.CreatedBy)
            Assert.Matches("^[A-Z0-9]{8}$", stored.UniqueId)

            For Each isNote In {False, True}
                Dim reply As New SupportTicketReply With {.UserId = 1, .TicketId = ticket.TicketId, .Message = If(isNote, "note", "reply"), .IsPrivateNote = isNote}
                Assert.True(reply.GenerateKey())
                Assert.True(reply.Save())
            Next
            Assert.Equal({"reply"}, SupportTicketReply.GetTicketReplies(1, ticket.TicketId).Cast(Of SupportTicketReply).Select(Function(r) r.Message))
            Assert.Equal({"note"}, SupportTicketReply.GetTicketNotes(1, ticket.TicketId).Cast(Of SupportTicketReply).Select(Function(r) r.Message))

            Assert.True(stored.Delete())
            Assert.Equal(0, SupportTicketReply.GetTicketReplies(1, ticket.TicketId).Count + SupportTicketReply.GetTicketNotes(1, ticket.TicketId).Count)
        Finally
            SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager().ExecuteNonQuery($"DELETE FROM SupportCategory WHERE UserId = 1 AND SupportCategoryId = {category.SupportCategoryId}")
            ObjectBase.GlobalSkipSecurityCheck = False
        End Try
    End Sub

    ''' <summary>
    ''' A ticket filed in the system account lists among the tickets of the customer who owns it.
    ''' </summary>
    <MariaDbFact>
    Public Sub Ticket_ListedAmongItsOwnersTickets()
        UseApplicationDatabase()
        ObjectBase.GlobalSkipSecurityCheck = True
        Dim category As New SupportCategory With {.Name = "Tests"}
        Dim ticket As New SupportTicket With {.UserId = 1, .OwnerId = 4242, .Subject = "Lag on the map change", .Status = SupportTicketStatus.Open}
        Try
            Assert.True(category.GenerateKey())
            Assert.True(category.Save())
            ticket.SupportCategoryId = category.SupportCategoryId
            Assert.True(ticket.GenerateKey())
            Assert.True(ticket.Save())

            Assert.Equal({ticket.TicketId}, SupportTicket.GetUserSupportTickets(4242, Nothing).Cast(Of SupportTicket).Select(Function(t) t.TicketId))
        Finally
            Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
            db.ExecuteNonQuery("DELETE FROM ModuleSupportTickets WHERE UserId = 1 AND OwnerId = 4242")
            db.ExecuteNonQuery($"DELETE FROM SupportCategory WHERE UserId = 1 AND SupportCategoryId = {category.SupportCategoryId}")
            ObjectBase.GlobalSkipSecurityCheck = False
        End Try
    End Sub

    ''' <summary>
    ''' The system's upload limit is stored in KB and read back in bytes, also from 2 GB up.
    ''' </summary>
    <MariaDbFact>
    Public Sub Config_UploadLimitOfTwoGigabytesReadsBack()
        UseApplicationDatabase()
        ObjectBase.GlobalSkipSecurityCheck = True
        Try
            Dim config As New SupportConfig(1) With {.MaxUploadSize = 2L * 1024 * 1024 * 1024}
            Assert.True(config.Save())
            Assert.Equal(2L * 1024 * 1024 * 1024, New SupportConfig(1).MaxUploadSize)
        Finally
            SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager().ExecuteNonQuery("DELETE FROM SupportConfig WHERE UserId = 1")
            ObjectBase.GlobalSkipSecurityCheck = False
        End Try
    End Sub

End Class
