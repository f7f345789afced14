' Permission mode; Basic is zero and the default, and None is 2.
Namespace VirtualFileSystem
    Public Enum PermissionMode
        Basic
        Advanced
        None
        AllowOnly
        Deny
        DenyAll
        FullControl
    End Enum
End Namespace
