Namespace VirtualFileSystem
    ''' <summary>
    ''' Basic is 0 and is the default; None is 2.
    ''' </summary>
    Public Enum PermissionMode
        Basic
        Advanced
        None
    End Enum
End Namespace
