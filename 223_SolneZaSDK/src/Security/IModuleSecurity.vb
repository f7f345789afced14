' Module hook: gives its flags Type and decides whether a User meets a PermissionInfo.
Imports SolneZa.SDK.Objects

Namespace Security
    Public Interface IModuleSecurity
        Function GetFlagsType() As Type

        Function UserHasRequiredPermission(user As User, requiredPermission As PermissionInfo) As Boolean
    End Interface
End Namespace
