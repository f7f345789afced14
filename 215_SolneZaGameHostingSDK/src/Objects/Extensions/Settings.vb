Namespace Objects.Extensions

    ''' <summary>
    ''' Keys of the game hosting module settings kept on a file server.
    ''' </summary>
    Public NotInheritable Class FileServerSettings
        Public Const GameFilesPath As String = "GameFilesPath"
        Public Const FastDownloadFilesPath As String = "FastDownloadFilesPath"
        Public Const EnableGameDownload As String = "EnableGameDownload"
        Public Const EnableFastDownload As String = "EnableFastDownload"
        Public Const FastDownloadFolderTemplate As String = "FastDownloadFolderTemplate"
        ''' <summary>Default folders under the FTP root of the file server.</summary>
        Public Const GameFilesPathDefault As String = "{0}GameFiles"
        Public Const FastDownloadFilesPathDefault As String = "{0}FastDownload"
        Public Const RootGameFilesPath As String = "/"
        Public Const RootFastDownloadFilesPath As String = "/"
        ''' <summary>Default fast download folder: one folder per game.</summary>
        Public Const GameIdTemplate As String = "$[Game.GameId]"
    End Class

    ''' <summary>
    ''' Keys of the game hosting module settings kept on an API config.
    ''' </summary>
    Public NotInheritable Class ApiConfigSettings
        Public Const GameServerIds As String = "GameServerIds"
        Public Const TeamSpeakServerIds As String = "TeamSpeakServerIds"
        Public Const ServerSelectionMethod As String = "ServerSelectionMethod"
        Public Const TeamSpeakServerSelectionMethod As String = "TeamSpeakServerSelectionMethod"
        Public Const GameResellerPackage As String = "GameResellerPackage"
        Public Const VoiceResellerPackage As String = "VoiceResellerPackage"
        Public Const TeamSpeakResellerPackage As String = "TeamSpeakResellerPackage"
        Public Const FailIfServiceNotFoundDelete As String = "FailIfServiceNotFoundDelete"
        Public Const FailIfServiceNotFoundSuspend As String = "FailIfServiceNotFoundSuspend"
    End Class

    ''' <summary>
    ''' Keys of the game hosting module settings kept on a server IP.
    ''' </summary>
    Public NotInheritable Class ServerIpsSettings
        Public Const GameHostingEnabled As String = "GameHostingEnabled"
        Public Const VoiceHostingEnabled As String = "VoiceHostingEnabled"
    End Class

End Namespace
