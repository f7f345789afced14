' Reads the game hosting module's per-IP flags from an SDK ServerIp's settings block. The two Is
' functions treat a missing flag as False. HasSetGameHostingEnabled passes Nothing as its
' fallback, so it reports whether the game hosting flag was stored at all, whatever its value.
Imports SolneZa.SDK.Objects

Namespace Objects.Extensions
    Public Module ServerIps

        <System.Runtime.CompilerServices.Extension>
        Public Function IsGameHostingEnabled(serverIp As SolneZa.SDK.Objects.ServerIp) As Boolean
            Return CBool(ObjectBase.GetGameHostingModuleSettings(serverIp).GetValue(ServerIpsSettings.GameHostingEnabled, False))
        End Function

        <System.Runtime.CompilerServices.Extension>
        Public Function IsVoiceHostingEnabled(serverIp As SolneZa.SDK.Objects.ServerIp) As Boolean
            Return CBool(ObjectBase.GetGameHostingModuleSettings(serverIp).GetValue(ServerIpsSettings.VoiceHostingEnabled, False))
        End Function

        <System.Runtime.CompilerServices.Extension>
        Public Function HasSetGameHostingEnabled(serverIp As SolneZa.SDK.Objects.ServerIp) As Boolean
            Return ObjectBase.GetGameHostingModuleSettings(serverIp).GetValue(ServerIpsSettings.GameHostingEnabled, Nothing) IsNot Nothing
        End Function

    End Module
End Namespace
