' File rights as bits; None is 1, not 0. Read, Write and Delete group several bits, and All is
' 510, every bit from 2 to 256 but not SkipDirectoryListingSecurity (512).
Namespace VirtualFileSystem
    <Flags()>
    Public Enum Permission
        None = 1
        ReadFile = 2
        WriteFile = 4
        DeleteFile = 8
        RenameFile = 16
        ListDirectory = 32
        CreateDirectory = 64
        DeleteDirectory = 128
        RenameDirectory = 256
        SkipDirectoryListingSecurity = 512
        Read = ReadFile Or ListDirectory
        Write = WriteFile Or CreateDirectory Or RenameFile Or RenameDirectory
        Delete = DeleteFile Or DeleteDirectory
        All = Read Or Write Or Delete
    End Enum
End Namespace
