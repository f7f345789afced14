Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports SolneZa.Interfaces.Logging
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects

Namespace Security
    ''' <summary>
    '''     Manages server security
    ''' </summary>
    Public Class SecurityManager

#Region "Variables and Properties"

        ''' <summary>
        '''     The System User Id
        ''' </summary>
        Public Const SystemUserId As Integer = 1

        ''' <summary>
        '''     The System Admin User Id.
        ''' </summary>
        Public Const SystemAdminUserId As Integer = 2

#End Region

#Region "Methods"

        ''' <summary>
        ''' Registers any trusted certificates
        ''' </summary>
        Public Shared Sub RegisterTrustedCertificates()
            ' The path is rooted at the current drive, not the application folder. Each .cer file
            ' is handled on its own: a bad file is skipped and logged only when debug is enabled.
            For Each fi In New DirectoryInfo("\Data\Trusted\").GetFiles("*.cer")
                Try
                    Dim body(fi.Length) As Byte
                    Using fs As FileStream = fi.OpenRead()
                        fs.Read(body, 0, fi.Length)
                    End Using
                    Dim cert As New X509Certificate2(body)
                    ' Writing to the local machine Root store needs administrator rights. A
                    ' certificate already present is not added again, so rerunning adds no
                    ' duplicates.
                    Dim store As New X509Store(StoreName.Root, StoreLocation.LocalMachine)
                    store.Open(OpenFlags.ReadWrite)
                    If (Not store.Certificates.Contains(cert)) Then
                        store.Add(cert)
                    End If
                Catch ex As Exception
                    If Utility.IsDebugEnabled() Then
                        LogManager.WriteError(ex, fi.FullName)
                    End If
                End Try
            Next
        End Sub

        ''' <summary>
        ''' Returns the SolneZa Certificate (configured in /configuration/appSettings[SolneZaCertThumbPrint/@value]>) or tries to use the first SolneZa Certificate
        ''' </summary>
        ''' <returns></returns>
        Public Shared Function GetSolneZaCertificate() As X509Certificate2
            Dim thumb = Utility.AppSettings.Get("SolneZaCertThumbPrint")
            Dim store As X509Store = Nothing
            Try
                store = New X509Store(StoreName.My, StoreLocation.LocalMachine)
                store.Open(OpenFlags.ReadOnly)

                If (Not String.IsNullOrEmpty(thumb)) Then
                    For Each c In store.Certificates
                        ' Thumbprints are compared without case, so a lower-case configured value
                        ' still matches.
                        If (c.Thumbprint.Equals(thumb, StringComparison.InvariantCultureIgnoreCase)) Then
                            Return c
                        End If
                    Next
                    ' A configured thumbprint that is missing is logged, and the issuer search
                    ' below is still tried.
                    LogManager.Write(String.Format("Configured certificate {0} was not found!", thumb), LogType.Error)
                End If
                ' The fallback takes the first certificate, in store order, whose issuer name
                ' contains both fixed words. The match is case-sensitive.
                For Each c In store.Certificates
                    If (c.IssuerName.Name.IndexOf("GarleVex") <> -1 And c.IssuerName.Name.IndexOf("Advance") <> -1) Then
                        Return c
                    End If
                Next
            Catch
            Finally
                ' Closing has its own Try so a failure there is swallowed. Any failure above also
                ' yields Nothing.
                Try
                    If store IsNot Nothing Then
                        store.Close()
                    End If
                Catch
                End Try
            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Used to determine if the current user has the page permissions to view the page.
        ''' </summary>
        ''' <param name="pageModuleId">The ModuleId identifier for the page.  See module metadata.</param>
        ''' <param name="pageId">The page identifier.  See module metadata.</param>
        ''' <returns>True if the current user can view the page, false if they can not.</returns>
        Public Shared Function CurrentUserHasRequiredPagePermissions(pageModuleId As String, pageId As Integer) As Boolean
            ' The flag is saved and restored in Finally so nested calls leave it as the caller had
            ' it. While it is True, the users and pages loaded here skip their own security
            ' checks, which would otherwise call back into this class.
            Dim skip = ObjectBase.GlobalSkipSecurityCheck
            Try
                ObjectBase.GlobalSkipSecurityCheck = True

                If (Utility.IsWebEnvironment() = False) Then
                    Throw New NotSupportedException("Currently this method is only supports the web product")
                End If
                If (IsNothing(pageId)) Then
                    Throw New ArgumentNullException("pageId")
                End If
                If (IsNothing(pageModuleId)) Then
                    Throw New ArgumentNullException("pageModuleId")
                End If
                ' An anonymous request is denied instead of raising.
                If (Session.IsAuthenticated() = False) Then
                    Return False
                End If
                Return UserHasRequiredPagePermissions(Session.GetCurrentUser(), pageModuleId, pageId)
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try

        End Function

        ''' <summary>
        ''' Used to determine if the user has the page permissions to view the page.
        ''' </summary>
        ''' <param name="userId"></param>
        ''' <param name="pageModuleId">The ModuleId identifier for the page.  See module metadata.</param>
        ''' <param name="pageId">The page identifier.  See module metadata.</param>
        ''' <returns>True if the user can view the page, false if they can not.</returns>
        Public Shared Function UserHasRequiredPagePermissions(userId As Integer, pageModuleId As String, pageId As Integer) As Boolean
            Dim skip = ObjectBase.GlobalSkipSecurityCheck
            Try
                ObjectBase.GlobalSkipSecurityCheck = True

                ' Ids below 1 are rejected. Ids 1 and 2 answer True further down without any role
                ' check.
                If (userId < 1) Then
                    Throw New ArgumentOutOfRangeException("userId")
                End If
                ' The session and selected user objects are reused when the id matches, so no
                ' extra User is loaded for them. This overload reads the session without a web
                ' check, so it needs a current session user.
                If (userId.Equals(Session.GetCurrentUser().UserId)) Then
                    Return UserHasRequiredPagePermissions(Session.GetCurrentUser(), pageModuleId, pageId)
                End If
                If (User.GetSelectedUser() IsNot Nothing) Then
                    If (User.GetSelectedUser().UserId.Equals(userId)) Then
                        Return UserHasRequiredPagePermissions(User.GetSelectedUser(), pageModuleId, pageId)
                    End If
                End If
                If (userId.Equals(SystemAdminUserId) Or userId.Equals(SystemUserId)) Then
                    'we do not send a valid user, which will break the user permissions
                    Return True
                End If
                Return UserHasRequiredPagePermissions(New User(userId), pageModuleId, pageId)
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try
        End Function

        ''' <summary>
        ''' Used to determine if the user has the page permissions to view the page.
        ''' </summary>
        ''' <param name="user">The user.</param>
        ''' <param name="pageModuleId">The ModuleId identifier for the page.  See module metadata.</param>
        ''' <param name="pageId">The page identifier.  See module metadata.</param>
        ''' <returns>True if the user can view the page, false if they can not.</returns>
        Public Shared Function UserHasRequiredPagePermissions(user As User, pageModuleId As String, pageId As Integer) As Boolean
            Return UserHasRequiredPagePermissions(user, pageModuleId, pageId, False)
        End Function

        ''' <summary>
        ''' Used to determine if the user has the page permissions to view the page.
        ''' </summary>
        ''' <param name="user">The user.</param>
        ''' <param name="pageModuleId">The ModuleId identifier for the page.  See module metadata.</param>
        ''' <param name="pageId">The page identifier.  See module metadata.</param>
        ''' <param name="forMenu">if set to <c>true</c> [for menu].</param>
        ''' <returns>True if the user can view the page, false if they can not.</returns>
        Public Shared Function UserHasRequiredPagePermissions(user As User, pageModuleId As String, pageId As Integer, forMenu As Boolean) As Boolean
            Dim skip = ObjectBase.GlobalSkipSecurityCheck
            Try
                ObjectBase.GlobalSkipSecurityCheck = True

                If (IsNothing(user)) Then
                    Throw New ArgumentNullException("user")
                End If
                If (IsNothing(pageModuleId)) Then
                    Throw New ArgumentNullException("pageModuleId")
                End If
                If (IsNothing(pageId)) Then
                    Throw New ArgumentNullException("pageId")
                End If

                Dim selectedId = 0
                Dim selectedUser = User.GetSelectedUser()
                If selectedUser IsNot Nothing Then selectedId = selectedUser.UserId

                ' Results depend on who is being viewed, so the selected user id (0 when none) and
                ' the menu flag are part of the key. For example, user 7 viewing user 12, module
                ' M, page 3, menu check gives "SecurityCheck-User-7-SelectedUser-12-M-3-True".
                Dim cacheKey = String.Format("SecurityCheck-User-{0}-SelectedUser-{1}-{2}-{3}-{4}", user.UserId, selectedId, pageModuleId, pageId, forMenu)
                If (Cache.GetFromCache(cacheKey) IsNot Nothing) Then
                    Return CBool(Cache.GetFromCache(cacheKey))
                End If

                ' A page that cannot be loaded is denied, and that denial is not cached, so a page
                ' that appears later is checked afresh.
                Dim page As Page
                Try
                    page = New Page(pageModuleId, pageId)
                Catch
                    Return False
                End Try
                Dim hasPerm As Boolean

                ' Menu entries use their own permission list. An empty list grants access without
                ' any group check.
                If (forMenu) Then
                    If (page.RequiredPermissionsForMenu.Length = 0) Then
                        hasPerm = True
                    Else
                        hasPerm = UserHasGroupPermissions(user, page.RequiredPermissionsForMenu)
                    End If
                Else
                    If (page.RequiredPermissions.Length = 0) Then
                        hasPerm = True
                    Else
                        hasPerm = UserHasGroupPermissions(user, page.RequiredPermissions)
                    End If
                End If
                Cache.StoreToCache(cacheKey, hasPerm)

                Return hasPerm
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try

        End Function

        ''' <summary>
        ''' Used to determine if the current user has the user control permissions to view the control.
        ''' </summary>
        ''' <param name="userControlModuleId"></param>
        ''' <param name="userControlId"></param>
        Public Shared Function CurrentUserHasRequiredUserControlPermissions(userControlModuleId As String, userControlId As Integer) As Boolean
            Dim skip = ObjectBase.GlobalSkipSecurityCheck
            Try
                ObjectBase.GlobalSkipSecurityCheck = True

                If (Utility.IsWebEnvironment() = False) Then
                    Throw New NotSupportedException("Currently this method is only supports the web product")
                End If
                If (IsNothing(userControlModuleId)) Then
                    Throw New ArgumentNullException("userControlModuleId")
                End If
                If (IsNothing(userControlId)) Then
                    Throw New ArgumentNullException("userControlId")
                End If
                If (Session.IsAuthenticated() = False) Then
                    Return False
                End If
                Return UserHasRequiredUserControlPermissions(Session.GetCurrentUser(), userControlModuleId, userControlId)
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try
        End Function


        ''' <summary>
        ''' Used to determine if the user has the permissions for the control. 
        ''' </summary>
        ''' <param name="userId">ID of the User</param>
        ''' <param name="userControlModuleId">The ModuleId identifier for the control.  See module metadata.</param>
        ''' <param name="userControlId">The control identifier.  See module metadata.</param>
        ''' <returns>True if the control can be viewed, false if it can not.</returns>
        Public Shared Function UserHasRequiredUserControlPermissions(userId As Integer, userControlModuleId As String, userControlId As Integer) As Boolean
            Dim skip = ObjectBase.GlobalSkipSecurityCheck
            Try
                ObjectBase.GlobalSkipSecurityCheck = True

                If (userId < 1) Then
                    Throw New ArgumentOutOfRangeException("userId")
                End If
                If (userId.Equals(Session.GetCurrentUser().UserId)) Then
                    Return UserHasRequiredUserControlPermissions(Session.GetCurrentUser(), userControlModuleId, userControlId)
                End If
                If (User.GetSelectedUser() IsNot Nothing) Then
                    If (User.GetSelectedUser().UserId.Equals(userId)) Then
                        Return UserHasRequiredUserControlPermissions(User.GetSelectedUser(), userControlModuleId, userControlId)
                    End If
                End If
                If (userId.Equals(SystemAdminUserId) Or userId.Equals(SystemUserId)) Then
                    'we do not send a valid user, which will break the user permissions
                    Return True
                End If
                Return UserHasRequiredUserControlPermissions(New User(userId), userControlModuleId, userControlId)
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try
        End Function

        ''' <summary>
        ''' Determines whether the user has the permissions for the Web User Control.
        ''' </summary>
        ''' <param name="user">The user.</param>
        ''' <param name="userControlModuleId">The ModuleId identifier for the control.  See module metadata.</param>
        ''' <param name="userControlId">The control identifier.  See module metadata.</param>
        Public Shared Function UserHasRequiredUserControlPermissions(user As User, userControlModuleId As String, userControlId As Integer) As Boolean
            Dim skip = ObjectBase.GlobalSkipSecurityCheck
            Try
                ObjectBase.GlobalSkipSecurityCheck = True

                If (IsNothing(user)) Then
                    Throw New ArgumentNullException("user")
                End If
                If (IsNothing(userControlModuleId)) Then
                    Throw New ArgumentNullException("userControlModuleId")
                End If
                If (IsNothing(userControlId)) Then
                    Throw New ArgumentNullException("userControlId")
                End If

                Dim selectedId = 0
                Dim selectedUser = User.GetSelectedUser()
                If selectedUser IsNot Nothing Then selectedId = selectedUser.UserId

                ' Unlike the page key, this key has no menu part, since a control has a single
                ' permission list.
                Dim cacheKey = String.Format("SecurityCheck-User-{0}-SelectedUser-{1}-{2}-{3}", user.UserId, selectedId, userControlModuleId, userControlId)
                If (Cache.GetFromCache(cacheKey) IsNot Nothing) Then
                    Return CBool(Cache.GetFromCache(cacheKey))
                End If

                Dim selectedUserControl As New UserControl(userControlModuleId, userControlId)
                If selectedUserControl.RequiredPermissions.Length = 0 Then
                    Cache.StoreToCache(cacheKey, True)
                    Return True
                End If
                Dim hasPerm = UserHasGroupPermissions(user, selectedUserControl.RequiredPermissions)
                Cache.StoreToCache(cacheKey, hasPerm)
                Return hasPerm
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try
        End Function

        ''' <summary>
        ''' Determines whether the user has the permissions required by the list of permissions.
        ''' </summary>
        ''' <param name="userId">ID of the User.</param>
        ''' <param name="groups">The permissions.</param>
        Public Shared Function UserHasGroupPermissions(userId As Integer, groups As GroupInfo()) As Boolean
            Dim skip = ObjectBase.GlobalSkipSecurityCheck
            Try
                ObjectBase.GlobalSkipSecurityCheck = True
                If (userId < 1) Then
                    Throw New ArgumentOutOfRangeException("userId")
                End If
                If (groups Is Nothing) Then
                    Throw New ArgumentNullException("groups")
                End If
                ' Both lookups touch the session only in the web product. Outside it, ids other
                ' than 1 and 2 always load a fresh User.
                If (Utility.IsWebEnvironment() AndAlso Session.GetCurrentUser() IsNot Nothing AndAlso userId.Equals(Session.GetCurrentUser().UserId)) Then
                    Return UserHasGroupPermissions(Session.GetCurrentUser(), groups)
                End If
                If (Utility.IsWebEnvironment()) Then
                    If (User.GetSelectedUser() IsNot Nothing) Then
                        If (User.GetSelectedUser().UserId.Equals(userId)) Then
                            Return UserHasGroupPermissions(User.GetSelectedUser(), groups)
                        End If
                    End If
                End If
                If (userId.Equals(SystemAdminUserId) Or userId.Equals(SystemUserId)) Then
                    'we do not send a valid user, which will break the user permissions
                    Return True
                End If
                Return UserHasGroupPermissions(New User(userId), groups)
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try
        End Function

        ''' <summary>
        ''' Determines whether the user has the permissions required by the list of permissions.
        ''' </summary>
        ''' <param name="user">The user.</param>
        ''' <param name="groups">The permissions.</param>
        Public Shared Function UserHasGroupPermissions(user As User, groups As GroupInfo()) As Boolean
            Dim skip = ObjectBase.GlobalSkipSecurityCheck
            Try
                ObjectBase.GlobalSkipSecurityCheck = True

                If (user Is Nothing) Then
                    Throw New ArgumentNullException("user")
                End If
                If (groups Is Nothing) Then
                    Throw New ArgumentNullException("groups")
                End If

                'the value needs to be checked here, since we need the implicit user for later checks
                Dim selectedUser As User = User.GetSelectedUser()
                If (selectedUser IsNot Nothing AndAlso selectedUser.UserId = Session.GetCurrentUser().UserId) Then
                    selectedUser = Nothing
                End If

                Dim groupHasPermission As Boolean = False
                If groups.Length = 0 Then Return True
                ' Groups are alternatives and the permissions inside a group must all hold. The
                ' first group whose permissions all pass grants access. A group with no
                ' permissions never sets hasInGroup, so it never grants. An empty groups array
                ' grants at once.
                For Each group As GroupInfo In groups
                    Dim hasInGroup As Boolean = False
                    For Each perm In group.Permissions
                        ' This Do ... Loop While False runs once and works as a breakable block.
                        ' Every Exit Do below records a failed check and jumps to the negation
                        ' step after the loop, so negation still applies to early failures.
                        Do
                            ' The role-kind flags limit who may hold the permission. When several
                            ' are set, matching any one of them is enough. A permission carrying
                            ' none of these five flags skips the role test entirely.
                            If (Flags.ContainsFlag(perm.Flags, PermissionFlags.Administrators) Or Flags.ContainsFlag(perm.Flags, PermissionFlags.SystemSubAdministrators) Or Flags.ContainsFlag(perm.Flags, PermissionFlags.UserSubAdministrators) Or Flags.ContainsFlag(perm.Flags, PermissionFlags.Users) Or Flags.ContainsFlag(perm.Flags, PermissionFlags.SubUsers)) Then
                                Dim checkOk = False
                                If (Flags.ContainsFlag(perm.Flags, PermissionFlags.Administrators) AndAlso user.UserType = UserType.Admin) Then
                                    checkOk = True
                                End If
                                If (Flags.ContainsFlag(perm.Flags, PermissionFlags.SystemSubAdministrators) AndAlso user.UserType = UserType.SubAdmin AndAlso user.OwnerId = SystemAdminUserId) Then
                                    checkOk = True
                                End If
                                If (Flags.ContainsFlag(perm.Flags, PermissionFlags.UserSubAdministrators) AndAlso user.UserType = UserType.SubAdmin AndAlso user.OwnerId <> SystemAdminUserId) Then
                                    checkOk = True
                                End If
                                If (Flags.ContainsFlag(perm.Flags, PermissionFlags.Users) AndAlso (user.UserType = UserType.User And Not user.IsSubUser)) Then
                                    checkOk = True
                                End If
                                If (Flags.ContainsFlag(perm.Flags, PermissionFlags.SubUsers) AndAlso (user.UserType = UserType.User And user.IsSubUser)) Then
                                    checkOk = True
                                End If
                                If (Not checkOk) Then
                                    hasInGroup = False
                                    Exit Do
                                End If
                            End If
                            Dim userProperty As User = Nothing
                            ' Picks whose role is tested. ImplicitUser tests the selected user,
                            ' ImplicitAdmin tests the user's owner, and otherwise the user itself
                            ' is tested. An owner of 1 or 2 leaves no user to test, so the
                            ' permission fails at the userProperty check.
                            If (Flags.ContainsFlag(perm.Flags, PermissionFlags.SelectedUser)) Then
                                userProperty = selectedUser
                            ElseIf (Flags.ContainsFlag(perm.Flags, PermissionFlags.ParentUser)) Then
                                If (user.OwnerId = SystemAdminUserId Or user.OwnerId = SystemUserId) Then
                                    userProperty = Nothing
                                Else
                                    userProperty = New User(user.OwnerId)
                                End If
                            Else
                                userProperty = user
                            End If
                            ' AdminViewOnly fails while a different user is selected.
                            If (Flags.ContainsFlag(perm.Flags, PermissionFlags.ViewingOwnProfile)) AndAlso selectedUser IsNot Nothing AndAlso Not selectedUser.UserId.Equals(user.UserId) Then
                                hasInGroup = False
                                Exit Do
                            End If
                            ' RequiresNotAdminView passes only while viewing a different user who
                            ' is not a sub user. RequiresCustomerView below is the same but needs
                            ' the selected user to be a sub user.
                            If (Flags.ContainsFlag(perm.Flags, PermissionFlags.SelectedUserRequired)) Then
                                If (selectedUser Is Nothing OrElse (selectedUser IsNot Nothing AndAlso selectedUser.UserId.Equals(user.UserId))) Then
                                    hasInGroup = False
                                    Exit Do
                                End If
                                If (selectedUser IsNot Nothing AndAlso selectedUser.IsSubUser) Then
                                    hasInGroup = False
                                    Exit Do
                                End If
                            End If
                            If (Flags.ContainsFlag(perm.Flags, PermissionFlags.SelectedSubUserRequired)) Then
                                If (selectedUser Is Nothing OrElse (selectedUser IsNot Nothing AndAlso selectedUser.UserId.Equals(user.UserId))) Then
                                    hasInGroup = False
                                    Exit Do
                                End If
                                If (selectedUser IsNot Nothing AndAlso selectedUser.IsSubUser = False) Then
                                    hasInGroup = False
                                    Exit Do
                                End If
                            End If
                            ' RequiresNotImpersonating passes only with no selected user and an
                            ' HTTP request whose path ends with IpInfo.htm, compared without case.
                            ' Outside a request it always fails.
                            If (Flags.ContainsFlag(perm.Flags, PermissionFlags.NoSelectedUser)) Then
                                If (selectedUser IsNot Nothing) Then
                                    hasInGroup = False
                                    Exit Do
                                End If
                                If (System.Web.HttpContext.Current Is Nothing OrElse System.Web.HttpContext.Current.Request Is Nothing) Then
                                    hasInGroup = False
                                    Exit Do
                                End If
                                If (Not System.Web.HttpContext.Current.Request.Path.EndsWith("IpInfo.htm", StringComparison.OrdinalIgnoreCase)) Then
                                    hasInGroup = False
                                    Exit Do
                                End If
                            End If
                            If (userProperty IsNot Nothing) Then
                                If (UserHasPermission(userProperty, perm.ModuleId, perm.PermissionId)) Then
                                    'ok
                                    hasInGroup = True
                                Else
                                    hasInGroup = False
                                    Exit Do
                                End If
                            Else
                                'not a user/admin
                                hasInGroup = False
                                Exit Do
                            End If
                            ' With CheckIsNegated, a user without enabled servers fails this
                            ' permission even though the role check passed.
                            If (Flags.ContainsFlag(perm.Flags, PermissionFlags.UserHasEnabledServerAssigned) AndAlso Objects.Server.GetEnabledServers(user.UserId).Count = 0) Then
                                hasInGroup = False
                            Else
                                ' Custom flags are judged by the module's own security class,
                                ' created fresh for each check. Its answer is combined with And,
                                ' so it can only turn a pass into a fail. The WebServer module is
                                ' never sent there.
                                If (perm.ModuleId <> "SolneZa.Module.WebServer" And perm.CustomFlags > 0) Then
                                    Dim cacheKey = String.Format("SecurityClassCache-{0}", perm.ModuleId)
                                    Dim securityClass As String = CStr(Cache.GetFromCache(cacheKey))
                                    ' The class name is cached per module id so the module is not
                                    ' loaded again for every check.
                                    If (securityClass Is Nothing) Then
                                        Dim module1 As New SolneZaModule(perm.ModuleId)
                                        securityClass = module1.SecurityClass
                                        Cache.StoreToCache(cacheKey, securityClass)
                                    End If
                                    If (Not String.IsNullOrEmpty(securityClass)) Then
                                        'check if custom flags are set (so cannot be matched in the UserHasPermission() method
                                        Dim prov As IModuleSecurity = CType(Activator.CreateInstance(Type.GetType(securityClass, True)), IModuleSecurity)
                                        hasInGroup = hasInGroup And prov.UserHasRequiredPermission(user, perm)
                                    End If
                                End If

                                ' A permission without PermissionIsNegated that still holds here
                                ' goes straight to the next permission, skipping the negation step
                                ' and the early stop below; one the security class refused reaches
                                ' the early stop. A negated one falls out of the loop and is
                                ' inverted, so for it every failed check above becomes a pass. For
                                ' example, a negated ImplicitUser permission with no selected user
                                ' passes.
                                If Not Flags.ContainsFlag(perm.Flags, PermissionFlags.Negation) AndAlso hasInGroup Then Continue For
                            End If
                        Loop While False
                        'if the permission is negated...
                        If (Flags.ContainsFlag(perm.Flags, PermissionFlags.Negation)) Then
                            'invert the permission group check, the next loop goes through which is fine 
                            hasInGroup = Not hasInGroup
                        End If
                        'stop anding if a permission does not match.
                        If (Not hasInGroup) Then
                            ' Inside a group, the first permission left False ends that group
                            ' without granting.
                            Exit For
                        End If
                    Next perm
                    If (hasInGroup) Then
                        groupHasPermission = hasInGroup
                        Exit For
                    End If
                Next group

                If (groupHasPermission) Then
                    Return True
                End If
            Catch
                Cache.ClearCache()
                Return False
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Determines whether to userId has access based on the object owner Id and the AssignedUserId.
        ''' </summary>
        ''' <param name="userId">The userId.</param>
        ''' <param name="objectOwnerId">The object owner id.</param>
        ''' <returns></returns>
        Public Shared Function CheckObjectHierarchy(userId As Integer, objectOwnerId As Integer) As Boolean
            Dim skip = ObjectBase.GlobalSkipSecurityCheck
            Try
                ObjectBase.GlobalSkipSecurityCheck = True

                If (IsNothing(userId)) Then
                    Throw New ArgumentNullException("userId")
                End If
                If (IsNothing(objectOwnerId)) Then
                    Throw New ArgumentNullException("objectOwnerId")
                End If

                ' Both granted and refused answers are cached per user/owner pair. A change of
                ' owners is seen only after the cache is cleared.
                Dim cacheKey = "CheckObjectHierarchy-" & userId & "-" & objectOwnerId
                If (Cache.GetFromCache(cacheKey) IsNot Nothing) Then
                    Return DirectCast(Cache.GetFromCache(cacheKey), Boolean)
                End If

                ' Grants come in this order: own object, system ids, admins, a sub admin owning
                ' the object owner, then sub admins owned by 2.
                If (userId.Equals(objectOwnerId)) Then
                    Cache.StoreToCache(cacheKey, True)
                    Return True
                End If
                If (userId.Equals(SystemUserId) Or userId.Equals(SystemAdminUserId)) Then
                    Cache.StoreToCache(cacheKey, True)
                    Return True
                End If

                Dim selectedUser As New User(userId)
                If (selectedUser.UserType = UserType.Admin) Then
                    Cache.StoreToCache(cacheKey, True)
                    Return True
                End If
                If (selectedUser.UserType = UserType.SubAdmin And selectedUser.OwnerId.Equals(objectOwnerId)) Then
                    Cache.StoreToCache(cacheKey, True)
                    Return True
                End If
                If (selectedUser.UserType = UserType.SubAdmin And selectedUser.OwnerId.Equals(SystemAdminUserId)) Then
                    Cache.StoreToCache(cacheKey, True)
                    Return True
                End If
                ' Objects owned by 1 or 2 are refused to everyone not granted above.
                If (objectOwnerId.Equals(SystemUserId) Or objectOwnerId.Equals(SystemAdminUserId)) Then
                    Cache.StoreToCache(cacheKey, False)
                    Return False
                End If

                ' Walks up from the object owner's owner, looking for the user's object owner.
                ' Example: user 10 has object owner 5, and owner 30 is owned by 20, which is owned
                ' by 5. 20 differs from 5, so 20 is loaded; its owner 5 matches, and the answer is
                ' True.
                Dim objectOwner = GetUserObjectOwner(userId)
                Dim objectOwnerOwner As New User(objectOwnerId)
                ' The loop ends only on a match, on an owner id of 2 or lower, or on an exception.
                ' Owner chains must not form a cycle.
                While (True)

                    ' This test comes before the match test, so a chain reaching owner 1 or 2 is
                    ' refused even when the user's object owner is 2.
                    If (objectOwnerOwner.OwnerId.Equals(SystemUserId) Or objectOwnerOwner.OwnerId.Equals(SystemAdminUserId)) Then
                        'root is not part of the hierarchy of other subadmins
                        Cache.StoreToCache(cacheKey, False)
                        Return False
                    End If
                    If (objectOwnerOwner.OwnerId.Equals(objectOwner)) Then
                        'hierarchy match, they own the item
                        Cache.StoreToCache(cacheKey, True)
                        Return True
                    End If
                    'obviously not the owner of that item
                    If (objectOwnerOwner.OwnerId <= SystemAdminUserId) Then
                        'only root left, it is the lowest person allowed
                        Exit While
                    End If
                    objectOwnerOwner = New User(objectOwnerOwner.OwnerId)
                End While
                Cache.StoreToCache(cacheKey, False)
                Return False
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try
        End Function

        ''' <summary>
        ''' Returns the User's Object Owner Id which is the Admin or Sub Admin who owns this user if they are a User, their own user id if they are a Sub Admin or Admin, 
        ''' or Admins Id if their just a Normal User since they are owned by the same person as the current one is.
        ''' </summary>
        Public Shared Function GetCurrentUserObjectOwner() As Integer
            Dim skip = ObjectBase.GlobalSkipSecurityCheck
            Try
                ObjectBase.GlobalSkipSecurityCheck = True
                Return GetUserObjectOwner(Session.GetCurrentUser().UserId)
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try
        End Function

        ''' <summary>
        ''' Determines if the current user has the same hierachy as the objectOwnerId
        ''' </summary>
        ''' <param name="objectOwnerId"></param>
        ''' <returns></returns>
        Public Shared Function CheckObjectHierarchyForCurrentUser(objectOwnerId As Integer) As Boolean
            Dim skip = ObjectBase.GlobalSkipSecurityCheck
            Try
                ObjectBase.GlobalSkipSecurityCheck = True

                If (Utility.IsWebEnvironment() = False) Then
                    Throw New NotSupportedException("Currently this method is only supports the web product")
                End If
                If (IsNothing(objectOwnerId)) Then
                    Throw New ArgumentNullException("objectOwnerId")
                End If

                ' Admins and sub admins owned by 2 pass without caching, matching the grants
                ' CheckObjectHierarchy gives them.
                If (Session.GetCurrentUser().UserType = UserType.Admin) Then
                    Return True
                End If
                If (Session.GetCurrentUser().UserType = UserType.SubAdmin And Session.GetCurrentUser().OwnerId.Equals(SystemAdminUserId)) Then
                    'root subadmin can see every object
                    Return True
                End If

                Return CheckObjectHierarchy(Session.GetCurrentUser().UserId, objectOwnerId)
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try
        End Function


        ''' <summary>
        ''' Returns the User's Object Owner Id which is the Admin or Sub Admin who owns this user if they are a User, their own user id if they are a Sub Admin or Admin, 
        ''' or Admins Id if their just a Normal User since they are owned by the same person as the manger is.
        ''' </summary>
        Public Shared Function GetSelectedUserObjectOwner() As Integer
            Dim skip = ObjectBase.GlobalSkipSecurityCheck
            Try
                ObjectBase.GlobalSkipSecurityCheck = True
                Return GetUserObjectOwner(User.GetSelectedUser().UserId)
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try
        End Function

        ''' <summary>
        ''' Returns the User's Object Owner Id which is the Admin or Sub Admin who owns this user if they are a User, their own user id if they are a Sub Admin or Admin, or Admins Id if their just a Normal User since they are owned by the same person as the manger is.
        ''' </summary>
        Public Shared Function GetUserObjectOwner(userId As Integer) As Integer
            Dim skip = ObjectBase.GlobalSkipSecurityCheck
            Try
                ObjectBase.GlobalSkipSecurityCheck = True
                If (IsNothing(userId)) Then
                    Throw New ArgumentNullException("userId")
                End If
                Dim cacheKey = "GetUserObjectOwner-" & userId
                If (Cache.GetFromCache(cacheKey) IsNot Nothing) Then
                    Return CInt(Cache.GetFromCache(cacheKey))
                End If
                If (userId.Equals(SystemUserId) Or userId.Equals(SystemAdminUserId)) Then
                    Cache.StoreToCache(cacheKey, userId)
                    Return userId
                End If
                Dim selectedUser As User
                ' In the web product the session user is reused instead of being loaded again.
                If (Utility.IsWebEnvironment() AndAlso userId.Equals(Session.GetCurrentUser().UserId)) Then
                    selectedUser = Session.GetCurrentUser()
                Else
                    selectedUser = New User(userId)
                End If
                ' A sub admin maps to its OwnerId, a user with RoleId 1 maps to SystemAdminUserId,
                ' and everyone else maps to their own id. Ids 1 and 2 map to themselves. Each
                ' result is cached per id.
                If (selectedUser.UserType = UserType.SubAdmin) Then
                    Cache.StoreToCache(cacheKey, selectedUser.OwnerId)
                    Return selectedUser.OwnerId
                End If
                If (selectedUser.RoleId = 1) Then
                    Cache.StoreToCache(cacheKey, SystemAdminUserId)
                    Return SystemAdminUserId
                End If

                Cache.StoreToCache(cacheKey, selectedUser.UserId)
                Return selectedUser.UserId
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try
        End Function

        ''' <summary>
        ''' Used to determine if the current member has the permission.
        ''' </summary>
        ''' <param name="permission">The permission to check.</param>
        ''' <returns>True if the current user has the permission, false if they don't.</returns>
        Public Shared Function CurrentUserHasPermission(permission As StandardPermission) As Boolean
            If (Utility.IsWebEnvironment() = False) Then
                Throw New NotSupportedException("Currently this method is only supports the web product")
            End If
            ' Only the role is checked here, none of the flag rules of UserHasGroupPermissions.
            Return RoleHasPermission(Session.GetCurrentUser().RoleId, "SolneZa.Module.WebServer", permission)
        End Function

        ''' <summary>
        ''' Used to determine if the current member has the permission.
        ''' </summary>
        ''' <param name="moduleId">The ModuleId identifier for the control.  See module metadata.</param>
        ''' <param name="permissionId">A permission id.  See module metadata.</param>
        ''' <returns>True if the user can view the control, false if they can not.</returns>
        Public Shared Function CurrentUserHasPermission(moduleId As String, permissionId As Integer) As Boolean
            If (Utility.IsWebEnvironment() = False) Then
                Throw New NotSupportedException("Currently this method is only supports the web product")
            End If
            Return RoleHasPermission(Session.GetCurrentUser().RoleId, moduleId, permissionId)
        End Function

        ''' <summary>
        ''' Used to determine if the user has the permission.
        ''' </summary>
        ''' <param name="userId">The ID of the User.</param>
        ''' <param name="permission">The permission to check.</param>
        ''' <returns>True if the current user has the permission, false if they don't.</returns>
        Public Shared Function UserHasPermission(userId As Integer, permission As StandardPermission) As Boolean
            If (IsNothing(userId)) Then
                Throw New ArgumentNullException("userId")
            End If
            If (IsNothing(permission)) Then
                Throw New ArgumentNullException("permission")
            End If
            Return RoleHasPermission(GetUserRole(userId), "SolneZa.Module.WebServer", permission)
        End Function

        ''' <summary>
        ''' Used to determine if the user has the permission.
        ''' </summary>
        ''' <param name="userId">The ID of the User.</param>
        ''' <param name="moduleId">The ModuleId identifier for the control.  See module metadata.</param>
        ''' <param name="permissionId">A permission id.  See module metadata.</param>
        ''' <returns>True if the current user has the permission, false if they don't.</returns>
        Public Shared Function UserHasPermission(userId As Integer, moduleId As String, permissionId As Integer) As Boolean
            If (IsNothing(userId)) Then
                Throw New ArgumentNullException("userId")
            End If
            Return RoleHasPermission(GetUserRole(userId), moduleId, permissionId)
        End Function

        ''' <summary>
        ''' Checks if User has the Permission.
        ''' </summary>
        ''' <param name="user">The user.</param>
        ''' <param name="moduleId">The ModuleId identifier for the control.  See module metadata.</param>
        ''' <param name="permissionId">A permission id.  See module metadata.</param>
        ''' <returns>True if the current user has the permission, false if they don't.</returns>
        Public Shared Function UserHasPermission(user As User, moduleId As String, permissionId As Integer) As Boolean
            If (IsNothing(user)) Then
                Throw New ArgumentNullException("userId")
            End If
            Return RoleHasPermission(user.RoleId, moduleId, permissionId)
        End Function

        ''' <summary>
        ''' Returns the Role Id from the User.
        ''' </summary>
        ''' <param name="userId">The ID of the User.</param>
        Public Shared Function GetUserRole(userId As Integer) As Integer
            'we need to set it, else we have potentialy infinite loops with the database security provider
            Dim skip = ObjectBase.GlobalSkipSecurityCheck
            Try
                ObjectBase.GlobalSkipSecurityCheck = True

                Dim cacheKey = "GetUserRole"
                ' All users share one dictionary under a single key. The Integer id is converted
                ' to its string form as the key, so 42 becomes "42". The dictionary is changed in
                ' place and stored again after each miss.
                Dim userRoles As Dictionary(Of String, Integer) = Cache.GetFromCache(cacheKey)
                If (userRoles Is Nothing) Then
                    userRoles = New Dictionary(Of String, Integer)
                End If
                If (userRoles.ContainsKey(userId) = True) Then
                    Return userRoles.Item(userId)
                End If
                Dim selectedUser = New User(userId)
                userRoles.Item(userId) = selectedUser.RoleId
                Cache.StoreToCache(cacheKey, userRoles)
                Return selectedUser.RoleId
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try
        End Function

        ''' <summary>
        ''' Returns the permission type of the permission.
        ''' </summary>
        ''' <param name="moduleId">The ModuleId identifier for the permission.  See module metadata.</param>
        ''' <param name="permissionId">A permission id.  See module metadata.</param>
        ''' <returns>The type of the permission.</returns>
        Private Shared Function GetPermission(moduleId As String, permissionId As Integer) As PermissionType
            Dim cacheKey As String = "GetPermission"
            ' Same shared-dictionary pattern, keyed by module id and permission id, e.g. "M-5".
            Dim permissionTypes As Dictionary(Of String, PermissionType) = Cache.GetFromCache(cacheKey)
            If (permissionTypes Is Nothing) Then
                permissionTypes = New Dictionary(Of String, PermissionType)
            End If
            If (permissionTypes.ContainsKey(moduleId & "-" & permissionId) = True) Then
                Return permissionTypes.Item(moduleId & "-" & permissionId)
            End If

            Dim selectedPermission As New Permission(moduleId, permissionId)
            permissionTypes.Item(moduleId & "-" & permissionId) = selectedPermission.PermissionType
            Cache.StoreToCache(cacheKey, permissionTypes)

            Return selectedPermission.PermissionType
        End Function

        ''' <summary>
        ''' Checks if Role has the Permission.
        ''' </summary>
        ''' <param name="roleId">The ID of the Role.</param>
        ''' <param name="moduleId">The ModuleId identifier for the control.  See module metadata.</param>
        ''' <param name="permissionId">A permission id.  See module metadata.</param>
        ''' <returns>True if the current role has the permission, false if they don't.</returns>
        Public Shared Function RoleHasPermission(roleId As Integer, moduleId As String, permissionId As Integer) As Boolean
            Dim skip = ObjectBase.GlobalSkipSecurityCheck
            Try
                ' Permission id -1 always passes and is never cached.
                If (permissionId = -1) Then
                    Return True
                End If

                Dim cacheKey = String.Format("SecurityManager.RoleHasPermission-RoleId-{0}-ModuleId-{1}-PermissionId-{2}", roleId, moduleId, permissionId)
                If (Cache.GetFromCache(cacheKey) IsNot Nothing) Then
                    Return CBool(Cache.GetFromCache(cacheKey))
                End If

                ' The flag is raised only after a cache miss, since a hit needs no objects loaded.
                ObjectBase.GlobalSkipSecurityCheck = True
                Dim rp As New RolePermission
                rp.RoleId = roleId
                rp.ModuleId = moduleId
                rp.PermissionId = permissionId
                ' A role without a matching row is refused. With the row, WebServer permission 0
                ' passes at once; every other permission depends on the role's owner.
                If (rp.Find()) Then
                    If (moduleId = "SolneZa.Module.WebServer" And permissionId = 0) Then
                        Cache.StoreToCache(cacheKey, True)
                        Return True
                    End If
                    'check if sub admin or user create permission

                    Dim perm As New Permission(moduleId, permissionId)
                    ' The owner must also meet the permission's RoleOwnerRequiredPermissions. This
                    ' goes back through UserHasGroupPermissions to RoleHasPermission for the
                    ' owner's role, climbing until a role owned by 1 or 2. An empty requirement
                    ' list passes.
                    Dim role As New Role(roleId)

                    ' Roles owned by 1 or 2 need nothing from their owner, which is where the
                    ' climb through owners ends.
                    If (role.OwnerId = SystemAdminUserId Or role.OwnerId = SystemUserId) Then
                        Cache.StoreToCache(cacheKey, True)
                        Return True
                    End If

                    ' A sub admin or user permission type on the row also needs the owner to hold
                    ' CreateSubAdmins or CreateOwnUsers.
                    If (rp.PermissionType = PermissionType.SubAdmin) Then
                        If (UserHasPermission(role.OwnerId, StandardPermission.CreateSubAdmins) = False) Then
                            Cache.StoreToCache(cacheKey, False)
                            Return False
                        End If
                    ElseIf (rp.PermissionType = PermissionType.User) Then
                        If (rp.PermissionType = PermissionType.User AndAlso UserHasPermission(role.OwnerId, StandardPermission.CreateOwnUsers) = False) Then
                            Cache.StoreToCache(cacheKey, False)
                            Return False
                        End If
                    End If

                    'check if role creator has that permission, might cause troubles with Sub Admin creation, which is why
                    'Sub Admins need the Create Sub Admins permission, else sub admin creation is denied

                    If (UserHasGroupPermissions(role.OwnerId, perm.RoleOwnerRequiredPermissions) = False) Then
                        Cache.StoreToCache(cacheKey, False)
                        Return False
                    End If

                    Cache.StoreToCache(cacheKey, True)
                    Return True
                End If
                Cache.StoreToCache(cacheKey, False)

                Return False
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try
        End Function

        ''' <summary>
        ''' Checks if user has the objects permission.
        ''' </summary>
        ''' <param name="user">The user.</param>
        ''' <param name="obj">The object being checked.</param>
        ''' <param name="objPermission">The permission being checked.</param>
        Public Shared Function UserHasObjectPermissions(user As User, obj As ObjectBase, objPermission As ObjectPermission) As Boolean
            Dim skip = ObjectBase.GlobalSkipSecurityCheck
            Try
                Dim cacheKey = String.Format("UserHasObjectPermissions-ListByKey")
                Dim objectPermissions = CType(Cache.GetFromCache(cacheKey), ObjectList)

                ' The cached list is probed first. If the lookup throws, the list is reloaded and
                ' cached again.
                If objectPermissions IsNot Nothing Then
                    Try
                        objectPermissions.FindByKey(obj.GetSecurityClassName(objPermission))
                    Catch
                        objectPermissions = Nothing
                    End Try
                End If

                If objectPermissions Is Nothing Then
                    objectPermissions = Objects.ObjectPermission.GetPermissions()
                    Cache.StoreToCache(cacheKey, objectPermissions)
                End If

                Dim perms As Objects.ObjectPermission = CType(objectPermissions.FindByKey(obj.GetSecurityClassName(objPermission)), Objects.ObjectPermission)
                ' A class with no permission rule is unrestricted.
                If (perms Is Nothing) Then
                    Return True
                End If

                ' Sub admins may never act on an admin user object, whatever the rules say.
                If (user.UserType = UserType.SubAdmin) Then
                    If (TypeOf (obj) Is User) Then
                        If ((CType(obj, User)).UserType = UserType.Admin) Then
                            Return False
                        End If
                    End If
                End If

                ' Editing one's own user object skips the ownership test. The group rules below
                ' still apply.
                If (objPermission = ObjectPermission.Edit AndAlso TypeOf (obj) Is User AndAlso user.UserId = (CType(obj, User)).UserId) Then
                    'if the user object is edited and the current user is that user, they can always edit themself, else they can not
                Else
                    If (Not String.IsNullOrEmpty(perms.OwnerIdColumn)) Then
                        Dim ownerId As Integer
                        ' The owner id comes from the data row when the column exists, or else
                        ' from a property of that name. If reading it fails, it stays 0.
                        If (obj.ObjectData.Columns.Contains(perms.OwnerIdColumn) = False) Then
                            Try
                                ownerId = CInt(Misc.Reflection.GetPropertyValue(obj, perms.OwnerIdColumn))
                            Catch
                            End Try
                        Else
                            Try
                                ownerId = CInt(obj.ObjectData.Rows(obj.RowId).Item(perms.OwnerIdColumn))
                            Catch
                            End Try
                        End If
                        ' A sub user is checked as its SubUserOwnerId, so it reaches what that
                        ' owner reaches.
                        If (ownerId <> user.UserId AndAlso Not CheckObjectHierarchy(IIf(user.IsSubUser, user.SubUserOwnerId, user.UserId), ownerId)) Then
                            Return False
                        End If
                    End If
                End If

                ' Any other ObjectPermission value falls through to False.
                Select Case objPermission
                    Case ObjectPermission.Read
                        Return UserHasGroupPermissions(user, perms.ReadPermissions)
                    Case ObjectPermission.Create
                        Return UserHasGroupPermissions(user, perms.CreatePermissions)
                    Case ObjectPermission.Edit
                        Return UserHasGroupPermissions(user, perms.EditPermissions)
                    Case ObjectPermission.Delete
                        Return UserHasGroupPermissions(user, perms.DeletePermissions)
                End Select
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try
            Return False
        End Function

#End Region

    End Class

End Namespace
