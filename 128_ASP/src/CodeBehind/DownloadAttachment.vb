Imports SolneZa.Support.SDK.Objects

Namespace Web.Support

    ''' <summary>
    ''' ~/Interface/Support/DownloadAttachment.ashx?ticketid=&amp;replyid=&amp;attachid= (the attachment links of
    ''' SupportTicketDetails' replies): sends the attachment's stored file with its name. The ticket and the
    ''' attachment are loaded by the support SDK's constructors, so its security check refuses a ticket the
    ''' signed-in user may not read and an unknown one throws; no file is sent then.
    ''' </summary>
    Public Class DownloadAttachment
        Implements IHttpHandler

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return True
            End Get
        End Property

        Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
            Dim query As NameValueCollection = context.Request.QueryString
            Dim ticket As New SupportTicket(CInt(query("ticketid")))
            Dim attachment As New SupportTicketAttachment(ticket.UserId, ticket.TicketId, CInt(query("replyid")), CInt(query("attachid")))
            Dim stored As String = IO.Path.Combine(context.Server.MapPath(SupportTicketAttachment.AttachmentsWebFolder),
                                                   String.Format(SupportTicketAttachment.AttachmentFileNameFormat, attachment.UserId, attachment.TicketId, attachment.ReplyId, attachment.AttachId))
            context.Response.ContentType = MimeMapping.GetMimeMapping(attachment.FileName)
            context.Response.AddHeader("Content-Disposition", "attachment; filename=""" & attachment.FileName & """")
            context.Response.BinaryWrite(IO.File.ReadAllBytes(stored))
        End Sub

    End Class
End Namespace
