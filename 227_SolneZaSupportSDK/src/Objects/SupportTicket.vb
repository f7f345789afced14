Imports SolneZa.SDK
Imports SolneZa.SDK.Mail
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Scripting
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security
Imports SolneZa.Support.SDK.Resources.Objects
Imports System.Web
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database

Namespace Objects
Public Class SupportTicket
    Inherits ObjectBase

#Region " Constructors "

    Public Sub New()
        ' The composite key is UserId plus TicketId. Every load joins the ticket table to
        ' ModuleSupportCategories on both the owner UserId and SupportCategoryId, so a ticket
        ' whose category row is missing is not returned. Lists come back newest LastResponse
        ' first.
        KeyColumns = "UserId,TicketId".Split(","c)
        TableName = "ModuleSupportTickets"
        AdvancedSort.Add("LastResponse", OrderDirection.Descending)
        SelectTables.Add("ModuleSupportTickets")
        SelectTables.Add("ModuleSupportCategories")
        SelectColumns.Add("*")
        ' The category's Name column is exposed under the alias SupportCategoryName. PreSave
        ' strips this alias before writing and caches its value.
        SelectColumns.Add("Name", SqlFunction.None, "SupportCategoryName")
        SelectWhere.Add("ModuleSupportTickets.UserId", ColumnOperator.TableEqual, "ModuleSupportCategories.UserId")
        SelectWhere.Add("ModuleSupportCategories.SupportCategoryId", ColumnOperator.TableEqual, "ModuleSupportTickets.SupportCategoryId")
        ' Both keys start at -1 so that ValidateKeys rejects a bare instance until real keys are
        ' assigned.
        SetValue("UserId", -1)
        SetValue("TicketId", -1)
        UseApplicationDataField = False
    End Sub

    Public Sub New(ticketId As Integer)
        Me.New()
        ' The owning UserId comes from the session rather than from the caller, so this overload
        ' only finds tickets under the account that SetTicketUserId resolves.
        SetTicketUserId()
        SetValue("TicketId", ticketId)
        ' SetValue is used instead of the property setters, so a non-positive id is not rejected
        ' here but by ValidateKeys inside FindAndValidateKeys.
        FindAndValidateKeys()
    End Sub
    Public Sub New(userId As Integer, ticketId As Integer)
        Me.New()
        SetValue("UserId", userId)
        SetValue("TicketId", ticketId)

        FindAndValidateKeys()
    End Sub
    ''' <summary>
    ''' Runs the key range check first, then loads the row. A missing row becomes an exception
    ''' instead of an empty object, so a constructed keyed ticket is always backed by a found row.
    ''' </summary>
    Private Sub FindAndValidateKeys()

        ValidateKeys()
        If Not Find() Then
            Throw New System.Exception(Resources.Objects.SupportTicket.Message_NotFoundFormat(UserId, TicketId))
        End If
    End Sub
    Private Sub SetTicketUserId()

        ' Outside a web request, or when nobody is signed in, the ticket falls under the system
        ' user.
        Dim ticketUserId As Integer = SecurityManager.SystemUserId
        If Utility.IsWebEnvironment() Then
            If Session.IsAuthenticated Then
                Dim currentUser As User
                Dim selectedUserIsOwner As Boolean = False
                ' A selected user, when present, takes precedence over the signed-in user. The
                ' flag records which source was used because the two are resolved differently
                ' below.
                If User.GetSelectedUser() IsNot Nothing Then
                    selectedUserIsOwner = True
                    currentUser = User.GetSelectedUser()
                Else
                    currentUser = Session.GetCurrentUser()
                End If

                Dim currentOwnerId As Integer = currentUser.OwnerId

                ' Accounts owned directly by the system map to the system user. For a selected
                ' user its own OwnerId is used. For the signed-in user the owner is looked up
                ' through GetUserObjectOwner on the user's id.
                If currentOwnerId = SecurityManager.SystemUserId Then
                    ticketUserId = SecurityManager.SystemUserId
                ElseIf selectedUserIsOwner Then
                    ticketUserId = currentUser.OwnerId
                Else
                    ticketUserId = SecurityManager.GetUserObjectOwner(currentUser.UserId)
                End If
            End If
        End If
        SetValue("UserId", ticketUserId)
    End Sub

#End Region

