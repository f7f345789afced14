' Serializable file change kind; Created is zero and the default.
Namespace VirtualFileSystem
    <Serializable>
    Public Enum FileAction
        Created
        Deleted
        Renamed
    End Enum
End Namespace
