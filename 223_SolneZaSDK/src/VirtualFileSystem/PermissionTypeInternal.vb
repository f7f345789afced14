Namespace VirtualFileSystem
    ''' <summary>
    ''' Kind of a specific permission that VirtualDirectory keeps for a file or a sub directory.
    ''' </summary>
    Friend Enum PermissionTypeInternal
        File
        SubDirectoryPath
    End Enum
End Namespace
