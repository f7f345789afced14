Namespace VirtualFileSystem
    ''' <summary>
    ''' Root is 0, the value an unset field holds.
    ''' </summary>
    Public Enum PermissionType
        Root
        File
        FilePath
        SubDirectoryPath
    End Enum
End Namespace
