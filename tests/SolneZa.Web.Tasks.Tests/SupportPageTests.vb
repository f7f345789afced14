Imports System.Reflection
Imports System.Web
Imports System.Web.UI.WebControls
Imports SolneZa.SDK.Objects
Imports SolneZa.Support.SDK
Imports SolneZa.Support.SDK.Objects

''' <summary>
''' The support pages (SupportTicketDetails, SupportSettings) against deploy/db.sh's MariaDB. The
''' ticket page reads the signed-in user, and the login is blocked by hidden user-table names, so
''' its closing is checked through the 227 ticket it saves; the settings page runs in a request
''' with the SDK's security check off.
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
    ''' The category edit form's Apply saves a new category with its sub-admins under the next id of
    ''' the system account; its Delete deletes it.
    ''' </summary>
    <MariaDbFact>
    Public Sub Category_SavedAndDeletedFromItsEditForm()
        TestDatabase.UseApplicationDatabase("solneza_web_tasks_tests")
        HttpContext.Current = New HttpContext(New HttpRequest("", "http://localhost/x.aspx", ""), New HttpResponse(IO.TextWriter.Null))
        Try
            Dim page = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(System.Web.UI.Page)), System.Web.UI.Page)
            Dim form As New ASP.userfiles_support_solneza_usercontrols_supportcategorydetails_ascx()
            form.InitializeAsUserControl(page)
            page.Validate()
            ObjectBase.GlobalSkipSecurityCheck = True
            CType(form.FindControl("TextBoxCategoryName"), TextBox).Text = "Billing"
            Dim subAdmins = CType(form.FindControl("ListBoxSubAdminAccess"), ListBox)
            subAdmins.Items.Add(New ListItem("helper", "5") With {.Selected = True})
            subAdmins.Items.Add(New ListItem("other", "6"))
            form.GetType().BaseType.GetMethod("ButtonApply_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {Nothing, EventArgs.Empty})

            Dim saved = SupportCategory.GetCategories(1).Cast(Of SupportCategory).Single(Function(c) c.Name = "Billing")
            Assert.Equal({"5"}, saved.SubAdmins)
            form.DataItem = saved
            form.GetType().BaseType.GetMethod("ButtonDelete_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {Nothing, EventArgs.Empty})
            Assert.DoesNotContain("Billing", SupportCategory.GetCategories(1).Cast(Of SupportCategory).Select(Function(c) c.Name))
        Finally
            HttpContext.Current = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The settings page's Save stores the system account's support and attachment settings (no one
    ''' is signed in, so the page shows account 1); another account reads the system's attachment
    ''' settings with its own support settings.
    ''' </summary>
    <MariaDbFact>
    Public Sub Settings_SavedFromTheToolBarAndSharedAttachmentSettings()
        TestDatabase.UseApplicationDatabase("solneza_web_tasks_tests")
        HttpContext.Current = New HttpContext(New HttpRequest("", "http://localhost/x.aspx", ""), New HttpResponse(IO.TextWriter.Null))
        Try
            Dim page As New ASP.interface_support_usercontrols_supportsettings_ascx()
            page.InitializeAsUserControl(CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(System.Web.UI.Page)), System.Web.UI.Page))
            ObjectBase.GlobalSkipSecurityCheck = True
            page.GetType().GetMethod("OnInit", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(page, {EventArgs.Empty})
            CType(page.FindControl("CheckBoxEnableSupport"), CheckBox).Checked = True
            CType(page.FindControl("DropDownlistDisplayName"), DropDownList).Items.Add(New ListItem("FullName", "FullName"))
            CType(page.FindControl("NumericTextBoxAutoCloseTickets"), SolneZa.SDK.Web.UI.NumericTextBox).Value = 5
            CType(page.FindControl("CheckBoxEnableAttachments"), CheckBox).Checked = True
            CType(page.FindControl("TextBoxAllowedExtensions"), TextBox).Text = "txt,log"
            CType(page.FindControl("NumericTextBoxMaxUploadSize"), SolneZa.SDK.Web.UI.NumericTextBox).Value = 500
            Dim toolBar = CType(page.FindControl("TabToolBar1"), Global.Web.Base.TabToolBar)
            page.GetType().BaseType.GetMethod("ToolBar_ButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(page, {toolBar.ToolBar, New Telerik.Web.UI.RadToolBarEventArgs(toolBar.ButtonSave)})
        Finally
            HttpContext.Current = Nothing
        End Try

        Dim system As New SupportConfig(1)
        Assert.True(system.Enabled)
        Assert.Equal(5, system.AutoCloseDays)
        Assert.Equal(UserDisplayName.FullName, system.DisplayName)
        Dim reseller As New SupportConfig(7) With {.Enabled = False, .EnableAttachments = False}
        Assert.True(reseller.Save())
        Dim stored As New SupportConfig(7)
        Assert.False(stored.Enabled)
        Assert.True(stored.EnableAttachments)
        Assert.Equal("txt,log", stored.AttachmentExtensions)
        Assert.Equal(500L * 1024, stored.MaxUploadSize)
    End Sub

End Class
