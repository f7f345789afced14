Namespace Resources.Objects
    ''' <summary>
    ''' Column names of the role permissions table (see Role.TableName).
    ''' </summary>
    Public NotInheritable Class RolePermission
        Public Const Column_ModuleId As String = "ModuleId"
        Public Const Column_PermissionId As String = "PermissionId"
    End Class
End Namespace
