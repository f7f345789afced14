''' <summary>
''' Names shared by several classes: cache keys, app-setting names, firewall categories and module
''' commands.
''' </summary>
Public NotInheritable Class Constants

    Public NotInheritable Class Items
        Public Const SecurityAttackModeBanCategoryAppSettingName As String = "SecurityAttackModeBanCategory"
        Public Const SecurityAttackModeBanCategory As String = "SolneZaAttackModeBan"
        Public Const SecurityAttackModeBanPermanentCategory As String = "SolneZaAttackModePermanentBan"
        Public Const SecurityConfigNextRefresh As String = "SecurityConfigNextRefresh"
        Public Const ResolveIpKey As String = "ResolveIp_{0}"
    End Class

    Public NotInheritable Class Server
        Public Const SuspendCommand As String = "ServerSuspend"
        Public Const UnsuspendCommand As String = "ServerUnsuspend"
    End Class

End Class
