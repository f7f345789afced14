Imports SolneZa.SDK.Security

Namespace Objects
#Region "Role"

    ''' <summary>
    ''' Represents a User Role within SolneZa
    ''' <code>Dim x As New SolneZa.SDK.Objects.Role(1)</code>
    ''' </summary>
    Public Class Role
        Inherits ObjectBase

        ''' <summary>
        ''' Creates a New <see cref="Role" />
        ''' </summary>
        Public Sub New()
            EnableCacheForObjectList = False
            TableName = Resources.Objects.Role.ClassName
            KeyColumns = Resources.Objects.Role.Column_RoleId.Split()
            SetValue(Resources.Objects.Role.Column_RoleId, -1)
            DefaultSortColumn = Resources.Objects.Role.Column_Name
            RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Creates a New <see cref="Role"/> and Loads an existing Role based on Role ID
        ''' </summary>
        ''' <param name="roleId">ID of the Role in SolneZa</param>
        Public Sub New(roleId As Integer)
            Me.New()
            SetValue(Resources.Objects.Role.Column_RoleId, roleId)
            ValidateKeys() 'Will throw an Argument exception if the key der values haven't been specified

            ' Find where clause will be based on keys.
            If Not Find() Then Throw New Exception(Resources.Objects.Role.Message_NotFoundFormat(Me.RoleId))
        End Sub

        ''' <summary>
        ''' Represents the Role ID
        ''' </summary>
        ''' <remarks>Required</remarks>
        Public Property RoleId As Integer
            Get
                Return GetIntegerValue(Resources.Objects.Role.Column_RoleId, -1)
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException(GetResourceString("Objects.Role.RoleId"))
                End If
                SetValue(Resources.Objects.Role.Column_RoleId, value)
            End Set
        End Property

        ''' <summary>
        ''' Represents the Role Name
        ''' </summary>
        ''' <remarks>Required</remarks>
        Public Property Name As String
            Get
                Return GetStringValue(Resources.Objects.Role.Column_Name)
            End Get
            Set(ByVal value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException(GetResourceString("Objects.Role.Name"))
                End If
                SetValue(Resources.Objects.Role.Column_Name, value)
            End Set
        End Property

        ''' <summary>
        ''' Represents whether or not this Role is Enabled
        ''' </summary>
        Public Property Enabled As Boolean
            Get
                Return GetIntegerValue(Resources.Objects.Role.Column_Enabled).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                If IsNothing(value) Then
                    Throw New ArgumentNullException(GetResourceString("Objects.Role.Enabled"))
                End If
                SetValue(Resources.Objects.Role.Column_Enabled, IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Represents the Type of Role
        ''' </summary>
        Public Property RoleType As RoleType
            Get
                If Not GetStringValue(Resources.Objects.Role.Column_RoleType).Equals(String.Empty) Then
                    Return [Enum].Parse(GetType(RoleType), GetStringValue(Resources.Objects.Role.Column_RoleType))
                Else
                    If GetIntegerValue(Resources.Objects.Role.Column_IsSubAdminRole, 0).Equals(1) Then
                        Return Objects.RoleType.SubAdmin
                    Else
                        Return Objects.RoleType.User
                    End If
                End If
            End Get
            Set(ByVal value As RoleType)
                If IsNothing(value) Then
                    Throw New ArgumentNullException(GetResourceString("Objects.Role.RoleType"))
                End If
                SetValue(Resources.Objects.Role.Column_RoleType, CInt(value))
            End Set
        End Property

        ''' <summary>
        ''' OwnerId
        ''' </summary>
        Public Property OwnerId As Integer
            Get
                Return GetIntegerValue(Resources.Objects.Role.Column_OwnerId)
            End Get
            Set(ByVal value As Integer)
                If value < 1 Then
                    Throw New ArgumentOutOfRangeException("value can Not be less than one.")
                End If
                SetValue(Resources.Objects.Role.Column_OwnerId, value)
            End Set
        End Property

        ''' <summary>
        ''' The Amount of Themes this Reseller has Access to.
        ''' </summary>
        Public Property ResellerThemeLimit As Integer
            Get
                Return GetIntegerValue(Resources.Objects.Role.Column_ResellerThemeLimit, 1)
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then
                    Throw New ArgumentOutOfRangeException(GetResourceString("Objects.ScriptEngine.ResellerThemeLimit"))
                End If
                SetValue(Resources.Objects.Role.Column_ResellerThemeLimit, value)
            End Set
        End Property

        ''' <summary>
        ''' Represents the Friendly Name of the OwnerId
        ''' </summary>
        Public ReadOnly Property OwnerIdFriendlyName As String
            Get
                Return User.GetUserName(OwnerId)
            End Get
        End Property

        ''' <summary>
        ''' Represents whether or not this Role is a SubAdmin Role
        ''' </summary>
        Public ReadOnly Property IsSubAdminRole As Boolean
            Get
                Return RoleType = Objects.RoleType.SubAdmin
            End Get
        End Property

#Region "GET Functions"

        ''' <summary>
        ''' Validates keys specified
        ''' </summary>
        Protected Overrides Sub ValidateKeys()
            If (RoleId <= 0) Then Throw New ArgumentOutOfRangeException(GetResourceString("Objects.Role.RoleId"))
        End Sub

        ''' <summary>
        ''' Gets a ObjectList of Roles based on the current user
        ''' </summary>
        Public Shared Function GetMyRoles() As ObjectList
            If (Not Utility.IsWebEnvironment()) Then
                Throw New NotSupportedException(GetResourceString("Exceptions.WebEnvironmentRequired"))
            End If
            Return GetMyRoles(Nothing, Objects.RoleType.User, False)
        End Function

        ''' <summary>
        ''' Get a list of Roles and UserRoles for the current Auth User. Sub-Admins MUST have "Create Own UserRoles System Permission"
        ''' </summary>
        ''' <param name="search">Used to limit the number of roles that are returned.</param>
        ''' <param name="roleType">Used to differentiate what type of role should be returned to the caller/</param>
        ''' <param name="isUserRole">Indicates whether or not the results are filtered by the role type</param>
        Private Shared Function GetMyRoles([search] As String, roleType As RoleType, isUserRole As Boolean) As ObjectList
            If (Not Utility.IsWebEnvironment()) Then
                Throw New NotSupportedException(GetResourceString("Exceptions.WebEnvironmentRequired"))
            End If

            If Session.GetCurrentUser().UserType = Objects.UserType.SubAdmin Then 'Subadmins must have permission before they're allowed to view their own userroles and roles
                If (Not GlobalSkipSecurityCheck) AndAlso (Not SecurityManager.CurrentUserHasPermission(StandardPermission.SubAdminViewMyUserRoles)) Then
                    Throw New SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                End If
            ElseIf Session.GetCurrentUser().UserType = Objects.UserType.User Then
                If (Not SecurityManager.CurrentUserHasPermission(StandardPermission.CreateOwnRoles)) Then
                    Throw New SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                End If
            End If

            Dim searchRole = New Role()
            Dim whereList = New Interfaces.Database.WhereList()
            whereList.Add(Resources.Objects.Role.Column_OwnerId, SecurityManager.GetCurrentUserObjectOwner())
            If (isUserRole) Then
                Select Case roleType
                    Case Objects.RoleType.User
                        whereList.Add(Resources.Objects.Role.Column_IsSubAdminRole, 0)
                        Exit Select

                    Case Objects.RoleType.SubAdmin
                        whereList.Add(Resources.Objects.Role.Column_IsSubAdminRole, 1)
                        Exit Select
                End Select
            End If

            If Not String.IsNullOrEmpty([search]) Then
                If [search].EndsWith("%") Or [search].StartsWith("%") Then
                    whereList.Add(Resources.Objects.Role.Column_Name, Interfaces.Database.ColumnOperator.[Like], [search])
                Else
                    whereList.Add(Resources.Objects.Role.Column_Name, Interfaces.Database.ColumnOperator.[Like], $"%{[search]}%")
                End If
            End If

            Return searchRole.GetObjectList(whereList)
        End Function

        ''' <summary>
        ''' Gets a ObjectList of Roles based on the current user, limited by the search
        ''' </summary>
        ''' <param name="search">Used to limit the number of roles that are returned.</param>
        Public Shared Function GetMyRoles([search] As String) As ObjectList
            Return GetMyRoles([search], Objects.RoleType.User, False)
        End Function

        ''' <summary>
        ''' Gets a ObjectList of SubAdmin Roles based on the current user
        ''' </summary>
        Public Shared Function GetMySubAdminRoles() As ObjectList
            Return GetMyRoles(Nothing, Objects.RoleType.SubAdmin, True)
        End Function

        ''' <summary>
        ''' Gets a ObjectList of SubAdmin Roles based on the current user, limited by the search
        ''' </summary>
        ''' <param name="search">Used to limit the number of roles that are returned.</param>
        Public Shared Function GetMySubAdminRoles([search] As String) As ObjectList
            Return GetMyRoles([search], Objects.RoleType.SubAdmin, True)
        End Function

        ''' <summary>
        ''' Gets a ObjectList of User Roles based on the current user
        ''' </summary>
        Public Shared Function GetMyUserRoles() As ObjectList
            Return GetMyRoles(Nothing, Objects.RoleType.User, True)
        End Function

        ''' <summary>
        ''' Gets a ObjectList of User Roles based on the current user, limited by the search
        ''' </summary>
        ''' <param name="search">Used to limit the number of roles that are returned.</param>
        Public Shared Function GetMyUserRoles([search] As String) As ObjectList
            Return GetMyRoles([search], Objects.RoleType.User, True)
        End Function

        ''' <summary>
        ''' Gets a ObjectList of Roles based on OwnerId passed in, limited by the search
        ''' </summary>
        ''' <param name="search">Used to limit the number of roles that are returned.</param>
        ''' <param name="ownerId">Records with the designated OwnerId</param>
        ''' <returns>ObjectList of Role</returns>
        Public Shared Function GetRoles([search] As String, ownerId As Integer) As ObjectList
            Dim globalSkipSecurityCheckCache As Boolean = GlobalSkipSecurityCheck

            Try
                GlobalSkipSecurityCheck = True

                Dim searchRole = New Role()
                Dim whereList = New Interfaces.Database.WhereList()

                whereList.Add(Resources.Objects.Role.Column_OwnerId, ownerId)

                If Not String.IsNullOrEmpty([search]) Then
                    If [search].EndsWith("%") Or [search].StartsWith("%") Then
                        whereList.Add(Resources.Objects.Role.Column_Name, Interfaces.Database.ColumnOperator.[Like], [search])
                    Else
                        whereList.Add(Resources.Objects.Role.Column_Name, Interfaces.Database.ColumnOperator.[Like], $"%{[search]}%")
                    End If
                End If

                Return searchRole.GetObjectList(whereList)
            Finally
                GlobalSkipSecurityCheck = globalSkipSecurityCheckCache
            End Try
        End Function

        ''' <summary>
        ''' Gets a ObjectList of Roles based on OwnerId passed in
        ''' </summary>
        ''' <param name="ownerId">Records with the designated OwnerId</param>
        ''' <returns>ObjectList of Role</returns>
        Public Shared Function GetRoles(ownerId As Integer) As ObjectList
            Return GetRoles(Nothing, ownerId)
        End Function

        ''' <summary>
        ''' Gets a ObjectList of UserAdmin Roles based on OwnerID passed in
        ''' </summary>
        ''' <param name="ownerId">Records with the designated OwnerId</param>
        ''' <returns>ObjectList of Role</returns>
        Public Shared Function GetUserAdminRoles(ownerId As Integer) As ObjectList
            Dim roles = GetRoles(ownerId)
            Dim returnRoles = New ObjectList()

            If Not roles Is Nothing Then
                For Each currentRole As Role In roles
                    If currentRole.RoleType = Objects.RoleType.SubAdmin Then
                        returnRoles.Add(currentRole)
                    End If
                Next
            End If

            Return returnRoles
        End Function

        ''' <summary>
        ''' Gets a ObjectList of User Roles based on OwnerID passed in
        ''' </summary>
        ''' <param name="ownerId">Records with the designated OwnerId</param>
        ''' <returns>ObjectList of Role</returns>
        Public Shared Function GetUserUserRoles(ownerId As Integer) As ObjectList
            Dim roles = GetRoles(ownerId)
            Dim returnRoles = New ObjectList()

            If Not roles Is Nothing Then
                For Each currentRole As Role In roles
                    If currentRole.RoleType <> Objects.RoleType.SubAdmin Then
                        returnRoles.Add(currentRole)
                    End If
                Next
            End If

            Return returnRoles
        End Function

#End Region

#Region "Static Methods"

        ''' <summary>
        ''' Returns the currently selected Role based on section parameter from querystring.  Only works from WCP because of the Querystring from WCP
        ''' </summary>
        ''' <returns><see cref="Role"/></returns>
        Public Shared Function GetSelectedRole() As Role
            Dim vars As Hashtable = Utility.PageLoadVariables
            If vars(GlobalMessages.SelectedRole) Is Nothing Then
                Dim id As String = System.Web.HttpContext.Current.Request.QueryString(GlobalMessages.SectionId)
                If (Not id Is Nothing) AndAlso (IsNumeric(id)) Then
                    vars.Item(GlobalMessages.SelectedRole) = New Role(CInt(id))
                    Return vars(GlobalMessages.SelectedRole)
                Else
                    Return Nothing
                End If
            Else
                Return vars(GlobalMessages.SelectedRole)
            End If
        End Function

        ''' <summary>
        ''' Return the Current User's <see cref="Role"/>
        ''' </summary>
        ''' <returns>a <see cref="Role"/></returns>
        Public Shared Function GetCurrentUserRole() As Role
            Dim vars As Hashtable = Utility.PageLoadVariables
            If vars(CUROBJ) Is Nothing Then
                If Session.GetCurrentUser() Is Nothing Then Return Nothing
                Dim skipSecCache = GlobalSkipSecurityCheck
                GlobalSkipSecurityCheck = True
                Try
                    Dim userRoleId As Integer = Session.GetCurrentUser().RoleId
                    vars.Item(CUROBJ) = New Role(userRoleId)
                    Return vars(CUROBJ)
                Finally
                    GlobalSkipSecurityCheck = skipSecCache
                End Try
            Else
                Return vars(CUROBJ)
            End If
        End Function

#End Region

#Region "Override Methods"
        ''' <summary>
        ''' Deletes a Role
        ''' </summary>
        ''' <returns>Boolean (True/False)</returns>
        Public Overrides Function Delete() As Boolean
            If Not CanDelete() Then Return False
            If MyBase.Delete() Then
                Dim whereList As New Interfaces.Database.WhereList
                whereList.Add(Resources.Objects.Role.Column_RoleId, RoleId)
                Return (GetDatabaseManager().Delete(Resources.Objects.Role.TableName, whereList) >= 0)
            End If
            Return False
        End Function


        Public Overrides Function CanRead() As Boolean
            If Not MyBase.CanRead() Then Return False

            'Check if the admin owns this role
            If (Utility.IsWebEnvironment()) Then
                'Check non-Admin accounts being edited.
                If Session.GetCurrentUser().UserType = Objects.UserType.SubAdmin Then
                    If Me.RoleType = Objects.RoleType.SubAdmin Then
                        If (Not OwnerId.Equals(Session.GetCurrentUser().OwnerId)) Then
                            Throw New SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                        End If
                    End If
                End If
            End If
            Return True
        End Function

#End Region

#Region "Private Methods"

        Protected Overrides Sub PostSave()
            Cache.ClearCache(Resources.Objects.Role.ClassName)
        End Sub

        Protected Overrides Sub PostDelete()
            Cache.ClearCache(Resources.Objects.Role.ClassName)
        End Sub

        Protected Overrides Function PreDelete() As Boolean
            'Check if there are any users that use this key, do not allow deletion if there are
            If (User.GetUsersByRole({RoleId}).Count > 0) Then
                Throw New Exception(Resources.Objects.Role.Message_CantDeleteRoleWithMembers)
            End If

            'Delete role permissions
            GetDatabaseManager().ExecuteNonQuery($"DELETE FROM SolneZa_RolePermissions WHERE RoleId = {RoleId}")
            Return MyBase.PreDelete()
        End Function

        ''' <summary>
        ''' Get the Members of the this Role
        ''' </summary>
        ''' <returns></returns>
        Public Function GetMembers() As ObjectList
            Return User.GetUsersByRole({RoleId})
        End Function

#End Region

    End Class

#End Region
End Namespace
