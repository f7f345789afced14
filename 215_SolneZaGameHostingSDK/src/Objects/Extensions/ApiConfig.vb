' Adds typed accessors to the SDK's ApiConfig for entries stored in the game hosting module's XML
' settings block. Each function reads that block through the GetGameHostingModuleSettings
' extension and converts one entry. Most pass GetValue a fallback: LessSlots for both server
' selection methods, 0 for the three reseller package ids, and True for the two
' fail-if-service-not-found flags.
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects

Namespace Objects.Extensions
    Public Module ApiConfig

        Private _globalSettings As XmlField

        <System.Runtime.CompilerServices.Extension>
        Public Function GetServerIds(ApiConfig As SolneZa.SDK.Objects.ApiConfig) As String()
            ' The two id lookups index the settings directly instead of calling GetValue, so they
            ' take no fallback. When the indexed value is Nothing, the result becomes a
            ' one-element array holding "-1".
            Dim value As String() = CType(ObjectBase.GetGameHostingModuleSettings(ApiConfig)(ApiConfigSettings.GameServerIds), String())
            If value Is Nothing Then
                ' New String(0) declares an upper bound of 0, so the array has exactly one
                ' element.
                value = New String(0) {"-1"}
            End If
            Return value
        End Function

        <System.Runtime.CompilerServices.Extension>
        Public Function GetTeamSpeakServerIds(ApiConfig As SolneZa.SDK.Objects.ApiConfig) As String()
            Dim value As String() = CType(ObjectBase.GetGameHostingModuleSettings(ApiConfig)(ApiConfigSettings.TeamSpeakServerIds), String())
            If value Is Nothing Then
                value = New String(0) {"-1"}
            End If
            Return value
        End Function

        <System.Runtime.CompilerServices.Extension>
        Public Function GetServerSelectionMethod(ApiConfig As SolneZa.SDK.Objects.ApiConfig) As ServerSelectionMethod
            ' CInt turns the stored value into a number, and that Integer is converted to
            ' ServerSelectionMethod implicitly on return.
            Return CInt(ObjectBase.GetGameHostingModuleSettings(ApiConfig).GetValue(ApiConfigSettings.ServerSelectionMethod, ServerSelectionMethod.LessSlots))
        End Function

        <System.Runtime.CompilerServices.Extension>
        Public Function GetTeamSpeakServerSelectionMethod(ApiConfig As SolneZa.SDK.Objects.ApiConfig) As ServerSelectionMethod
            Return CInt(ObjectBase.GetGameHostingModuleSettings(ApiConfig).GetValue(ApiConfigSettings.TeamSpeakServerSelectionMethod, ServerSelectionMethod.LessSlots))
        End Function

        <System.Runtime.CompilerServices.Extension>
        Public Function GetGameResellerPackage(ApiConfig As SolneZa.SDK.Objects.ApiConfig) As Integer
            ' Callers get 0 here when no reseller package entry has been stored.
            Return CInt(ObjectBase.GetGameHostingModuleSettings(ApiConfig).GetValue(ApiConfigSettings.GameResellerPackage, 0))
        End Function

        <System.Runtime.CompilerServices.Extension>
        Public Function GetVoiceResellerPackage(ApiConfig As SolneZa.SDK.Objects.ApiConfig) As Integer
            Return CInt(ObjectBase.GetGameHostingModuleSettings(ApiConfig).GetValue(ApiConfigSettings.VoiceResellerPackage, 0))
        End Function

        <System.Runtime.CompilerServices.Extension>
        Public Function GetTeamSpeakResellerPackage(ApiConfig As SolneZa.SDK.Objects.ApiConfig) As Integer
            Return CInt(ObjectBase.GetGameHostingModuleSettings(ApiConfig).GetValue(ApiConfigSettings.TeamSpeakResellerPackage, 0))
        End Function

        <System.Runtime.CompilerServices.Extension>
        Public Function GetFailIfServiceNotFoundDelete(ApiConfig As SolneZa.SDK.Objects.ApiConfig) As Boolean
            Return CBool(ObjectBase.GetGameHostingModuleSettings(ApiConfig).GetValue(ApiConfigSettings.FailIfServiceNotFoundDelete, True))
        End Function

        <System.Runtime.CompilerServices.Extension>
        Public Function GetFailIfServiceNotFoundSuspend(ApiConfig As SolneZa.SDK.Objects.ApiConfig) As Boolean
            Return CBool(ObjectBase.GetGameHostingModuleSettings(ApiConfig).GetValue(ApiConfigSettings.FailIfServiceNotFoundSuspend, True))
        End Function

    End Module
End Namespace
