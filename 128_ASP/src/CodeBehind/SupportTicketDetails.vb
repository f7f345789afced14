Imports SolneZa.SDK
Imports SolneZa.SDK.Security
Imports SolneZa.Support.SDK
Imports SolneZa.Support.SDK.Objects

Namespace Web.Support

    ''' <summary>
    ''' Code-behind of ~/Interface/Support/UserControls/SupportTicketDetails.ascx (ASP.interface_support_usercontrols_supportticketdetails_ascx):
    ''' a new ticket (department, priority, subject, first message), or the ticket the query string's
    ''' Ticket names with its replies, a reply, the staff's private notes and its options (department,
    ''' priority, status, subject); the tool bar's Save stores what the selected tab holds.
    ''' </summary>
    Public Class SupportTicketDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents DropDownListOptionsRelatedService As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelOptionsSubject As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxOptionsSubject As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorOptionsSubject As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelAssignedTo As SolneZa.SDK.Web.UI.Label
        Protected WithEvents UsersAssignedTo As ASP.interface_base_usercontrols_objectselection_users_ascx
        Protected WithEvents PageViewSupportTicketOptions As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageSupportTicketDetails As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents LabelStatus As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelStatusDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRStatus As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelRelatedService As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListRelatedService As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelRelatedServiceDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HyperLinkRelatedService As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents LabelSubject As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxSubject As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorSubject As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelSubjectDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelMessage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxMessage As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorMessage As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents TRMessage As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents TabSupportTicketDetails As Telerik.Web.UI.RadTab
        Protected WithEvents TabSupportTicketNotes As Telerik.Web.UI.RadTab
        Protected WithEvents TabSupportTicketOptions As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripSupportTicketDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents LabelTicketUser As SolneZa.SDK.Web.UI.Label
        Protected WithEvents UsersTicketUser As ASP.interface_base_usercontrols_objectselection_users_ascx
        Protected WithEvents TRTicketUser As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelDepartment As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListDepartment As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelDepartmentDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelPriority As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListPriority As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelPriorityDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelAttachment As SolneZa.SDK.Web.UI.Label
        Protected WithEvents FileUploadAttachment As System.Web.UI.WebControls.FileUpload
        Protected WithEvents LabelAttachmentLimits As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRAttachment As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents PanelDetailsContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PageViewSupportTicketDetails As Telerik.Web.UI.RadPageView
        Protected WithEvents LabelPrivateNote As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxPrivateNote As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorPrivateNote As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents TRPrivateNote As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents RepeaterTicketNotes As System.Web.UI.WebControls.Repeater
        Protected WithEvents PanelNotesContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PageViewSupportTicketNotes As Telerik.Web.UI.RadPageView
        Protected WithEvents LabelOptionsDepartment As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListOptionsDepartment As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelOptionsPriority As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListOptionsPriority As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelOptionsStatus As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListOptionsStatus As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelOptionsRelatedService As SolneZa.SDK.Web.UI.Label

        Protected ReadOnly Property Message_TicketNotes As String
            Get
                Return GetLocalResourceMessage("Message_TicketNotes")
            End Get
        End Property

        Protected ReadOnly Property Message_TicketHistory As String
            Get
                Return GetLocalResourceMessage("Message_TicketHistory")
            End Get
        End Property

        ''' <summary>The icon of an attachment's download link: the theme's download image, whatever the file's type.</summary>
        Protected Function GetFileIcon(ByVal fileName As String) As String
            Return "~/App_Themes/MVC/Images/ControlPanel/Other/Download.png"
        End Function

        ''' <summary>Staff (users without the non-administrator permission) answer tickets and keep notes.</summary>
        Protected ReadOnly Property IsAdministrator As Boolean
            Get
                Return Not SecurityManager.CurrentUserHasPermission(StandardPermission.NonAdminUsers)
            End Get
        End Property

        ''' <summary>The ticket the query string names; Nothing for a new ticket.</summary>
        Protected ReadOnly Property SelectedTicket As SupportTicket
            Get
                If IsAdministrator Then Return SupportTicket.GetSelectedAdminSupportTicket()
                Return SupportTicket.GetSelectedSupportTicket()
            End Get
        End Property

        Private Sub SupportTicketDetails_Init(sender As Object, e As EventArgs) Handles Me.Init
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBar_ButtonClick
            Message = TabToolBar1.Message
        End Sub

        Private Sub SupportTicketDetails_Load(sender As Object, e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                BindLists()
                ShowTicket()
            End If
        End Sub

        Private Sub BindLists()
            For Each list As SolneZa.SDK.Web.UI.DropDownList In {DropDownListDepartment, DropDownListOptionsDepartment}
                list.DataSource = SupportCategory.GetCategories(SupportTicket.GetTicketUserIdForCurrentUser())
                list.DataBind()
            Next
            For Each list As SolneZa.SDK.Web.UI.DropDownList In {DropDownListPriority, DropDownListOptionsPriority}
                For Each name As String In [Enum].GetNames(GetType(SupportTicketPriority))
                    list.Items.Add(New ListItem(name, name))
                Next
            Next
            DropDownListPriority.SelectedValue = SupportTicketPriority.Normal.ToString()
            ' The services of the signed-in user that a new ticket can be about; none is the first choice.
            DropDownListRelatedService.DataSource = SolneZa.SDK.Session.GetCurrentUser.GetServices()
            DropDownListRelatedService.DataBind()
            DropDownListRelatedService.Items.Insert(0, New ListItem(String.Empty, String.Empty))
            TRAttachment.Visible = New SupportConfig().EnableAttachments
            For Each name As String In [Enum].GetNames(GetType(SupportTicketStatus))
                DropDownListOptionsStatus.Items.Add(New ListItem(name, name))
            Next
        End Sub

        ''' <summary>Shows the form of a new ticket, or the ticket with its replies, notes and options.</summary>
        Private Sub ShowTicket()
            Dim ticket As SupportTicket = SelectedTicket
            Dim isNew As Boolean = ticket Is Nothing
            For Each editor As System.Web.UI.Control In New System.Web.UI.Control() {DropDownListDepartment, DropDownListPriority, TextBoxSubject, RequiredFieldValidatorSubject, DropDownListRelatedService}
                editor.Visible = isNew
            Next
            For Each display As System.Web.UI.Control In New System.Web.UI.Control() {LabelDepartmentDisplay, LabelPriorityDisplay, LabelSubjectDisplay, LabelRelatedServiceDisplay, TRStatus}
                display.Visible = Not isNew
            Next
            TRTicketUser.Visible = isNew AndAlso IsAdministrator
            TabSupportTicketNotes.Visible = Not isNew AndAlso IsAdministrator
            TabSupportTicketOptions.Visible = Not isNew AndAlso IsAdministrator
            TabToolBar1.ButtonDelete.Visible = Not isNew AndAlso IsAdministrator
            If isNew Then Return

            LabelDepartmentDisplay.Text = HttpUtility.HtmlEncode(ticket.Department)
            LabelPriorityDisplay.Text = ticket.Priority.ToString()
            LabelStatusDisplay.Text = ticket.Status.ToString()
            LabelSubjectDisplay.Text = HttpUtility.HtmlEncode(ticket.Subject)
            ShowRelatedService(ticket)
            ' The history's repeater is declared by the compiled class alone.
            Dim history As Repeater = CType(FindControl("RepeaterTicketHistory"), Repeater)
            history.DataSource = SupportTicketReply.GetTicketReplies(ticket.UserId, ticket.TicketId)
            history.DataBind()
            If IsAdministrator Then
                RepeaterTicketNotes.DataSource = SupportTicketReply.GetTicketNotes(ticket.UserId, ticket.TicketId)
                RepeaterTicketNotes.DataBind()
                DropDownListOptionsDepartment.SelectedValue = CStr(ticket.SupportCategoryId)
                DropDownListOptionsPriority.SelectedValue = ticket.Priority.ToString()
                DropDownListOptionsStatus.SelectedValue = ticket.Status.ToString()
                TextBoxOptionsSubject.Text = ticket.Subject
            End If
        End Sub

        ''' <summary>
        ''' Shows the ticket's related service (Source and SourceId name one of its creator's services
        ''' as "Source|SourceId"), linked where the service has a page; the options tab offers the
        ''' creator's services.
        ''' </summary>
        Private Sub ShowRelatedService(ticket As SupportTicket)
            Dim uniqueId As String = String.Format("{0}|{1}", ticket.Source, ticket.SourceId)
            Dim services As SolneZa.SDK.Objects.UserServiceInfo() = New SolneZa.SDK.Objects.User(ticket.OwnerId).GetServices()
            For Each service In services
                If service.UniqueId <> uniqueId Then Continue For
                LabelRelatedServiceDisplay.Text = HttpUtility.HtmlEncode(service.Name)
                HyperLinkRelatedService.Text = HttpUtility.HtmlEncode(service.Name)
                HyperLinkRelatedService.NavigateUrl = service.Url
                HyperLinkRelatedService.Visible = Not String.IsNullOrEmpty(service.Url)
                LabelRelatedServiceDisplay.Visible = Not HyperLinkRelatedService.Visible
            Next
            If Not IsAdministrator Then Return
            DropDownListOptionsRelatedService.Items.Clear()
            DropDownListOptionsRelatedService.Items.Add(New ListItem(String.Empty, String.Empty))
            For Each service In services
                DropDownListOptionsRelatedService.Items.Add(New ListItem(service.Name, service.UniqueId))
            Next
            If DropDownListOptionsRelatedService.Items.FindByValue(uniqueId) IsNot Nothing Then DropDownListOptionsRelatedService.SelectedValue = uniqueId
        End Sub

        ''' <summary>Sets the ticket's Source and SourceId from a service's "Source|SourceId"; an empty one clears them.</summary>
        Private Shared Sub SetRelatedService(ticket As SupportTicket, uniqueId As String)
            Dim parts As String() = uniqueId.Split({"|"c}, 2)
            ticket.Source = parts(0)
            ticket.SourceId = If(parts.Length > 1, parts(1), String.Empty)
        End Sub

        Private Sub ToolBar_ButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            Select Case e.Item.Value
                Case "save"
                    If TabSupportTicketNotes.Selected Then
                        SaveNote()
                    ElseIf TabSupportTicketOptions.Selected Then
                        SaveOptions()
                    Else
                        SaveMessage()
                    End If
                Case "delete"
                    If SelectedTicket.Delete() Then Response.Redirect(Request.Path, False)
            End Select
        End Sub

        ''' <summary>Opens the new ticket with its first message, or adds the reply to the ticket.</summary>
        Private Sub SaveMessage()
            Page.Validate("NewTicket")
            If Not Page.IsValid Then Return
            Dim config As New SupportConfig()
            If FileUploadAttachment.HasFile AndAlso Not AttachmentAllowed(config) Then
                ' The limits are shown beside the upload, in its error label.
                LabelAttachmentLimits.Text = HttpUtility.HtmlEncode(String.Format("{0}, {1} KB", config.AttachmentExtensions, config.MaxUploadSize \ 1024))
                Return
            End If
            Dim ticket As SupportTicket = SelectedTicket
            Dim isNew As Boolean = ticket Is Nothing
            If isNew Then
                ticket = New SupportTicket With {.UserId = SupportTicket.GetTicketUserIdForCurrentUser(), .OwnerId = SolneZa.SDK.Session.GetCurrentUser.UserId,
                                                 .SupportCategoryId = CInt(DropDownListDepartment.SelectedValue), .Subject = TextBoxSubject.Text,
                                                 .Priority = CType([Enum].Parse(GetType(SupportTicketPriority), DropDownListPriority.SelectedValue), SupportTicketPriority),
                                                 .Status = SupportTicketStatus.Open}
                SetRelatedService(ticket, DropDownListRelatedService.SelectedValue)
                ticket.GenerateKey()
            Else
                ticket.Status = If(IsAdministrator, SupportTicketStatus.Answered, SupportTicketStatus.ClientReply)
                ticket.LastResponse = Date.UtcNow
            End If
            If Not ticket.Save() Then Return
            Dim reply As SupportTicketReply = AddReply(ticket, TextBoxMessage.Text, False)
            If reply Is Nothing Then Return
            If FileUploadAttachment.HasFile Then SaveAttachment(reply)

            If isNew Then
                ticket.SendNewTicketAdminNotificationEmail()
                ticket.SendNewTicketUserNotificationEmail()
                Message.ShowMessage(Resources.Objects.SupportTicket.Message_Created)
                Response.Redirect(Request.Path & "?Ticket=" & ticket.TicketId, False)
            Else
                If IsAdministrator Then ticket.SendNewTicketReplyByAdminUserNotificationEmail() Else ticket.SendNewTicketReplyAdminNotificationEmail()
                TextBoxMessage.Text = String.Empty
                Message.ShowMessage(Resources.Objects.SupportTicket.Message_Updated)
                ShowTicket()
            End If
        End Sub

        Private Sub SaveNote()
            Page.Validate("TicketNotes")
            If Not Page.IsValid Then Return
            If AddReply(SelectedTicket, TextBoxPrivateNote.Text, True) IsNot Nothing Then
                TextBoxPrivateNote.Text = String.Empty
                Message.ShowMessage(Resources.Objects.SupportTicket.Message_Updated)
                ShowTicket()
            End If
        End Sub

        ''' <summary>Stores the options tab: department, priority, status (closing the ticket) and subject.</summary>
        Private Sub SaveOptions()
            Page.Validate("TicketOptions")
            If Not Page.IsValid Then Return
            Dim ticket As SupportTicket = SelectedTicket
            ticket.SupportCategoryId = CInt(DropDownListOptionsDepartment.SelectedValue)
            ticket.Priority = CType([Enum].Parse(GetType(SupportTicketPriority), DropDownListOptionsPriority.SelectedValue), SupportTicketPriority)
            ticket.Status = CType([Enum].Parse(GetType(SupportTicketStatus), DropDownListOptionsStatus.SelectedValue), SupportTicketStatus)
            ticket.Subject = TextBoxOptionsSubject.Text
            SetRelatedService(ticket, DropDownListOptionsRelatedService.SelectedValue)
            If ticket.Save() Then
                Message.ShowMessage(Resources.Objects.SupportTicket.Message_OptionsSaved)
                ShowTicket()
            End If
        End Sub

        ''' <summary>Saves the reply or note; Nothing when it was not saved.</summary>
        Private Function AddReply(ticket As SupportTicket, text As String, isNote As Boolean) As SupportTicketReply
            Dim reply As New SupportTicketReply With {.UserId = ticket.UserId, .TicketId = ticket.TicketId, .Message = text,
                                                       .OwnerId = SolneZa.SDK.Session.GetCurrentUser.UserId, .IsPrivateNote = isNote, .IsAdminReply = IsAdministrator}
            reply.GenerateKey()
            Return If(reply.Save(), reply, Nothing)
        End Function

        ''' <summary>
        ''' An attachment is taken while the settings allow attachments, its extension is one of
        ''' theirs and it is no larger than their size.
        ''' </summary>
        Private Function AttachmentAllowed(config As SupportConfig) As Boolean
            Dim extension As String = IO.Path.GetExtension(FileUploadAttachment.FileName).TrimStart("."c)
            Dim extensions = config.AttachmentExtensions.Split(","c).Select(Function(x) x.Trim().TrimStart("."c))
            Return config.EnableAttachments AndAlso extensions.Contains(extension, StringComparer.OrdinalIgnoreCase) AndAlso
                FileUploadAttachment.PostedFile.ContentLength <= config.MaxUploadSize
        End Function

        ''' <summary>Stores the uploaded file as the reply's attachment: its row, and the file in the attachments folder under the name its keys give.</summary>
        Private Sub SaveAttachment(reply As SupportTicketReply)
            Dim attachment As New SupportTicketAttachment With {.UserId = reply.UserId, .TicketId = reply.TicketId, .ReplyId = reply.ReplyId,
                                                                 .FileName = IO.Path.GetFileName(FileUploadAttachment.FileName)}
            attachment.GenerateKey()
            If Not attachment.Save() Then Return
            Dim folder As String = Server.MapPath(SupportTicketAttachment.AttachmentsWebFolder)
            IO.Directory.CreateDirectory(folder)
            FileUploadAttachment.SaveAs(IO.Path.Combine(folder, String.Format(SupportTicketAttachment.AttachmentFileNameFormat, attachment.UserId, attachment.TicketId, attachment.ReplyId, attachment.AttachId)))
        End Sub

    End Class
End Namespace
