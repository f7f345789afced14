Imports SolneZa.SDK.Objects
Imports SolneZa.Support.SDK
Imports SolneZa.Support.SDK.Objects

''' <summary>
''' What the support pages (SupportTicketDetails, SupportSettings) store, through the 227 objects
''' they save, in deploy/db.sh's MariaDB. The pages themselves need a signed-in user, and the login
''' is blocked by hidden user-table names.
''' </summary>
<Collection("SDK settings")>
Public Class SupportPageTests

    ''' <summary>A ticket closed on its options tab leaves the list of open, answered and replied tickets.</summary>
    <MariaDbFact>
    Public Sub Ticket_ClosedOnItsOptionsLeavesTheOpenList()
        TestDatabase.UseApplicationDatabase("solneza_web_tasks_tests")
        Dim category As New SupportCategory With {.Name = "Closing"}
        Try
            Assert.True(category.GenerateKey() AndAlso category.Save())
            Dim ticket As New SupportTicket With {.UserId = 1, .OwnerId = 1, .SupportCategoryId = category.SupportCategoryId, .Subject = "Closing",
                                                   .Priority = SupportTicketPriority.Normal, .Status = SupportTicketStatus.Answered}
            Assert.True(ticket.GenerateKey() AndAlso ticket.Save())
            Dim active As Integer() = {SupportTicketStatus.Open, SupportTicketStatus.Answered, SupportTicketStatus.ClientReply}
            Assert.Contains(ticket.TicketId, SupportTicket.GetSupportTickets(1, active).Cast(Of SupportTicket).Select(Function(t) t.TicketId))

            Dim shown As New SupportTicket(1, ticket.TicketId)
            shown.Status = SupportTicketStatus.Closed
            Assert.True(shown.Save())
            Assert.DoesNotContain(ticket.TicketId, SupportTicket.GetSupportTickets(1, active).Cast(Of SupportTicket).Select(Function(t) t.TicketId))
            Assert.Equal(SupportTicketStatus.Closed, New SupportTicket(1, ticket.TicketId).Status)
        Finally
            SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager().ExecuteNonQuery($"DELETE FROM ModuleSupportTickets WHERE UserId = 1 AND SupportCategoryId = {category.SupportCategoryId}")
            SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager().ExecuteNonQuery($"DELETE FROM SupportCategory WHERE UserId = 1 AND SupportCategoryId = {category.SupportCategoryId}")
        End Try
    End Sub

    ''' <summary>
    ''' The settings page's values are kept per account; a reseller's account keeps its own support
    ''' settings but reads the attachment settings of the system account, which only it may set.
    ''' </summary>
    <MariaDbFact>
    Public Sub Settings_SavedPerAccountWithTheSystemsAttachmentSettings()
        TestDatabase.UseApplicationDatabase("solneza_web_tasks_tests")
        Dim system As New SupportConfig(1) With {.Enabled = True, .EnableAttachments = True, .AttachmentExtensions = "txt,log", .MaxUploadSize = 500 * 1024}
        Assert.True(system.Save())
        Dim reseller As New SupportConfig(7) With {.Enabled = True, .AutoCloseDays = 5, .DisplayName = UserDisplayName.FullName, .EnableAttachments = False}
        Assert.True(reseller.Save())

        Dim stored As New SupportConfig(7)
        Assert.True(stored.Enabled)
        Assert.Equal(5, stored.AutoCloseDays)
        Assert.Equal(UserDisplayName.FullName, stored.DisplayName)
        Assert.True(stored.EnableAttachments)
        Assert.Equal("txt,log", stored.AttachmentExtensions)
        Assert.Equal(500L * 1024, stored.MaxUploadSize)
    End Sub

End Class
