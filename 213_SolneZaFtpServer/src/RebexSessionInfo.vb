''' <summary>
''' Per-session settings: a virtual directory set, upload and download limits starting at zero, and
''' two account-kind flags starting False.
''' </summary>
Public Class RebexSessionInfo
    Public Property VirtualDirs As SDK.VirtualFileSystem.VirtualDirectories
    Public Property UploadLimit As Integer = 0
    Public Property DownloadLimit As Integer = 0
    Public Property IsSystemAccount As Boolean = False
    Public Property IsFileServerAccount As Boolean = False
End Class
