Namespace ModuleSDK
    ''' <summary>
    ''' Where the game hosting module keeps its settings file, and the key prefix of the current
    ''' user's settings in it.
    ''' </summary>
    Public NotInheritable Class Utility

        ''' <summary>
        ''' GameHosting.xml in the shared settings folder.
        ''' </summary>
        Public Shared Function GetModuleSettingPath() As String
            Return IO.Path.Combine(SolneZa.SDK.Utility.GetSharedPath(), ModuleInfo.ModuleId & ".xml")
        End Function

        ''' <summary>
        ''' "User" and the id of the signed-in user; "User0" outside an authenticated web request.
        ''' </summary>
        Public Shared Function GetUserSettingPath() As String
            Dim userId As Integer = 0
            If SolneZa.SDK.Utility.IsWebEnvironment() AndAlso SolneZa.SDK.Session.IsAuthenticated() Then userId = SolneZa.SDK.Session.GetCurrentUser().UserId
            Return "User" & userId.ToString(Globalization.CultureInfo.InvariantCulture)
        End Function

    End Class
End Namespace
