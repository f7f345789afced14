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
            page.InitializeAsUserControl(New System.Web.UI.Page())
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

    ''' <summary>A request to the attachment handler that keeps what the handler sends.</summary>
    Private Class DownloadRequest
        Inherits Hosting.SimpleWorkerRequest

        Public ReadOnly Body As New MemoryStream()
        Public ReadOnly Headers As New Dictionary(Of String, String)

        Public Sub New(site As String, query As String)
            MyBase.New("/", site, "Interface/Support/DownloadAttachment.ashx", query, TextWriter.Null)
        End Sub

        Public Overrides Function MapPath(virtualPath As String) As String
            Return Path.Combine(GetAppPathTranslated(), virtualPath.TrimStart("/"c))
        End Function

        Public Overrides Sub SendResponseFromMemory(data As Byte(), length As Integer)
            Body.Write(data, 0, length)
        End Sub

        Public Overrides Sub SendKnownResponseHeader(index As Integer, value As String)
            Headers(GetKnownResponseHeaderName(index)) = value
        End Sub

        Public Overrides Sub SendUnknownResponseHeader(name As String, value As String)
            Headers(name) = value
        End Sub
    End Class

    ''' <summary>
    ''' The attachment link of a ticket's reply, through the handler the shipped web.config registers
    ''' for it: a reply's attachment, stored as the ticket page stores it, comes back byte for byte
    ''' with its file name and type; an unknown attachment id gets the SDK's error and no file. The request runs
    ''' with the SDK's security check off (the login is blocked), as an administrator's would pass it;
    ''' without it, the anonymous request gets the SDK's access denied.
    ''' </summary>
    <MariaDbFact>
    Public Sub DownloadAttachment_SendsTheRepliesAttachmentAndRefusesAnUnknownOne()
        TestDatabase.UseApplicationDatabase("solneza_web_tasks_tests")
        Dim entry = XDocument.Load(Path.Combine(TestDatabase.RepoRoot, "deploy", "web", "web.config")).Descendants("httpHandlers").Elements("add").
            Single(Function(e) CStr(e.Attribute("path")).EndsWith("/Interface/Support/DownloadAttachment.ashx"))
        Dim handler = CType(Activator.CreateInstance(Type.GetType(CStr(entry.Attribute("type")), True)), IHttpHandler)
        Dim site As String = Path.Combine(Path.GetTempPath(), "support-attachments-" & Guid.NewGuid().ToString("N"))
        AppDomain.CurrentDomain.SetData(".appPath", site & Path.DirectorySeparatorChar)
        AppDomain.CurrentDomain.SetData(".appVPath", "/")
        Dim category As New SupportCategory With {.Name = "Attachments"}
        Try
            Assert.True(category.GenerateKey() AndAlso category.Save())
            Dim ticket As New SupportTicket With {.UserId = 1, .OwnerId = 1, .SupportCategoryId = category.SupportCategoryId, .Subject = "Log",
                                                   .Priority = SupportTicketPriority.Normal, .Status = SupportTicketStatus.Open}
            Assert.True(ticket.GenerateKey() AndAlso ticket.Save())
            Dim reply As New SupportTicketReply With {.UserId = 1, .TicketId = ticket.TicketId, .Message = "See the log.", .OwnerId = 1}
            Assert.True(reply.GenerateKey() AndAlso reply.Save())
            Dim attachment As New SupportTicketAttachment With {.UserId = 1, .TicketId = ticket.TicketId, .ReplyId = reply.ReplyId, .FileName = "server.txt"}
            Assert.True(attachment.GenerateKey() AndAlso attachment.Save())
            Dim folder As String = Path.Combine(site, "App_Data", "TicketAttachments")
            Directory.CreateDirectory(folder)
            Dim content As Byte() = {0, 1, 2, 255, 13, 10, 65}
            File.WriteAllBytes(Path.Combine(folder, String.Format(SupportTicketAttachment.AttachmentFileNameFormat, 1, ticket.TicketId, reply.ReplyId, attachment.AttachId)), content)

            Dim request As New DownloadRequest(site, $"ticketid={ticket.TicketId}&replyid={reply.ReplyId}&attachid={attachment.AttachId}&http-compress=false")
            HttpContext.Current = New HttpContext(request)
            ObjectBase.GlobalSkipSecurityCheck = True
            handler.ProcessRequest(HttpContext.Current)
            HttpContext.Current.Response.Flush()
            Assert.Equal(content, request.Body.ToArray())
            Assert.Equal("attachment; filename=""server.txt""", request.Headers("Content-Disposition"))
            Assert.StartsWith("text/plain", request.Headers("Content-Type"))

            Dim unknown As New DownloadRequest(site, $"ticketid={ticket.TicketId}&replyid={reply.ReplyId}&attachid={attachment.AttachId + 1}&http-compress=false")
            HttpContext.Current = New HttpContext(unknown)
            ObjectBase.GlobalSkipSecurityCheck = True
            Assert.Throws(Of ArgumentException)(Sub() handler.ProcessRequest(HttpContext.Current))
            HttpContext.Current.Response.Flush()
            Assert.Equal(0, unknown.Body.Length)
        Finally
            HttpContext.Current = Nothing
            Directory.Delete(site, True)
            SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager().ExecuteNonQuery($"DELETE FROM ModuleSupportTickets WHERE UserId = 1 AND SupportCategoryId = {category.SupportCategoryId}")
            SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager().ExecuteNonQuery($"DELETE FROM SupportCategory WHERE UserId = 1 AND SupportCategoryId = {category.SupportCategoryId}")
        End Try
    End Sub

End Class
