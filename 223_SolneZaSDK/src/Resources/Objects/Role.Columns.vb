Namespace Resources.Objects
    ''' <summary>
    ''' Table and column names of roles (ClassName) and of their permissions (TableName, PrimaryKeys);
    ''' both tables key the role by Column_RoleId.
    ''' </summary>
    Partial Public Class Role
        Public Const ClassName As String = "tc_roles"
        Public Const Title As String = "Role"
        Public Const TableName As String = "SolneZa_RolePermissions"
        Public Const PrimaryKeys As String = "role_id,ModuleId,PermissionId"
        Public Const Column_RoleId As String = "role_id"
        Public Const Column_Name As String = "display_name"
        Public Const Column_Enabled As String = "enabled"
        Public Const Column_RoleType As String = "role_type"
        Public Const Column_IsSubAdminRole As String = "is_sub_admin_role"
        Public Const Column_OwnerId As String = "role_owner_id"
        Public Const Column_ResellerThemeLimit As String = "reseller_theme_limit"
    End Class
End Namespace
