Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Objects

Namespace Objects
''' <summary>
'''     Represents a support ticket reply.
''' </summary>
''' <remarks>
'''     Replies are identified by the UserId, TicketId and ReplyId columns.
''' </remarks>
Public Class SupportTicketReply
    Inherits ObjectBase

    Private _attachments As ObjectList = Nothing

    ''' <summary>
    '''     Creates a new instance of <see cref="SupportTicketReply" />.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' Replies are not stored in the application data field; every column is addressed by name.
        MyBase.UseApplicationDataField = False
        MyBase.KeyColumns = "UserId,TicketId,ReplyId".Split(","c)
        MyBase.TableName = "support_ticket_replies"

        ' The -1 keys fail ValidateKeys, so all three must be set before the reply is validated.
        SetValue("UserId", -1)
        SetValue("TicketId", -1)
        SetValue("ReplyId", -1)
        ' Flags are stored as 1/0 and default to a public reply by a non-staff user.
        SetValue("IsPrivateNote", 0)
        SetValue("IsAdminReply", 0)

        ' Reply lists come back oldest first.
        MyBase.AdvancedSort.Add("CreatedOn", OrderDirection.Ascending)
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
    '''     Gets/sets the message.
    ''' </summary>
    Public Property Message() As String
        Get
            Return GetStringValue("Message")
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("Value cannot be null or empty.")
            End If
            SetValue("Message", value)
        End Set
    End Property

    ''' <summary>
    '''     Gets/sets the user account that created the reply.
    ''' </summary>
    Public Property OwnerId() As Integer
        Get
            ' OwnerId and CreatedBy share the CreatedBy column; only this setter rejects negative
            ' values.
            Return GetIntegerValue("CreatedBy")
        End Get
        Set(value As Integer)
            If value < 0 Then
                Throw New ArgumentOutOfRangeException("Value cannot be less than zero.")
            End If
            SetValue("CreatedBy", value)
        End Set
    End Property

    ''' <summary>
    '''     Get/sets when the item was created.
    '''     This field is used to sort the replies.
    ''' </summary>
    Public Property CreatedOn() As DateTime
        Get
            Dim value = GetDateTimeValue("CreatedOn")
            ' Year 1900 marks an unset date and is returned unconverted; any other value is read
            ' as UTC and shifted to the current time zone.
            If (value.Year = 1900) Then
                Return value
            Else
                Return SolneZa.SDK.Misc.Dates.UniversalTimeToCurrentTimeZone(DateTime.SpecifyKind(value, DateTimeKind.Utc))
            End If
        End Get
        Set(value As DateTime)
            SetValue("CreatedOn", value)
        End Set
    End Property

    ''' <summary>
    '''     Gets the owner user account id.
    ''' </summary>
    Public Property CreatedBy() As Integer
        Get
            Return GetIntegerValue("CreatedBy")
        End Get
        Set(value As Integer)
            SetValue("CreatedBy", value)
        End Set
    End Property

    ''' <summary>
    '''     Gets the account name of the user that created the reply.
    ''' </summary>
    Public ReadOnly Property OwnerName() As String
        Get
            ' 0 means no linked account, so the stored CreatedByName is used instead.
            If CreatedBy > 0 Then
                Return User.GetUserName(CreatedBy)
            Else
                Return GetStringValue("CreatedByName")
            End If
        End Get
    End Property

    ''' <summary>
    '''     Gets the user's account name together with the full name.
    ''' </summary>
    Public ReadOnly Property OwnerFullDisplayName() As String
        Get
            If CreatedBy > 0 Then
                Dim userName As String = User.GetUserName(CreatedBy)
                Dim userFullName As String = User.GetUserFullName(CreatedBy)
                If String.IsNullOrEmpty(userFullName) Then
                    Return userName
                Else
                    Return String.Format("{0} ({1})", userName, userFullName)
                End If
            Else
                Return GetStringValue("CreatedByName")
            End If
        End Get
    End Property

    ''' <summary>
    ''' Owner 0 uses OwnerName; every other owner is looked up by account id.
    ''' </summary>
    Public Function GetOwnerDisplayNameFromConfig(displayNameConfig As UserDisplayName) As String
        If OwnerId = 0 Then
            Return OwnerName
        Else
            Select Case displayNameConfig
                Case UserDisplayName.FistName
                    Return User.GetUserFirstName(OwnerId)
                Case UserDisplayName.LastName
                    Return User.GetUserLastName(OwnerId)
                Case UserDisplayName.FirstInitialLastName, UserDisplayName.FirstNameLastInitial
                    Dim firstName = User.GetUserFirstName(OwnerId).Trim
                    Dim lastName = User.GetUserLastName(OwnerId).Trim

                    ' With both names empty, the account name is used so the result is never
                    ' blank.
                    If String.IsNullOrEmpty(lastName) And String.IsNullOrEmpty(firstName) Then
                        Return User.GetUserName(OwnerId)
                    End If

                    ' E.g. first "Ab", last "Cd" gives "A Cd" for FirstInitialLastName and "Ab C"
                    ' for FirstNameLastInitial; a missing part falls back to the other name alone.
                    Select Case displayNameConfig
                        Case UserDisplayName.FirstInitialLastName
                            If Not String.IsNullOrEmpty(firstName) Then
                                Return String.Format("{0} {1}", firstName.Substring(0, 1), lastName)
                            Else
                                Return lastName
                            End If
                        Case UserDisplayName.FirstNameLastInitial
                            If Not String.IsNullOrEmpty(lastName) Then
                                Return String.Format("{0} {1}", firstName, lastName.Substring(0, 1))
                            Else
                                Return firstName
                            End If
                    End Select
                Case UserDisplayName.FullName
                    Return User.GetUserFullName(OwnerId)
            End Select

            ' Reached for settings not matched above.
            Return User.GetUserName(OwnerId)
        End If
    End Function

    ''' <summary>
    '''     Gets/sets if the reply is a private note that is not visible to the ticket's owner.
    ''' </summary>
    Public Property IsPrivateNote() As Boolean
        Get
            ' Only 1 reads as true; any other stored value reads as false.
            Return GetIntegerValue("IsPrivateNote") = 1
        End Get
        Set(value As Boolean)
            SetValue("IsPrivateNote", IIf(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    '''     Gets/sets if the reply was made by staff.
    ''' </summary>
    Public Property IsAdminReply() As Boolean
        Get
            Return GetIntegerValue("IsAdminReply") = 1
        End Get
        Set(value As Boolean)
            SetValue("IsAdminReply", IIf(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    '''     Gets the list of attachments for this reply.
    ''' </summary>
    Public ReadOnly Property Attachments As ObjectList
        Get
            ' Loaded once on first access and cached; attachments added later are not seen by this
            ' instance.
            If _attachments Is Nothing Then
                _attachments = SupportTicketAttachment.GetTicketReplyAttachments(UserId, TicketId, ReplyId)
            End If
            Return _attachments
        End Get
    End Property

    Protected Overrides Sub ValidateKeys()
        If TicketId <= 0 Then
            Throw New IndexOutOfRangeException("TicketId must be greater than zero.")
        End If

        If UserId <= 0 Then
            Throw New IndexOutOfRangeException("UserId must be greater than zero.")
        End If

        If ReplyId <= 0 Then
            Throw New IndexOutOfRangeException("ReplyId must be greater than zero.")
        End If
    End Sub

    Protected Overrides Function PreSave() As Boolean
        If MyBase.PreSave Then
            ' Only new rows are stamped, so updates keep the original time and name.
            If RowStatus = SolneZa.SDK.Objects.RowStatus.[New] Or RowStatus = SolneZa.SDK.Objects.RowStatus.NewModified Then
                ' Stored in UTC; the CreatedOn getter converts it back to local time.
                Me.CreatedOn = Now.ToUniversalTime()
                ' New rows saved here get an empty CreatedByName, which OwnerName returns when
                ' CreatedBy is 0.
                SetValue("CreatedByName", String.Empty)
            End If
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    '''     Gets list of replies for the specified user account and ticket ids.
    ''' </summary>
    ''' <param name="userId">The user account the ticket is assigned to.</param>
    ''' <param name="ticketId">The ticket's id.</param>
    ''' <returns>An <see cref="ObjectList" /> that contains <see cref="SupportTicketReply" /> instances.</returns>
    ''' <remarks>This does not include private notes.</remarks>
    Public Shared Function GetTicketReplies(userId As Integer, ticketId As Integer) As ObjectList
        Dim where As New WhereList()
        where.Add("UserId", userId)
        where.Add("TicketId", ticketId)
        ' Only rows with IsPrivateNote 0 are returned; together with GetTicketNotes, rows holding
        ' any other value appear in neither list.
        where.Add("IsPrivateNote", 0)
        Return New SupportTicketReply().GetObjectList(where)
    End Function

    ''' <summary>
    '''     Gets list of private notes for the specified user account and ticket ids.
    ''' </summary>
    ''' <param name="userId">The user account the ticket is assigned to.</param>
    ''' <param name="ticketId">The ticket's id.</param>
    ''' <returns>An <see cref="ObjectList" /> that contains <see cref="SupportTicketReply" /> instances.</returns>
    ''' <remarks>This only includes private notes.</remarks>
    Public Shared Function GetTicketNotes(userId As Integer, ticketId As Integer) As ObjectList
        Dim where As New WhereList()
        where.Add("UserId", userId)
        where.Add("TicketId", ticketId)
        where.Add("IsPrivateNote", 1)
        Return New SupportTicketReply().GetObjectList(where)
    End Function

    Protected Overrides Function PreDelete() As Boolean
        If MyBase.PreDelete Then
            ' Attachments, and through their PreDelete their files, are deleted before the reply
            ' row; nothing is removed if the base check refuses.
            Attachments.DeleteAll()
            Return True
        End If
        Return False
    End Function
End Class
End Namespace
