Namespace Security
    ''' <summary>
    ''' This is not a Flags enum, so each member is a single id. A member without a value counts on
    ''' from the one above it; for example, ChangePassword is 11.
    ''' </summary>
    Public Enum StandardPermission
        ''' <summary>
        ''' An unset field holds 0, which is Administrator, not None.
        ''' </summary>
        None = -1
        Administrator
        EditServers
        SubAdminViewMyUsers
        SubAdminEditMyUsers
        SubAdminCreateMyUsers
        SubAdminDeleteMyUsers
        SubAdminEnableSuspendMyUsers = 16
        ''' <summary>
        ''' Counting restarts at 6 here, so the next three members are 7 to 9.
        ''' </summary>
        SubAdminViewMyUserRoles = 6
        SubAdminEditMyUserRoles
        SubAdminCreateMyUserRoles
        SubAdminDeleteMyUserRoles
        SubAdminViewServerSettings = 26
        SubAdminServerResources = 22
        SubAdminEditServerSettings = 27
        SubAdminViewIps = 37
        SubAdminEditIps = 38
        EditOwnProfile = 10
        ChangePassword
        CreateSubAdmins
        CreateOwnUsers
        CreateOwnRoles
        GrantCreateUsersPermission
        GrantCreateSubAdminsPermission = 17
        ExportThemes = 23
        ImportThemes = 24
        CreateSubUsers = 25
        SubAdminViewUserPackages = 18
        SubAdminEditUserPackages
        SubAdminCreateUserPackages
        SubAdminDeleteUserPackages
        ViewServers = 28
        EditServersIps = 29
        ViewServersIps = 30
        ViewDatacenters = 31
        EditDatacenters = 32
        ''' <summary>Game hosting: lists take in the services of the user's sub users.</summary>
        ManageRecursiveGames = 33
        ''' <summary>Task scheduler: the role's users see only their own tasks.</summary>
        NonAdminUsers = 34
        ''' <summary>Support staff: may open services of other users.</summary>
        SupportManage = 35
        ViewHiddenPages = 36
    End Enum
End Namespace
