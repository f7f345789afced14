' Adds typed accessors to the SDK's FileServer for the game hosting module's file server settings.
' Each one reads one entry from the module settings block with a fallback. Game download defaults
' to enabled and fast download to disabled. The two path defaults are built by String.Format,
' which places a root path constant into a default template. The fast download folder template
' defaults to the GameIdTemplate constant.
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects

Namespace Objects.Extensions
    Public Module FileServer

        <System.Runtime.CompilerServices.Extension>
        Public Function GetGameFilesPath(fileServer As SolneZa.SDK.Objects.FileServer) As String
            ' The default path string is formatted on every call, even when a stored path exists,
            ' because it is evaluated before GetValue runs.
            Return CStr(ObjectBase.GetGameHostingModuleSettings(fileServer).GetValue(FileServerSettings.GameFilesPath, String.Format(FileServerSettings.GameFilesPathDefault, FileServerSettings.RootGameFilesPath)))
        End Function

        <System.Runtime.CompilerServices.Extension>
        Public Function IsGameDownloadEnabled(fileServer As SolneZa.SDK.Objects.FileServer) As Boolean
            Return CBool(ObjectBase.GetGameHostingModuleSettings(fileServer).GetValue(FileServerSettings.EnableGameDownload, True))
        End Function

        <System.Runtime.CompilerServices.Extension>
        Public Function GetFastDownloadFilesPath(fileServer As SolneZa.SDK.Objects.FileServer) As String
            Return CStr(ObjectBase.GetGameHostingModuleSettings(fileServer).GetValue(FileServerSettings.FastDownloadFilesPath, String.Format(FileServerSettings.FastDownloadFilesPathDefault, FileServerSettings.RootFastDownloadFilesPath)))
        End Function

        <System.Runtime.CompilerServices.Extension>
        Public Function IsFastDownloadEnabled(fileServer As SolneZa.SDK.Objects.FileServer) As Boolean
            Return CBool(ObjectBase.GetGameHostingModuleSettings(fileServer).GetValue(FileServerSettings.EnableFastDownload, False))
        End Function

        <System.Runtime.CompilerServices.Extension>
        Public Function GetFastDownloadFolderTemplate(fileServer As SolneZa.SDK.Objects.FileServer) As String
            Return CStr(ObjectBase.GetGameHostingModuleSettings(fileServer).GetValue(FileServerSettings.FastDownloadFolderTemplate, FileServerSettings.GameIdTemplate))
        End Function
    End Module
End Namespace
