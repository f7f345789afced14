' Handles integration commands raised against a user. ProcessCommand casts the sender to a User
' and dispatches on the command name to private helpers that seed permission roles, remove owned
' records and files, suspend or unsuspend packages, and report virtual directories and services.
' The file helpers share one path rule: a web host resolves folders under ~/api through
' Server.MapPath, and otherwise they are built from the BaseInstallationDirectory app setting.
' Redirect folders under the Apache configuration path's TCAFolderRedirects folder link a
' config.xml to a user through its CoOwnerId value, which AddUserPermissions writes and
' RemoveBillingClientRelatedObjects later matches when it deletes files.
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database

Namespace Objects.Commands
    ''' <summary>
    ''' Command handler built on CommandBase; ModuleId, which is not declared here, tags every
    ''' response this class returns.
    ''' </summary>
    Public Class UserCommands
        Inherits SolneZa.SDK.Integration.CommandBase

        ''' <summary>
        ''' AppData key under which a user's stored redirect directory array is kept; it has the
        ''' same text as the Apache TCAFolderRedirects folder name, but the code below uses that
        ''' folder name as a separate literal.
        ''' </summary>
        Private redirectsAppDataKey As String = "TCAFolderRedirects"

        ''' <summary>
        ''' Does nothing unless the user is of UserType.User. Sub-users keep their owned records and
        ''' only lose widgets and, with permission 13 of the base module, their files. The file
        ''' steps delete files only and leave their folders in place.
        ''' </summary>
        Private Sub RemoveBillingClientRelatedObjects(currentUser As User, con As IDatabaseProvider)
            If currentUser.UserType <> UserType.User Then
                Return
            End If

            If Not currentUser.IsSubUser Then
                ' Delete all users we own now
                User.GetAllUsers(currentUser.UserId, True).DeleteAll()
                ' Both flag values are passed, so owned users are deleted whichever set the second
                ' argument selects.
                User.GetAllUsers(currentUser.UserId, False).DeleteAll()

                ' Delete all roles we own now
                Role.GetRoles(currentUser.UserId).DeleteAll()

                ' Delete owned: MailConfig
                Dim userMailConfig As New Mail.MailConfig(currentUser.UserId)
                ' Objects still marked New or NewModified are skipped, so Delete runs only on a
                ' config that is not in that state after loading by user id.
                If userMailConfig.RowStatus <> RowStatus.New And userMailConfig.RowStatus <> RowStatus.NewModified Then userMailConfig.Delete()

                ' Delete owned list: CustomMailTemplate
                For Each customMail As CustomMailTemplate In CustomMailTemplate.GetCustomMailTemplates(currentUser.UserId)
                    ' The extra UserId check means any template in the returned list that carries
                    ' a different UserId is left alone.
                    If customMail.RowStatus <> RowStatus.New And customMail.RowStatus <> RowStatus.NewModified And customMail.UserId = currentUser.UserId Then customMail.Delete()
                Next

                ' Delete owned: CompanyInfo
                Dim userCompanyInfo As New Mail.CompanyInfo(currentUser.UserId)
                If userCompanyInfo.RowStatus <> RowStatus.New And userCompanyInfo.RowStatus <> RowStatus.NewModified Then userCompanyInfo.Delete()

                ' Delete owned list: UserPackage
                UserPackage.GetUserPackages(currentUser.UserId).DeleteAll()

                ' Delete owned: ApiConfig
                Dim userApiConfig As New ApiConfig(currentUser.UserId)
                ' This check is narrower than the MailConfig and CompanyInfo ones: only a
                ' NotModified ApiConfig is deleted, so one in any other state stays.
                If userApiConfig.RowStatus = RowStatus.NotModified Then userApiConfig.Delete()
            End If

            ' Remove widgets
            UserWidget.GetUserWidgets(currentUser.UserId).DeleteAll()

            ' Remove the user's automatic IP blacklist files
            If Security.SecurityManager.UserHasPermission(currentUser, BaseModuleDef.ModuleId, 13) Then

                ' The blacklist folder is keyed by user id; user 42, for example, maps to
                ' api/AutoIPBlacklist/42/.
                Dim s As IO.DirectoryInfo = Nothing
                If Utility.IsWebEnvironment() Then
                    s = New IO.DirectoryInfo(System.Web.HttpContext.Current.Server.MapPath(String.Format("~/api/AutoIPBlacklist/{0}/", currentUser.UserId)))
                Else
                    s = New IO.DirectoryInfo(IO.Path.Combine(IO.Path.GetFullPath(Utility.AppSettings("BaseInstallationDirectory")), String.Format("api/AutoIPBlacklist/{0}/", currentUser.UserId)))
                End If

                ' Files are removed recursively, but the directory tree itself is kept.
                If s.Exists Then
                    For Each f As IO.FileInfo In s.GetFiles("*", IO.SearchOption.AllDirectories)
                        f.Delete()
                    Next
                End If

                ' Remove Apache per-domain redirects
                Dim apacheConfigPath As String = Utility.AppSettings("ApacheConfigurationPath")
                ' Falls back to BaseApacheConfigurationPath; if both settings are empty, the
                ' redirect cleanup is skipped.
                If String.IsNullOrEmpty(apacheConfigPath) Then
                    apacheConfigPath = Utility.AppSettings("BaseApacheConfigurationPath")
                End If

                If Not String.IsNullOrEmpty(apacheConfigPath) Then
                    If IO.Directory.Exists(apacheConfigPath) Then
                        Dim d As New IO.DirectoryInfo(IO.Path.Combine(apacheConfigPath, "TCAFolderRedirects"))
                        If d.Exists Then
                            ' Each subfolder is one redirect, and only its config.xml decides
                            ' which user it belongs to.
                            For Each userDir As IO.DirectoryInfo In d.GetDirectories
                                Dim configPath As String = IO.Path.Combine(userDir.FullName, "config.xml")
                                If IO.File.Exists(configPath) Then
                                    Dim x As New XmlField
                                    x.LoadFromFile(configPath)
                                    ' A config without CoOwnerId reads as Integer.MaxValue, so it
                                    ' matches a user only if that user's id were that value.
                                    If CInt(x.GetValue("CoOwnerId", Integer.MaxValue)) = currentUser.UserId Then
                                        ' This is one of our domain redirects, delete its files
                                        For Each f As IO.FileInfo In userDir.GetFiles("*", IO.SearchOption.AllDirectories)
                                            ' Deleting config.xml along with the other files means
                                            ' later runs skip this folder at the File.Exists
                                            ' check.
                                            f.Delete()
                                        Next
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If

                ' Remove GSA link files
                Dim fld As IO.DirectoryInfo = Nothing
                ' GSA link files use the same per-user-id layout as the blacklist folder and are
                ' cleared the same way.
                If Utility.IsWebEnvironment() Then
                    fld = New IO.DirectoryInfo(System.Web.HttpContext.Current.Server.MapPath(String.Format("~/api/gsa/{0}/", currentUser.UserId)))
                Else ' Integrated
                    fld = New IO.DirectoryInfo(IO.Path.Combine(IO.Path.GetFullPath(Utility.AppSettings("BaseInstallationDirectory")), String.Format("api/gsa/{0}/", currentUser.UserId)))
                End If
                If fld.Exists() Then
                    For Each f As IO.FileInfo In fld.GetFiles("*", IO.SearchOption.AllDirectories)
                        f.Delete()
                    Next
                End If
            End If
        End Sub

        ''' <summary>
        ''' Returns redirect directories stored in the user's AppData. An empty array is returned
        ''' when override settings enable permissions or nothing is stored. On a server whose id is
        ''' not 0, only this server's entries are returned.
        ''' </summary>
        Private Function GetUserRootVirtualDirectories(currentUser As User) As VirtualFileSystem.VirtualDirectorySecurity()
            Dim masterUserDirs As VirtualFileSystem.VirtualDirectorySecurity() = Nothing

            Dim shouldRetrieveAll As Boolean = True

            ' Override settings are fetched from this server's utilities service only when the
            ' server id is positive.
            If MonitorConfiguration.ThisServerId > 0 Then
                Dim x As New XmlField
                x.LoadXml(MonitorConfiguration.ThisServer.ServerUtilitiesService.GetOverrideSettings())

                ' A missing PermissionsEnabled value counts as False, which keeps the stored list
                ' in use.
                If CBool(x.GetValue("PermissionsEnabled", False)) Then
                    shouldRetrieveAll = False
                End If
            End If

            If shouldRetrieveAll Then
                masterUserDirs = CType(currentUser.AppData.GetObject(redirectsAppDataKey), VirtualFileSystem.VirtualDirectorySecurity())

                ' This test uses <> 0 while the override test uses > 0, so a negative server id
                ' still filters but never reads overrides. For example, with server 3 and stored
                ' entries for servers 3, 5 and 3, two entries come back.
                If MonitorConfiguration.ThisServerId <> 0 AndAlso masterUserDirs IsNot Nothing Then
                    Dim dirList As New List(Of VirtualFileSystem.VirtualDirectorySecurity)

                    For Each obj As VirtualFileSystem.VirtualDirectorySecurity In masterUserDirs
                        If obj.ServerId = MonitorConfiguration.ThisServerId Then
                            If currentUser.UserType = UserType.Admin Then
                                ' For admins, the symlink check is turned off on each entry being
                                ' returned.
                                obj.DisableSymlinkCheck = True
                            End If

                            dirList.Add(obj)
                        End If
                    Next

                    Return dirList.ToArray
                End If

                ' With server id 0, the stored array is returned unfiltered.
                If masterUserDirs IsNot Nothing Then
                    Return masterUserDirs
                End If
            End If

            Dim emptyDirs As VirtualFileSystem.VirtualDirectorySecurity() = Nothing
            ' Resizing Nothing to length 0 creates an empty array, so callers get a zero-length
            ' array rather than Nothing.
            Array.Resize(Of VirtualFileSystem.VirtualDirectorySecurity)(emptyDirs, 0)

            Return emptyDirs
        End Function

        ''' <summary>
        ''' Builds one root entry that maps ~/ onto the application's temp path, with basic-mode
        ''' permissions.
        ''' </summary>
        Private Function GetVirtualTempDirectory(currentUser As User) As VirtualFileSystem.VirtualDirectorySecurity()
            Dim rootSymlinkDirectory As New VirtualFileSystem.VirtualDirectorySecurity
            rootSymlinkDirectory.PermissionType = VirtualFileSystem.PermissionType.Root
            rootSymlinkDirectory.PermissionMode = VirtualFileSystem.PermissionMode.Basic
            ' The permission flags are combined bitwise into a single value.
            rootSymlinkDirectory.Permissions = VirtualFileSystem.Permission.ListDirectory Or
                VirtualFileSystem.Permission.ReadFile Or
                VirtualFileSystem.Permission.RenameDirectory Or
                VirtualFileSystem.Permission.RenameFile Or
                VirtualFileSystem.Permission.CreateDirectory Or
                VirtualFileSystem.Permission.WriteFile
            rootSymlinkDirectory.VirtualDirectoryName = "~/"
            rootSymlinkDirectory.DisableSymlinkCheck = True
            rootSymlinkDirectory.RootPhysicalPath = Utility.GetTempPath()

            Return {rootSymlinkDirectory}
        End Function

        ''' <summary>
        ''' Runs only with permission 13. It first clones a PHP session template folder for the
        ''' user, then creates a "User Permissions" role. With permission 12 as well, it also
        ''' creates a "Sub-Admin Permissions" role, and each role is filled from the default
        ''' permission table.
        ''' </summary>
        Private Sub AddUserPermissions(currentUser As User, con As IDatabaseProvider)
            If Security.SecurityManager.UserHasPermission(currentUser, BaseModuleDef.ModuleId, 13) Then
                ' Prepare the user's PHP session folder
                Dim d As IO.DirectoryInfo = Nothing
                If Utility.IsWebEnvironment() Then
                    d = New IO.DirectoryInfo(System.Web.HttpContext.Current.Server.MapPath("~/api/PHPSessionDirectory/"))
                Else ' Integrated
                    d = New IO.DirectoryInfo(IO.Path.Combine(IO.Path.GetFullPath(Utility.AppSettings("BaseInstallationDirectory")), "api/PHPSessionDirectory/"))
                End If
                If d.Exists Then
                    ' The first user-*.php found anywhere under the session directory marks its
                    ' folder as the template. The Exit For at the end of the loop means only that
                    ' first match is processed, and with no match nothing is copied.
                    For Each f As IO.FileInfo In d.GetFiles("user-*.php", IO.SearchOption.AllDirectories)
                        ' Each call gets a fresh folder such as PHPSessionDirectory/42/<new GUID>
                        ' for user 42.
                        Dim guidFolder As String = IO.Path.Combine(IO.Path.Combine(d.FullName, CStr(currentUser.UserId)), System.Guid.NewGuid.ToString)
                        IO.Directory.CreateDirectory(guidFolder)

                        For Each otherFile As IO.FileInfo In f.Directory.GetFiles("*", IO.SearchOption.AllDirectories)
                            If otherFile.Name Like "user-*.php" Then
                                Continue For
                            End If

                            ' The path relative to the template folder is kept so subfolders are
                            ' reproduced. CopyTo without overwrite would throw on an existing
                            ' target, which the new GUID folder avoids.
                            Dim otherFileNewPath As String = IO.Path.Combine(guidFolder, Misc.FileSystem.AbsoluteToRelativeFilePath(f.Directory.FullName, otherFile.FullName, Misc.Server.GetCurrentOperatingSystem()))
                            Dim otherFileNewFolder As String = IO.Path.GetDirectoryName(otherFileNewPath)

                            If Not IO.Directory.Exists(otherFileNewFolder) Then
                                IO.Directory.CreateDirectory(otherFileNewFolder)
                            End If

                            otherFile.CopyTo(otherFileNewPath)
                        Next

                        ' Creates an empty owner marker file; only its existence is produced here.
                        Using s As IO.FileStream = IO.File.Create(IO.Path.Combine(guidFolder, "owner"))
                            s.Close()
                        End Using

                        Dim x As New XmlField
                        Dim xPath As String = IO.Path.Combine(guidFolder, "config.xml")
                        ' The config.xml read here is the copy taken from the template folder, so
                        ' its values come from the template.
                        x.LoadFromFile(xPath)

                        ' Everything below runs only when the copied config does not already have
                        ' PhpFpmPoolCreated set to true; the flag is saved back immediately.
                        If Not CBool(x("PhpFpmPoolCreated")) Then
                            x("PhpFpmPoolCreated") = True
                            x.SaveToFile(xPath)

                            If Misc.Server.GetCurrentOperatingSystem() = OperatingSystem.Linux Then
                                Misc.Linux.SetFileOwnerAutoDetect(xPath)
                            End If

                            ' A redirect folder is made only when the socket path is exactly
                            ' /run/php-fpm. CoOwnerId is set after the GUID folder's config was
                            ' saved, so only the redirect copy carries it.
                            If CStr(x("PhpFpmSocketPath")) = "/run/php-fpm" Then
                                ' Grant ownership of per-domain apache conf
                                Dim apacheConfigPath As String = Utility.AppSettings("ApacheConfigurationPath")
                                If String.IsNullOrEmpty(apacheConfigPath) Then
                                    apacheConfigPath = Utility.AppSettings("BaseApacheConfigurationPath")
                                End If

                                If Not String.IsNullOrEmpty(apacheConfigPath) Then
                                    If IO.Directory.Exists(apacheConfigPath) Then
                                        Dim r As New IO.DirectoryInfo(IO.Path.Combine(apacheConfigPath, "TCAFolderRedirects"))
                                        If r.Exists Then
                                            ' The redirect folder reuses the GUID name, linking it
                                            ' to the session copy.
                                            Dim newUserDir As String = IO.Path.Combine(r.FullName, IO.Path.GetFileName(guidFolder))
                                            Dim newConfigPath As String = IO.Path.Combine(newUserDir, "config.xml")
                                            IO.Directory.CreateDirectory(newUserDir)
                                            x("CoOwnerId") = currentUser.UserId
                                            x.SaveToFile(newConfigPath)

                                            If Misc.Server.GetCurrentOperatingSystem() = OperatingSystem.Linux Then
                                                Misc.Linux.SetFileOwnerAutoDetect(newConfigPath)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        If Misc.Server.GetCurrentOperatingSystem() = OperatingSystem.Linux Then
                            ' Ownership is set recursively after all copies, the marker and the
                            ' config are written, so it covers them all.
                            Misc.Linux.SetDirectoryOwnerAutoDetect(guidFolder, True)
                        End If

                        ' Do not process more than one session php file (to prevent redundancy)
                        Exit For
                    Next
                End If

                ' User permissions
                Dim userRole As New Objects.Role()
                ' The role is saved before its RoleId is passed on, because the permission rows
                ' created next refer to that id.
                userRole.SetDatabaseManager(con)
                userRole.Name = "User Permissions"
                userRole.OwnerId = currentUser.UserId
                userRole.RoleType = RoleType.User
                userRole.Enabled = True
                userRole.GenerateKey()
                userRole.Save()
                userRole.DestroyDbReference()

                ' Apply permissions to role
                AddUserPermissionsFromDefaults(con, currentUser, userRole.RoleId, Security.PermissionType.User)

                ' Sub-admin permissions
                If Security.SecurityManager.UserHasPermission(currentUser, BaseModuleDef.ModuleId, 12) Then
                    ' Reuses the same variable for a second role of RoleType.SubAdmin, built in
                    ' the same order.
                    userRole = New Objects.Role()
                    userRole.SetDatabaseManager(con)
                    userRole.Name = "Sub-Admin Permissions"
                    userRole.OwnerId = currentUser.UserId
                    userRole.RoleType = RoleType.SubAdmin
                    userRole.Enabled = True
                    userRole.GenerateKey()
                    userRole.Save()
                    userRole.DestroyDbReference()

                    ' Apply permissions to role
                    AddUserPermissionsFromDefaults(con, currentUser, userRole.RoleId, Security.PermissionType.SubAdmin)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Copies default permission rows of one type onto a role. A row whose GroupName is NULL or
        ''' blank always applies; otherwise the user must hold the groups parsed from it. An empty
        ''' table adds nothing.
        ''' </summary>
        Private Sub AddUserPermissionsFromDefaults(con As IDatabaseProvider, currentUser As User, roleId As Integer, permissionKind As SolneZa.SDK.Security.PermissionType)
            ' The enum is converted to its integer value, so the SQL text contains only a number.
            Dim newPermissionType As Integer = permissionKind
            Dim newRolePermissionTable As DataTable = con.Execute(String.Format("SELECT * FROM tblDefaultUserPermissions WHERE PermissionType = {0}", newPermissionType))
            For Each row As DataRow In newRolePermissionTable.Rows
                ' The DBNull test comes first because CStr on DBNull.Value throws.
                If Not IsDBNull(row("GroupName")) AndAlso Not String.IsNullOrEmpty(CStr(row("GroupName")).Trim) Then
                    Dim parser As New Security.PermissionsParser(CStr(row("GroupName")))
                    If Not Security.SecurityManager.UserHasGroupPermissions(currentUser, parser.Groups) Then
                        Continue For
                    End If
                End If

                Dim permission As New RolePermission
                permission.SetDatabaseManager(con)
                permission.RoleId = roleId
                permission.ModuleId = CStr(row("ModuleId"))
                permission.PermissionId = CType(row("PermissionId"), Integer)
                permission.Save()
                permission.DestroyDbReference()
            Next
        End Sub

        ''' <summary>
        ''' Counts the user's packages with PackageStatus 1 and returns true when the count is above
        ''' zero; no rows or a count of 0 gives false.
        ''' </summary>
        Private Function HasLivePackages(currentUser As User, ByRef args As Integration.IntegrationEventArgs) As Boolean
            Dim returnValue As Boolean

            Dim c As IDatabaseProvider = args.Connection
            Dim connected As Boolean = False

            Try
                Dim d As DataTable = c.Execute(String.Format("SELECT COUNT(*) ""Count"" FROM tblUserPackages WHERE UserId = {0} AND PackageStatus = 1", currentUser.UserId))
                ' A count of 2 gives True; a count of 0 gives False.
                returnValue = (d.Rows.Count > 0 AndAlso CType(d.Rows(0)(0), Integer) > 0)
            Finally
                If connected AndAlso c Is Nothing Then
                    c.Disconnect()
                    c = Nothing
                End If
            End Try

            Return returnValue
        End Function

        ''' <summary>
        ''' When the flag is false, no package is touched; otherwise every package of the user gets
        ''' Suspend(False).
        ''' </summary>
        Private Sub SuspendUserPackages(currentUser As User, con As IDatabaseProvider, suspendSubUserPackages As Boolean)
            If suspendSubUserPackages Then
                Dim u As ObjectList = UserPackage.GetUserPackages(currentUser.UserId)
                For Each p As UserPackage In u
                    p.Suspend(False)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Mirrors SuspendUserPackages, calling Unsuspend(False) on each package only when the flag
        ''' is true.
        ''' </summary>
        Private Sub UnsuspendUserPackages(currentUser As User, con As IDatabaseProvider, unsuspendSubUserPackages As Boolean)
            If unsuspendSubUserPackages Then
                Dim u As ObjectList = UserPackage.GetUserPackages(currentUser.UserId)
                For Each p As UserPackage In u
                    p.Unsuspend(False)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Lists servers first and then packages. Each entry key is the object's full type name, an
        ''' underscore and its id, such as a server with id 7 ending in "_7".
        ''' </summary>
        Private Function GetUserServiceInfo(currentUser As User) As UserServiceInfo()
            Dim services As New List(Of UserServiceInfo)

            ' Add virtual servers
            For Each s As Server In Server.GetServers(currentUser.UserId, False, String.Empty)
                Dim settingsUrl As String
                ' Virtual servers link to vservers.aspx and others to settings.aspx, with the same
                ' query string.
                If s.IsVirtual Then
                    settingsUrl = String.Format("vservers.aspx?p=editSettings&sid={0}", s.ServerId)
                Else
                    settingsUrl = String.Format("settings.aspx?p=editSettings&sid={0}", s.ServerId)
                End If

                ' IIf returns Object and evaluates both branches, hence the CType. A disabled
                ' server is reported as Suspended and flagged suspended.
                services.Add(New UserServiceInfo(String.Format("{0}_{1}", s.GetType().ToString(), s.ServerId), s.Name, settingsUrl, CType(IIf(s.Enabled, BillingStatus.Active, BillingStatus.Suspended), BillingStatus), Not s.Enabled))
            Next

            ' Add packages
            For Each p As UserPackage In UserPackage.GetUserPackages(currentUser.UserId)
                ' Packages take their billing status as stored and are flagged suspended only when
                ' Status is PackageStatus.Suspended.
                services.Add(New UserServiceInfo(String.Format("{0}_{1}", p.GetType().ToString(), p.UserPackageId), p.PackageName, String.Format("packages.aspx?p=edit&upid={0}", p.UserPackageId), p.BillingStatus, p.Status = PackageStatus.Suspended))
            Next

            Return services.ToArray
        End Function

        ''' <summary>
        ''' The sender must be a User, or the cast throws before any command runs.
        ''' </summary>
        Public Overrides Function ProcessCommand(sender As Object, args As Integration.IntegrationEventArgs) As Integration.CommandResponse
            Dim currentUser As User = CType(sender, User)

            Select Case args.Command
                Case Is = "AddUserPermissions"
                    AddUserPermissions(currentUser, args.Connection)
                    Return New Integration.CommandResponse(ModuleId, Integration.ReturnStatus.Ok)
                Case Is = "HasLivePackages"
                    ' The boolean result is carried in the status as ReturnTrue or ReturnFalse
                    ' rather than as data.
                    Return New Integration.CommandResponse(ModuleId, CType(IIf(HasLivePackages(currentUser, args), Integration.ReturnStatus.ReturnTrue, Integration.ReturnStatus.ReturnFalse), Integration.ReturnStatus))
                Case Is = "GetVirtualTempDirectory"
                    Return New Integration.CommandResponse(ModuleId, GetVirtualTempDirectory(currentUser), Integration.ReturnStatus.Ok)
                Case Is = "GetUserRootVirtualDirectories"
                    Return New Integration.CommandResponse(ModuleId, GetUserRootVirtualDirectories(currentUser), Integration.ReturnStatus.Ok)
                Case Is = "RemoveBillingClientRelatedObjects"
                    RemoveBillingClientRelatedObjects(currentUser, args.Connection)
                    Return New Integration.CommandResponse(ModuleId, Integration.ReturnStatus.Ok)
                Case Is = "SuspendUserPackages"
                    ' The flag is read from Arguments(1), and a value that cannot convert to
                    ' Boolean throws here.
                    SuspendUserPackages(currentUser, args.Connection, CType(args.Arguments(1), Boolean))
                    Return New Integration.CommandResponse(ModuleId, Integration.ReturnStatus.Ok)
                Case Is = "UnsuspendUserPackages"
                    UnsuspendUserPackages(currentUser, args.Connection, CType(args.Arguments(1), Boolean))
                    Return New Integration.CommandResponse(ModuleId, Integration.ReturnStatus.Ok)
                Case Is = "GetUserServiceInfo"
                    Return New Integration.CommandResponse(ModuleId, GetUserServiceInfo(currentUser), Integration.ReturnStatus.Ok)
            End Select

            ' Any command name not matched above is answered with NotImplemented.
            Return New Integration.CommandResponse(ModuleId, Integration.ReturnStatus.NotImplemented)
        End Function
    End Class
End Namespace
