Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Objects
Imports System.IO

Namespace Objects
''' <summary>
'''     Represents a support ticket file attachment.
''' </summary>
''' <remarks>
'''     Attachments are identified by the UserId, TicketId, ReplyId, and AttachId columns.
''' </remarks>
Public Class SupportTicketAttachment
    Inherits ObjectBase

    ''' <summary>
    '''     The relative web path to the attachments
    ''' </summary>
    Public Const AttachmentsWebFolder As String = "~/App_Data/TicketAttachments"

    ''' <summary>
    '''     The relative control panel path to the attachments
    ''' </summary>
    Public Const AttachmentsMonitorFolder As String = "../ControlPanel/App_Data/TicketAttachments"

    ''' <summary>
    '''     The format used to build file names.
    ''' </summary>
    Public Const AttachmentFileNameFormat As String = "{0}_{1}_{2}_{3}.attach"

    ''' <summary>
    '''     Creates a new instance of <see cref="SupportTicketAttachment" />.
    ''' </summary>
    Public Sub New()
        ' Attachments are not stored in the application data field; every column is addressed by
        ' name.
        MyBase.New()
        MyBase.UseApplicationDataField = False
        MyBase.KeyColumns = "UserId,TicketId,ReplyId,AttachId".Split(","c)
        MyBase.TableName = "support_ticket_attachments"

        ' -1 marks every key as unset until a caller assigns it.
        SetValue("UserId", -1)
        SetValue("TicketId", -1)
        SetValue("ReplyId", -1)
        SetValue("AttachId", -1)
    End Sub

    ''' <summary>
    '''     Creates a new instance of <see cref="SupportTicketAttachment" /> identified by the specified parameters.
    ''' </summary>
    ''' <param name="userId">The user account the ticket is assigned to.</param>
    ''' <param name="ticketId">The ticket's id.</param>
    ''' <param name="replyId">The reply's id.</param>
    ''' <param name="attachId">The attachment's id.</param>
    Public Sub New(userId As Integer, ticketId As Integer, replyId As Integer, attachId As Integer)
        ' Assigns the four key columns before Find, which loads the row those keys identify.
        Me.New()

        Me.UserId = userId
        Me.TicketId = ticketId
        Me.ReplyId = replyId
        Me.AttachId = attachId

        ' Throws when no row matches, so this constructor never returns an instance that was not
        ' loaded.
        If Not Me.Find Then
            Throw New ArgumentException()
        End If
    End Sub

    ''' <summary>
    '''     Gets/sets the user account the ticket is assigned to.
    ''' </summary>
    Public Property UserId() As Integer
        Get
            Return GetIntegerValue("UserId")
        End Get
        Set(value As Integer)
            SetValue("UserId", value)
        End Set
    End Property

    ''' <summary>
    '''     Gets/sets the ticket's id.
    ''' </summary>
    Public Property TicketId() As Integer
        Get
            Return GetIntegerValue("TicketId")
        End Get
        Set(value As Integer)
            SetValue("TicketId", value)
        End Set
    End Property

    ''' <summary>
    '''     Gets/sets the reply's id.
    ''' </summary>
    Public Property ReplyId() As Integer
        Get
            Return GetIntegerValue("ReplyId")
        End Get
        Set(value As Integer)
            SetValue("ReplyId", value)
        End Set
    End Property

    ''' <summary>
    '''     Gets/sets the attachment's id.
    ''' </summary>
    Public Property AttachId() As Integer
        Get
            Return GetIntegerValue("AttachId")
        End Get
        Set(value As Integer)
            SetValue("AttachId", value)
        End Set
    End Property

    ''' <summary>
    '''     Gets/sets the file's name.
    ''' </summary>
    Public Property FileName() As String
        Get
            Return GetStringValue("FileName")
        End Get
        Set(value As String)
            ' Both null and "" are rejected, so a stored attachment always has a file name to
            ' show.
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("Value cannot be null or empty.")
            End If
            SetValue("FileName", value)
        End Set
    End Property

    ''' <summary>
    '''     Gets the attachments of the specified reply.
    ''' </summary>
    ''' <param name="userId">The user account the ticket is assigned to.</param>
    ''' <param name="ticketId">The ticket's id.</param>
    ''' <param name="replyId">The reply's id.</param>
    ''' <returns>An <see cref="ObjectList" /> that contains <see cref="SupportTicketAttachment" /> instances.</returns>
    Public Shared Function GetTicketReplyAttachments(userId As Integer, ticketId As Integer,
                                                     replyId As Integer) As ObjectList
        Dim where As New WhereList()
        where.Add("UserId", userId)
        where.Add("TicketId", ticketId)
        where.Add("ReplyId", replyId)
        Return New SupportTicketAttachment().GetObjectList(where)
    End Function

    ''' <summary>
    ''' The attachment file is removed here, before the row itself; if the base check refuses the
    ''' delete, the file is kept.
    ''' </summary>
    Protected Overrides Function PreDelete() As Boolean
        If MyBase.PreDelete Then
            If SolneZa.SDK.Utility.IsWebEnvironment Then
                ' The file name is built from the four keys, e.g. UserId 5, TicketId 12, ReplyId
                ' 3, AttachId 1 gives "5_12_3_1.attach".
                Dim filePath = Path.Combine(System.Web.HttpContext.Current.Server.MapPath(AttachmentsWebFolder),
                                            String.Format(AttachmentFileNameFormat, UserId, TicketId, ReplyId, AttachId))

                ' A missing file is skipped, so rows without a file on disk can still be deleted.
                If File.Exists(filePath) Then
                    Try
                        File.Delete(filePath)
                    Catch ex As Exception
                        SolneZa.SDK.LogManager.WriteError(ex)
                    End Try
                End If
            Else
                ' Outside a web request the relative folder is resolved against the process's
                ' current directory.
                Dim filePath = Path.Combine(AttachmentsMonitorFolder,
                                            String.Format(AttachmentFileNameFormat, UserId, TicketId, ReplyId, AttachId))

                If File.Exists(filePath) Then
                    Try
                        File.Delete(filePath)
                    Catch ex As Exception
                        SolneZa.SDK.LogManager.WriteError(ex)
                    End Try
                End If
            End If
            ' Returns True whether or not the file was removed.
            Return True
        Else
            Return False
        End If
    End Function
End Class
End Namespace
