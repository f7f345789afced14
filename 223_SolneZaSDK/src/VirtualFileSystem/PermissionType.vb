' Kinds of path rule, numbered 0 to 11 in order; Root is zero, the default.
Namespace VirtualFileSystem
    Public Enum PermissionType
        Root
        File
        FilePath
        SubDirectoryPath
        Directory
        Filter
        FilesInDirectoryOnly
        DirectoryAndFilters
        AllSubdirectories
        AllowedExtensions
        RelativeDirectory
        RegularExpression
    End Enum
End Namespace