#Region " Primary Key Fields "

    ''' <summary>
    ''' Called by FindAndValidateKeys before Find. Both keys must be strictly positive, which
    ''' rejects the -1 defaults set by the parameterless constructor.
    ''' </summary>
    Protected Overrides Sub ValidateKeys()

        If UserId <= 0 Then
            Throw New ArgumentOutOfRangeException("UserId")
        End If

        If TicketId <= 0 Then
            Throw New ArgumentOutOfRangeException("TicketId")
        End If
    End Sub

    Public Property UserId() As Integer
        Get
            Return GetIntegerValue("UserId")
        End Get
        Set(ByVal value As Integer)
            ' Zero and negative ids are rejected. GetSelectedSupportTicket assigns this property
            ' directly, so a resolved owner id of 0 throws there.
            If value <= 0 Then
                Throw New ArgumentOutOfRangeException("UserId")
            End If

            SetValue("UserId", value)
        End Set
    End Property

    Public Property TicketId() As Integer
        Get
            Return GetIntegerValue("TicketId")
        End Get
        Set(ByVal value As Integer)
            If value <= 0 Then
                Throw New ArgumentOutOfRangeException("TicketId")
            End If

            SetValue("TicketId", value)
        End Set
    End Property
#End Region

#Region " Properties "

    Public Property SupportCategoryId() As Integer
        Get
            Return GetIntegerValue("SupportCategoryId")
        End Get
        Set(ByVal value As Integer)
            ' Zero is rejected here, unlike OwnerId, which accepts 0.
            If value <= 0 Then
                Throw New ArgumentOutOfRangeException("value")
            End If

            SetValue("SupportCategoryId", value)
        End Set
    End Property

    Private _categoryName As String = Nothing
    Public ReadOnly Property SupportCategoryName() As String
        Get
            'This is a dynamically retrieved property. It must be read-only.
            If _categoryName Is Nothing Then
                _categoryName = GetStringValue("SupportCategoryName")
                If _categoryName Is Nothing Then _categoryName = String.Empty
            End If

            Return _categoryName
        End Get
    End Property

    Public ReadOnly Property Department() As String
        Get
            Return SupportCategoryName
        End Get
    End Property

    Private _ticketReplies As ObjectList
    Private _supportConfig As SupportConfig

    ''' <summary>
    ''' Outputs a formatted list of all replies in HTML.
    ''' </summary>
    Public ReadOnly Property HistoryHtml() As String
        Get
            ' LoadReplies fills both the reply list and the SupportConfig whose DisplayName feeds
            ' each reply's owner name. Both are cached for the object's lifetime, so replies saved
            ' after the first call do not appear.
            LoadReplies()
            If _ticketReplies Is Nothing OrElse _ticketReplies.Count = 0 Then Return String.Empty

            Dim sb As String = String.Empty
            For Each reply As SupportTicketReply In _ticketReplies
                ' The rule goes before every entry except the first, because the builder is still
                ' empty on the first pass. Three replies therefore yield two rules.
                If sb.Length > 0 Then sb &= "<hr style=""margin-top: 10px; margin-bottom: 10px""/>" & vbNewLine
                sb &= String.Format("[{0}] {1} replied:" & vbNewLine & "<div style=""margin-left: 15px"">{2}</div>", reply.CreatedOn, HttpUtility.HtmlEncode(reply.GetOwnerDisplayNameFromConfig(_supportConfig.DisplayName)), reply.Message)
            Next
            Return sb
        End Get
    End Property

    ''' <summary>
    ''' Outputs a formatted list of all replies in text.
    ''' </summary>
    Public ReadOnly Property HistoryText() As String
        Get
            LoadReplies()
            If _ticketReplies Is Nothing OrElse _ticketReplies.Count = 0 Then Return String.Empty

            Dim sb As String = String.Empty
            For Each reply As SupportTicketReply In _ticketReplies
                If sb.Length > 0 Then sb &= Environment.NewLine
                ' Each entry ends with a newline and a further newline is added before the next
                ' entry, so entries are separated by a blank line.
                sb &= String.Format("[{0}] {1} replied:{3}{2}{3}", reply.CreatedOn, reply.GetOwnerDisplayNameFromConfig(_supportConfig.DisplayName), reply.Message, Environment.NewLine)
            Next
            Return sb
        End Get
    End Property

    ''' <summary>
    ''' Lazy loader shared by the four history and last-reply properties. Each part is fetched only
    ''' while its field is still Nothing, using this ticket's UserId and TicketId.
    ''' </summary>
    Private Sub LoadReplies()
        If _ticketReplies Is Nothing Then _ticketReplies = SupportTicketReply.GetTicketReplies(UserId, TicketId)
        If _supportConfig Is Nothing Then _supportConfig = New SupportConfig(UserId)
    End Sub

    ''' <summary>
    ''' Outputs the last reply in formatted HTML.
    ''' </summary>
    Public ReadOnly Property LastReplyHtml() As String
        Get
            LoadReplies()
            If _ticketReplies Is Nothing OrElse _ticketReplies.Count = 0 Then Return String.Empty

            Dim sb As String = String.Empty
            For Each reply As SupportTicketReply In _ticketReplies
                If sb.Length > 0 Then sb &= "<hr style=""margin-top: 10px; margin-bottom: 10px""/>" & vbNewLine
                sb &= String.Format("[{0}] {1} replied:" & vbNewLine & "<div style=""margin-left: 15px"">{2}</div>", reply.CreatedOn, HttpUtility.HtmlEncode(reply.GetOwnerDisplayNameFromConfig(_supportConfig.DisplayName)), reply.Message)
                ' Leaving after the first pass limits the output to the first reply in the order
                ' GetTicketReplies returns. The separator branch above therefore never runs.
                Exit For
            Next
            Return sb
        End Get
    End Property

    ''' <summary>
    ''' Outputs the last reply in formatted text.
    ''' </summary>
    Public ReadOnly Property LastReplyText() As String
        Get
            LoadReplies()
            If _ticketReplies Is Nothing OrElse _ticketReplies.Count = 0 Then Return String.Empty

            Dim sb As String = String.Empty
            For Each reply As SupportTicketReply In _ticketReplies
                If sb.Length > 0 Then sb &= Environment.NewLine
                sb &= String.Format("[{0}] {1} replied:{3}{2}{3}", reply.CreatedOn, reply.GetOwnerDisplayNameFromConfig(_supportConfig.DisplayName), reply.Message, Environment.NewLine)
                ' As in LastReplyHtml, only the first reply of the loaded list is formatted, so no
                ' separator is ever added.
                Exit For
            Next
            Return sb
        End Get
    End Property

    Public Property AssignedUserId() As Integer
        Get
            Return GetIntegerValue("AssignedUserId")
        End Get
        Set(ByVal value As Integer)


            SetValue("AssignedUserId", value)
        End Set
    End Property

    Public Property OwnerId() As Integer
        Get
            Return GetIntegerValue("OwnerId")
        End Get
        Set(ByVal value As Integer)
            ' Zero is allowed here. GetSelectedSupportTicket treats an OwnerId of 0 as access
            ' denied, while GetSelectedAdminSupportTicket skips its owner checks for it.
            If value < 0 Then
                Throw New ArgumentOutOfRangeException("value")
            End If

            SetValue("OwnerId", value)
        End Set
    End Property

    Public Property OwnerName() As String
        Get
            ' When CreatedBy is set, the name is read live from the user record of OwnerId.
            ' Otherwise the stored OwnerName column is used. PreSave clears that column on new
            ' rows.
            If CreatedBy > 0 Then
                Return User.GetUserName(OwnerId)
            Else
                Return GetStringValue("OwnerName")
            End If
        End Get
        Set(ByVal value As String)
            SetValue("OwnerName", value)
        End Set
    End Property

    Public Property Source() As String
        Get
            Return GetStringValue("Source")
        End Get
        Set(ByVal value As String)
            ' Null is stored as an empty string. SendEmail compares Source and SourceId with
            ' String.Empty to decide whether service matching is needed.
            If value Is Nothing Then value = String.Empty

            SetValue("Source", value)
        End Set
    End Property

    Public Property SourceId() As String
        Get
            Return GetStringValue("SourceId")
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty

            SetValue("SourceId", value)
        End Set
    End Property

    Public Property Subject() As String
        Get
            Return GetStringValue("Subject")
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty

            SetValue("Subject", value)
        End Set
    End Property

    Public Property Priority() As SupportTicketPriority
        Get
            ' The second argument 1 is the fallback passed to GetIntegerValue, and the integer is
            ' cast straight to the enum without a range check.
            Return CType(GetIntegerValue("Priority", 1), SupportTicketPriority)
        End Get
        Set(ByVal value As SupportTicketPriority)
            SetValue("Priority", CInt(value))
        End Set
    End Property

    Public Property Status() As SupportTicketStatus
        Get
            ' Same pattern as Priority: the fallback argument is 1 and the stored integer is cast
            ' directly to SupportTicketStatus.
            Return CType(GetIntegerValue("Status", 1), SupportTicketStatus)
        End Get
        Set(ByVal value As SupportTicketStatus)
            SetValue("Status", CInt(value))
        End Set
    End Property

    Public Property CreatedOn() As Date
        Get
            ' The stored value is treated as UTC and converted to the current time zone. A
            ' year-1900 value is returned unconverted.
            Dim utcDate As Date = GetDateTimeValue("CreatedOn")
            If utcDate.Year = 1900 Then Return utcDate
            Return Dates.UniversalTimeToCurrentTimeZone(DateTime.SpecifyKind(utcDate, DateTimeKind.Utc))
        End Get
        Set(ByVal value As Date)


            ' The value is stored unconverted, while the getter assumes it is UTC. PreSave assigns
            ' Now.ToUniversalTime for new rows.
            SetValue("CreatedOn", value)
        End Set
    End Property

    Public Property CreatedBy() As Integer
        Get


            Return GetIntegerValue("CreatedBy")
        End Get
        Set(ByVal value As Integer)


            SetValue("CreatedBy", value)
        End Set
    End Property

    ''' <summary>
    ''' Returns the last response. NOTE: Calling this BEFORE the ticket is saved will return the original value of this field. If you need the actual response date, call Save(), then use GetDateTimeValue("LastResponse") to get the refreshed date.
    ''' </summary>
    Public Property LastResponse() As Date
        Get


            ' Returned exactly as stored, without the time zone conversion that CreatedOn applies.
            Return GetDateTimeValue("LastResponse")
        End Get
        Set(ByVal value As Date)


            SetValue("LastResponse", value)
        End Set
    End Property

    Public ReadOnly Property UniqueId() As String
        Get
            Return GetStringValue("UniqueId")
        End Get
    End Property

#End Region

#Region " Accessors "

    ''' <summary>
    ''' Runs before each save once the base check passes. It removes the joined alias column, makes
    ''' sure a UniqueId exists, and stamps creation fields on new rows. Returning False from the
    ''' base check aborts the save.
    ''' </summary>
    Protected Overrides Function PreSave() As Boolean
        If Not MyBase.PreSave() Then Return False

        ' SupportCategoryName comes from the joined category table. It is therefore taken out of
        ' ObjectData before the row is written to TableName, and its value is kept in
        ' _categoryName so the property still returns it.
        If ObjectData.Columns.Contains("SupportCategoryName") Then
            _categoryName = GetStringValue("SupportCategoryName")
            ObjectData.Columns.Remove("SupportCategoryName")
        End If

        ' An id of 8 random characters, upper-cased, is created only while the field is empty, so
        ' existing tickets keep the id they already have.
        If String.IsNullOrEmpty(UniqueId) Then SetValue("UniqueId", SolneZa.SDK.Misc.Random.RandomString(8, True, True).ToUpper())
        ' Creation fields are stamped only for New or NewModified rows. Both dates get the same
        ' UTC moment, and CreatedBy is the signed-in user on the web or the system user otherwise.
        If Me.RowStatus = RowStatus.[New] Or Me.RowStatus = RowStatus.NewModified Then
            CreatedOn = Now.ToUniversalTime
            LastResponse = Now.ToUniversalTime
            If Utility.IsWebEnvironment() Then
                CreatedBy = Session.GetCurrentUser.UserId
            Else
                CreatedBy = SecurityManager.SystemUserId
            End If
            SetValue("OwnerName", String.Empty)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Filters on the ticket's OwnerId column, not its UserId key. A userId of 0 in an
    ''' authenticated web request is replaced by the selected or current user: a sub-user resolves
    ''' to SubUserOwnerId, anyone else to their own UserId.
    ''' </summary>
    Public Shared Function GetUserSupportTickets(userId As Integer, status As Integer()) As ObjectList
        If userId = 0 AndAlso Utility.IsWebEnvironment() AndAlso Session.IsAuthenticated Then
            Dim currentUser As User
            If User.GetSelectedUser() IsNot Nothing Then
                currentUser = User.GetSelectedUser()
            Else
                currentUser = Session.GetCurrentUser()
            End If

            If currentUser.IsSubUser Then
                userId = currentUser.SubUserOwnerId
            Else
                userId = currentUser.UserId
            End If
        End If

        Dim where As New WhereList()
        where.Add("OwnerId", userId)
        ' A Nothing status array applies no status filter, so every status is returned.
        If status IsNot Nothing Then where.Add("Status", ColumnOperator.In, status)

        Return New SupportTicket().GetObjectList(where)
    End Function

    Public Shared Function GetUserSupportTickets() As ObjectList
        ' Resolves the owner from the session and returns tickets of any status.
        Return GetUserSupportTickets(0, Nothing)
    End Function

    ''' <summary>
    ''' Returns all of the support tickets owned by the current session's ownerId and the specified user.
    ''' </summary>
    ''' <param name="userId">A valid user's userId or None/null to obtain all available tickets.</param>
    ''' <param name="status">A list of status IDs (see SupportTicketStatus enumeration) or null to get all statuses.</param>
    Public Shared Function GetSupportTickets(userId As Integer, status As Integer(), assignedToUserId As Integer) As ObjectList
        Dim categoryList As Integer() = Nothing

        ' A userId of 0 resolves the account exactly as SetTicketUserId does. It stays the system
        ' user when no authenticated web session exists.
        If userId = 0 Then
            userId = SecurityManager.SystemUserId
            If Utility.IsWebEnvironment() AndAlso Session.IsAuthenticated() Then
                Dim selectedUserIsOwner As Boolean = False
                Dim currentUser As User
                If User.GetSelectedUser() IsNot Nothing Then
                    selectedUserIsOwner = True
                    currentUser = User.GetSelectedUser()
                Else
                    currentUser = Session.GetCurrentUser()
                End If

                Dim currentOwnerId As Integer = currentUser.OwnerId
                If currentOwnerId = SecurityManager.SystemUserId Then
                    userId = SecurityManager.SystemUserId
                ElseIf selectedUserIsOwner Then
                    userId = currentUser.OwnerId
                Else
                    userId = SecurityManager.GetUserObjectOwner(currentUser.UserId)
                End If
            End If
        End If

        ' For a SubAdmin, only categories owned by their OwnerId count. A category is included
        ' when its SubAdmins list holds "-2" anywhere or the SubAdmin's id as text. For example,
        ' with SubAdmin 15 and categories 4 ("-2"), 5 ("12","15") and 6 (empty), categoryList
        ' becomes {4, 5}.
        If Utility.IsWebEnvironment() AndAlso Session.IsAuthenticated AndAlso Session.GetCurrentUser.UserType = UserType.SubAdmin Then
            'This is a SubAdmin, only select the tickets for those support categories they are assigned to

            For Each category As SupportCategory In SupportCategory.GetCategories(Session.GetCurrentUser.OwnerId)
                If category.SubAdmins.Length > 0 Then
                    If Array.IndexOf(category.SubAdmins, "-2") <> -1 OrElse Array.IndexOf(category.SubAdmins, CStr(Session.GetCurrentUser().UserId)) <> -1 Then
                        If categoryList Is Nothing Then
                            ReDim categoryList(0)
                            categoryList(0) = category.SupportCategoryId
                        Else
                            ' Grows the array by one element and writes the new id into the last
                            ' slot.
                            ReDim Preserve categoryList(categoryList.Length)
                            categoryList(categoryList.Length - 1) = category.SupportCategoryId
                        End If
                    End If
                End If
            Next
            If categoryList Is Nothing Then
                'no support categories match, use -1 so the following query gives no results to this subadmin
                'This prevents support categories with no subadmins from showing up, leaving the ability for master admins
                'to ensure only specified subadmins have access to specified support categories
                categoryList = New Integer(0) {}
                categoryList(0) = -1
            End If
        End If

        ' The system admin id is folded into the system user id, so both see the tickets stored
        ' under the system account.
        If userId = SecurityManager.SystemAdminUserId Then userId = SecurityManager.SystemUserId

        Dim where As WhereList = New WhereList()
        ' Filters on the category table's UserId rather than the ticket's. The constructor's join
        ' requires both to match, so either column selects the same rows.
        where.Add("ModuleSupportCategories.UserId", userId)
        If status IsNot Nothing Then where.Add("Status", ColumnOperator.In, status)
        If categoryList IsNot Nothing Then where.Add("ModuleSupportTickets.SupportCategoryId", ColumnOperator.In, categoryList)
        ' An assignedToUserId of 0 or less adds no assignment filter.
        If assignedToUserId > 0 Then
            where.Add("AssignedUserId", assignedToUserId)
        End If
        Return New SupportTicket().GetObjectList(where)
    End Function

    Public Shared Function GetSupportTickets(userId As Integer, status As Integer()) As ObjectList
        ' Delegates with assignedToUserId 0, so the assignment filter is not applied.
        Return GetSupportTickets(userId, status, 0)
    End Function

    Public Shared Function GetSupportTickets(status As Integer(), assignedToUserId As Integer) As ObjectList
        ' Passes userId 0, so the account is resolved from the session as in the main overload.
        Return GetSupportTickets(0, status, assignedToUserId)
    End Function

    Public Shared Function GetSupportTickets(status As Integer()) As ObjectList
        Return GetSupportTickets(0, status)
    End Function

    Public Shared Function GetSupportTickets() As ObjectList
        Return GetSupportTickets(0, Nothing)
    End Function

    ''' <summary>
    ''' Deletes the ticket's replies and notes before the ticket row itself, as long as the base
    ''' check passes. The same UserId and TicketId keys used to load the ticket select them.
    ''' </summary>
    Protected Overrides Function PreDelete() As Boolean
        If Not MyBase.PreDelete() Then Return False

        SupportTicketReply.GetTicketReplies(UserId, TicketId).DeleteAll()
        SupportTicketReply.GetTicketNotes(UserId, TicketId).DeleteAll()

        Return True
    End Function

    Public Shared Function GetSelectedSupportTicket() As SupportTicket
        ' The result is cached in the per-page-load variables under "CurrentSupportTicket".
        ' GetSelectedAdminSupportTicket uses the same key, so whichever runs first in a page load
        ' supplies the ticket for both.
        Dim pageVars As Hashtable = Utility.PageLoadVariables
        If pageVars("CurrentSupportTicket") Is Nothing Then

            Dim requestedTicket As String = HttpContext.Current.Request.QueryString("Ticket")
            ' A missing or non-numeric Ticket query value returns Nothing rather than throwing.
            If requestedTicket Is Nothing OrElse IsNumeric(requestedTicket) = False Then
                Return Nothing
            End If

            Dim ticket As New SupportTicket()
            ' The key owner comes from the session. A query string can only name a TicketId within
            ' that account, and a resolved owner id of 0 or less makes the setter throw.
            ticket.UserId = GetTicketUserIdForCurrentUser()
            ticket.TicketId = CInt(requestedTicket)

            If Not ticket.Find() Then
                Return Nothing
            End If

            ' Tickets without an owning user are refused in this user-facing path.
            If ticket.OwnerId = 0 Then
                Throw New SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
            End If

            If Session.GetCurrentUser.IsSubUser Then
                ' A sub-user may open a ticket only when the ticket's OwnerId is either their own
                ' UserId or their SubUserOwnerId.
                If Not (Session.GetCurrentUser.UserId = ticket.OwnerId) And Not (Session.GetCurrentUser.SubUserOwnerId = ticket.OwnerId) Then
                    Throw New SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
                End If
            Else
                ' Other users defer the check to CanRead on the ticket owner's User object.
                Dim ticketOwner As New User(ticket.OwnerId)
                ticketOwner.CanRead()
            End If

            pageVars("CurrentSupportTicket") = ticket
            Return DirectCast(pageVars("CurrentSupportTicket"), SupportTicket)
        Else
            Return DirectCast(pageVars("CurrentSupportTicket"), SupportTicket)
        End If
    End Function

    Public Shared Function GetSelectedAdminSupportTicket() As SupportTicket
        Dim pageVars As Hashtable = Utility.PageLoadVariables
        If pageVars("CurrentSupportTicket") Is Nothing Then

            Dim requestedTicket As String = HttpContext.Current.Request.QueryString("Ticket")
            If requestedTicket Is Nothing OrElse IsNumeric(requestedTicket) = False Then
                Return Nothing
            End If

            Dim ticket As New SupportTicket()
            ' Unlike the user-facing lookup, the account key comes from
            ' GetTicketOwnerIdForCurrentUser.
            ticket.UserId = GetTicketOwnerIdForCurrentUser()
            ticket.TicketId = CInt(requestedTicket)

            If Not ticket.Find() Then
                Return Nothing
            End If

            ' Tickets with OwnerId 0 skip every owner check here and are returned. For other users
            ' CanRead is called only when the owner's record is found.
            If ticket.OwnerId <> 0 Then
                If Session.GetCurrentUser.IsSubUser Then
                    If Not (Session.GetCurrentUser.UserId = ticket.OwnerId) And Not (Session.GetCurrentUser.SubUserOwnerId = ticket.OwnerId) Then
                        Throw New SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
                    End If
                Else
                    Dim ticketOwner As New User()
                    ticketOwner.UserId = ticket.OwnerId

                    If ticketOwner.Find() Then
                        ticketOwner.CanRead()
                    End If
                End If
            End If

            pageVars("CurrentSupportTicket") = ticket
            Return DirectCast(pageVars("CurrentSupportTicket"), SupportTicket)
        Else
            Return DirectCast(pageVars("CurrentSupportTicket"), SupportTicket)
        End If
    End Function

    ''' <summary>
    ''' Resolves which account's tickets the current admin-side user works under. A sub-user maps to
    ''' their owner's UserId, a SubAdmin to its OwnerId, and anyone else to their own UserId.
    ''' </summary>
    Public Shared Function GetTicketOwnerIdForCurrentUser() As Integer
        Dim ticketOwnerId As Integer
        If Session.GetCurrentUser.IsSubUser Then
            ' The owner record is loaded with the global security check turned off. The Finally
            ' block restores the previous flag even if loading throws.
            Dim oldVal As Boolean = ObjectBase.GlobalSkipSecurityCheck
            ObjectBase.GlobalSkipSecurityCheck = True
            Try
                Dim owner As New User(Session.GetCurrentUser.SubUserOwnerId)
                ticketOwnerId = owner.UserId
            Finally
                ObjectBase.GlobalSkipSecurityCheck = oldVal
            End Try
        ElseIf Session.GetCurrentUser.UserType = UserType.SubAdmin Then
            ticketOwnerId = Session.GetCurrentUser.OwnerId
        Else
            ticketOwnerId = Session.GetCurrentUser.UserId
        End If
        ' The system admin is folded into the system user. Any higher id whose role from
        ' GetUserRole is 1 is also mapped to the system user.
        If ticketOwnerId = SecurityManager.SystemAdminUserId Then ticketOwnerId = SecurityManager.SystemUserId
        If ticketOwnerId > SecurityManager.SystemAdminUserId AndAlso SolneZa.SDK.Security.SecurityManager.GetUserRole(ticketOwnerId) = 1 Then ticketOwnerId = SecurityManager.SystemUserId
        Return ticketOwnerId
    End Function

    ''' <summary>
    ''' User-side counterpart. It resolves the account through GetUserObjectOwner, applied to the
    ''' OwnerId of either the sub-user's owner or the current user. The system admin again maps to
    ''' the system user.
    ''' </summary>
    Public Shared Function GetTicketUserIdForCurrentUser() As Integer
        Dim ticketUserId As Integer
        If Session.GetCurrentUser.IsSubUser Then
            Dim oldVal As Boolean = ObjectBase.GlobalSkipSecurityCheck
            ObjectBase.GlobalSkipSecurityCheck = True
            Try
                Dim owner As New User(Session.GetCurrentUser.SubUserOwnerId)
                ticketUserId = SecurityManager.GetUserObjectOwner(owner.OwnerId)
            Finally
                ObjectBase.GlobalSkipSecurityCheck = oldVal
            End Try
        Else
            ticketUserId = SecurityManager.GetUserObjectOwner(Session.GetCurrentUser.OwnerId)
        End If
        If ticketUserId = SecurityManager.SystemAdminUserId Then ticketUserId = SecurityManager.SystemUserId
        Return ticketUserId
    End Function

#End Region

#Region " Email Notifications "

    ''' <summary>
    ''' Sends one of the SupportNotifications templates, chosen by emailId for this ticket's UserId.
    ''' Ids 1, 3 and 7 (new ticket admin, reply admin, assigned) go to staff. All other ids go to
    ''' the ticket owner and the users who opted in.
    ''' </summary>
    Private Sub SendEmail(emailId As Integer)
        Dim oldVal As Boolean = ObjectBase.GlobalSkipSecurityCheck
        Try
            ' The security check is skipped for all lookups in this method. The outer Finally
            ' restores the caller's value, including after the early Return when the template is
            ' invalid.
            ObjectBase.GlobalSkipSecurityCheck = True

            Dim sendToGroup As Boolean = False
            If emailId = 1 OrElse emailId = 3 OrElse emailId = 7 Then sendToGroup = True

            Dim owner As User
            If OwnerId > 0 Then
                ' When the ticket has no OwnerId, an empty User stands in as owner, so the script
                ' context below still receives two objects.
                owner = New User(OwnerId)
            Else
                owner = New User()
            End If

            Dim template As New CustomMailTemplate("SupportNotifications", emailId, UserId)

            ' The template script is evaluated with this ticket and its owner as the available
            ' objects.
            Dim su As New ScriptUtility(New ObjectList(New ObjectBase() {Me, owner}))
            Dim notificationTemplate As MailTemplate = template.Template

            'Exclude iron admins from all admin emails, but not including admin emails to the user that created the ticket
            If Me.UserId <> SecurityManager.SystemUserId Then
                If notificationTemplate.ToRoles.Contains(1) Then
                    notificationTemplate.ToRoles.Remove(1)
                End If
                If notificationTemplate.CcRoles.Contains(1) Then
                    notificationTemplate.CcRoles.Remove(1)
                End If
                If notificationTemplate.BccRoles.Contains(1) Then
                    notificationTemplate.BccRoles.Remove(1)
                End If
            End If

            If Not notificationTemplate.IsValid() Then Return
            Dim company As New CompanyInfo(template.UserId)
            ' The third argument is True when the owner belongs directly to the system user or the
            ' system admin.
            Dim message As MailMessage = su.ProcessDynamicMailTemplate(company, notificationTemplate, owner.OwnerId = SecurityManager.SystemUserId Or owner.OwnerId = SecurityManager.SystemAdminUserId)


            Dim config As New MailConfig(OwnerId)
            If sendToGroup Then
                If emailId = 7 Then
                    ' An assignment notice goes only to the assigned user. With no assignee, the
                    ' message is sent without any added recipient.
                    If AssignedUserId > 0 Then
                        message.AddTo(New User(AssignedUserId))
                    End If
                Else
                    Dim sent As Boolean = False

                    Dim category As New SupportCategory(UserId, SupportCategoryId)
                    Dim allowAllSubAdmins As Boolean = False
                    Dim subadminArray As String() = category.SubAdmins
                    ' Unlike GetSupportTickets, which searches the whole array, only the first
                    ' SubAdmins entry is checked for "-2" here. Otherwise each sub-admin is
                    ' matched by the text form of their UserId.
                    If subadminArray.Length > 0 AndAlso subadminArray(0) = "-2" Then
                        allowAllSubAdmins = True
                    End If

                    Dim subadminRoleList As New System.Collections.Generic.List(Of Integer)
                    ' Collects every role of this account flagged as a sub-admin role, then checks
                    ' each user holding any of them against the category's list.
                    For Each subadminRole As Role In SolneZa.SDK.Objects.Role.GetRoles(UserId)
                        If subadminRole.IsSubAdminRole Then subadminRoleList.Add(subadminRole.RoleId)
                    Next
                    If subadminRoleList.Count > 0 Then
                        For Each sAdmin As User In SolneZa.SDK.Objects.User.GetUsersByRole(subadminRoleList.ToArray())
                            If allowAllSubAdmins OrElse Array.IndexOf(subadminArray, CStr(sAdmin.UserId)) <> -1 Then
                                message.AddTo(sAdmin)
                                sent = True
                            End If
                        Next
                    End If

                    ' When no sub-admin matched, the notice falls back to the account user, except
                    ' for tickets under the system user.
                    If Not sent AndAlso UserId <> SecurityManager.SystemUserId Then
                        'no subadmins could be contacted, send message to original ticket owner
                        message.AddTo(New User(UserId))
                    End If
                End If
            Else
                message.AddTo(owner)
                ' Besides the owner, each user returned by GetAllUsers for the owner can opt in
                ' through the "NotifiyOnNewTicket" module setting, read with False as its
                ' fallback.
                For Each notifyUser As User In User.GetAllUsers(owner.UserId, False)
                    If CBool(notifyUser.GetModuleSettings("SupportNotifications").GetValue("NotifiyOnNewTicket", False)) Then
                        Dim supportTicketPassesCheck As Boolean = False
                        ' A ticket with no Source and no SourceId reaches every opted-in user.
                        ' Otherwise a user needs a service whose UniqueId equals Source|SourceId.
                        ' For example, Source "Hosting" with SourceId "42" must match
                        ' "Hosting|42".
                        If Source = String.Empty And SourceId = String.Empty Then
                            supportTicketPassesCheck = True
                        Else
                            For Each serviceInfo As UserServiceInfo In notifyUser.GetServices
                                If serviceInfo.UniqueId = String.Format("{0}|{1}", Source, SourceId) Then
                                    supportTicketPassesCheck = True
                                    Exit For
                                End If
                            Next
                        End If
                        If supportTicketPassesCheck Then message.AddTo(notifyUser)
                    End If
                Next
            End If

            Try
                ' Errors from Send are caught and discarded, so the public notification methods
                ' return normally even when delivery fails.
                message.Send(config)
            Catch

            End Try
        Finally
            ObjectBase.GlobalSkipSecurityCheck = oldVal
        End Try
    End Sub

    Public Sub SendNewTicketAdminNotificationEmail()
        ' Template id 1 is sent to the staff group.
        SendEmail(1)
    End Sub

    Public Sub SendNewTicketUserNotificationEmail()
        ' Template id 2 goes to the owner and opted-in users.
        SendEmail(2)
    End Sub

    Public Sub SendNewTicketReplyAdminNotificationEmail()
        ' Template id 3 is sent to the staff group.
        SendEmail(3)
    End Sub

    Public Sub SendNewTicketReplyUserNotificationEmail()
        ' Template id 4 goes to the owner and opted-in users.
        SendEmail(4)
    End Sub

    Public Sub SendNewTicketByAdminUserNotificationEmail()
        ' Template id 5 goes to the owner and opted-in users.
        SendEmail(5)
    End Sub

    Public Sub SendNewTicketReplyByAdminUserNotificationEmail()
        ' Template id 6 goes to the owner and opted-in users.
        SendEmail(6)
    End Sub

    Public Sub SendTicketAssignedNotificationEmail()
        ' Template id 7 reaches only AssignedUserId, and only when it is positive.
        SendEmail(7)
    End Sub

#End Region

End Class
End Namespace
