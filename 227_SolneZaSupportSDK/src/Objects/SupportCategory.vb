' Represents a support ticket category stored in the SupportCategory table, keyed by the owning
' account's UserId together with SupportCategoryId. The parameterless constructor picks the owning
' account from the web session, using the selected user when administrating and otherwise the
' current user, and falls back to the system user. The id-taking constructors build on it and then
' load the row, throwing when a key is not positive or no row matches. GetCategories repeats the
' same owner resolution to list an account's categories, and PreDelete refuses to delete a
' category that tickets still reference.
Imports SolneZa.SDK.Objects
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK

Namespace Objects
    Public Class SupportCategory
        Inherits ObjectBase

        Public Sub New()
            TableName = "SupportCategory"
            KeyColumns = "UserId,SupportCategoryId".Split(","c)
            ' -1 is rejected by ValidateKeys, so a category built this way has no loadable key
            ' until an id is set; SetValue also bypasses the property setter's range check.
            SetValue("SupportCategoryId", -1)
            DefaultSortColumn = "Name"
            UseApplicationDataField = True

            ' Generate a default ownerid for inserting
            Dim ownerId As Integer = SolneZa.SDK.Security.SecurityManager.SystemUserId
            ' Outside a web request, or with no signed-in user, the owner stays SystemUserId.
            If SolneZa.SDK.Utility.IsWebEnvironment AndAlso SolneZa.SDK.Session.IsAuthenticated Then
                Dim userViewing As SolneZa.SDK.Objects.User
                Dim isAdministrating As Boolean = False
                ' A selected user means an administrator is acting on another account, and that
                ' account decides the owner.
                If SolneZa.SDK.Objects.User.GetSelectedUser IsNot Nothing Then
                    isAdministrating = True
                    userViewing = SolneZa.SDK.Objects.User.GetSelectedUser
                Else
                    userViewing = SolneZa.SDK.Session.GetCurrentUser
                End If

                ' Users owned by the system user map to the system account; otherwise an
                ' administrator takes the selected user's OwnerId directly, while a normal user's
                ' owner comes from GetUserObjectOwner.
                Select Case userViewing.OwnerId
                    Case SolneZa.SDK.Security.SecurityManager.SystemUserId
                        ownerId = SolneZa.SDK.Security.SecurityManager.SystemUserId
                    Case Else
                        If isAdministrating Then
                            ownerId = userViewing.OwnerId
                        Else
                            ownerId = SolneZa.SDK.Security.SecurityManager.GetUserObjectOwner(userViewing.UserId)
                        End If
                End Select
            End If

            SetValue("UserId", ownerId)

            RowStatus = RowStatus.[New]
        End Sub

        Public Sub New(supportCategoryId As Integer)
            ' Me.New resolves the owner from the session first, so the lookup only finds a
            ' category belonging to that owner.
            Me.New()
            SetValue("SupportCategoryId", supportCategoryId)
            LoadCategory()
        End Sub

        Public Sub New(userId As Integer, supportCategoryId As Integer)
            Me.New()
            ' The system admin's categories are stored under the system user, so that id is
            ' swapped before the lookup.
            If userId = SolneZa.SDK.Security.SecurityManager.SystemAdminUserId Then userId = SolneZa.SDK.Security.SecurityManager.SystemUserId
            SetValue("SupportCategoryId", supportCategoryId)
            ' Written through SetValue, so a non-positive userId is not rejected here but later by
            ' ValidateKeys inside LoadCategory.
            SetValue("UserId", userId)
            LoadCategory()
        End Sub

        Private Sub LoadCategory()
            ' Both keys must be positive before Find runs; a missing row throws with the user and
            ' category ids in the message.
            ValidateKeys()
            If Not Find() Then
                Throw New Exception(Resources.Objects.SupportCategory.Message_NotFoundFormat(UserId, SupportCategoryId))
            End If
        End Sub

        Protected Overrides Sub ValidateKeys()
            If UserId <= 0 Then
                Throw New ArgumentOutOfRangeException("UserId")
            End If
            If SupportCategoryId <= 0 Then
                Throw New ArgumentOutOfRangeException("SupportCategoryId")
            End If
        End Sub

        ''' <summary>
        ''' Defines the User that owns the category
        ''' </summary>
        Public Property UserId As Integer
            Get
                Return GetIntegerValue("UserId")
            End Get
            Set(value As Integer)
                If value <= 0 Then
                    Throw New ArgumentOutOfRangeException("UserId")
                Else
                    SetValue("UserId", value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The support category id
        ''' </summary>
        Public Property SupportCategoryId As Integer
            Get
                Return GetIntegerValue("SupportCategoryId")
            End Get
            Set(value As Integer)
                If value <= 0 Then
                    Throw New ArgumentOutOfRangeException("SupportCategoryId")
                Else
                    SetValue("SupportCategoryId", value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The name of the support category
        ''' </summary>
        Public Property Name As String
            Get
                Return GetStringValue("Name")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("Name", value)
            End Set
        End Property

        ''' <summary>
        ''' Sub-admins that can view this category
        ''' </summary>
        Public Property SubAdmins As String()
            Get
                ' All values sit comma-joined in one column; an empty column yields a one-element
                ' array holding an empty string.
                Return GetStringValue("SubAdmins").Split(","c)
            End Get
            Set(value As String())
                ' String.Join throws ArgumentNullException when given a Nothing array.
                SetValue("SubAdmins", String.Join(",", value))
            End Set
        End Property

        ''' <summary>
        ''' Gets a list of categories by user's owner id
        ''' </summary>
        Public Shared Function GetCategories(userId As Integer) As ObjectList
            ' 0 means "resolve the owner from the session", following the same rules as the
            ' parameterless constructor.
            If userId = 0 Then
                userId = SolneZa.SDK.Security.SecurityManager.SystemUserId
                If Utility.IsWebEnvironment AndAlso Session.IsAuthenticated Then
                    Dim userViewing As SolneZa.SDK.Objects.User
                    Dim isAdministrating As Boolean = False
                    If SolneZa.SDK.Objects.User.GetSelectedUser IsNot Nothing Then
                        isAdministrating = True
                        userViewing = SolneZa.SDK.Objects.User.GetSelectedUser
                    Else
                        userViewing = Session.GetCurrentUser
                    End If

                    Select Case userViewing.OwnerId
                        Case SolneZa.SDK.Security.SecurityManager.SystemUserId
                            userId = SolneZa.SDK.Security.SecurityManager.SystemUserId
                        Case Else
                            If isAdministrating Then
                                userId = userViewing.OwnerId
                            Else
                                userId = SolneZa.SDK.Security.SecurityManager.GetUserObjectOwner(userViewing.UserId)
                            End If
                    End Select
                End If
            Else
                ' An explicit system admin id is mapped to the system user, as in the two-key
                ' constructor.
                If userId = SolneZa.SDK.Security.SecurityManager.SystemAdminUserId Then userId = SolneZa.SDK.Security.SecurityManager.SystemUserId
            End If

            Dim list As New WhereList
            list.Add("UserId", userId)
            ' A new instance is used only to run the query, which matches the resolved owner id
            ' exactly.
            Return New SupportCategory().GetObjectList(list)
        End Function

        Public Shared Function GetCategories() As ObjectList
            ' Same as passing 0, so the owner comes from the session or defaults to the system
            ' user.
            Return GetCategories(0)
        End Function

        Protected Overrides Function PreDelete() As Boolean
            ' If the base check vetoes the delete, False is returned without querying tickets.
            If MyBase.PreDelete Then
                ' Counts tickets that use this owner and category; any count above zero aborts the
                ' delete by throwing an exception that names the category, rather than by
                ' returning False.
                If CInt(GetDatabaseManager().Execute(String.Format("SELECT COUNT(*) FROM Ticket WHERE UserId = {0} AND SupportCategoryId = {1}", UserId, SupportCategoryId)).Rows(0)(0)) > 0 Then
                    Throw New Exception(Resources.Objects.SupportCategory.Message_CantDeleteFormat(Name))
                End If

                Return True
            Else
                Return False
            End If
        End Function
    End Class
End Namespace
