Namespace Global.SolneZa.Interfaces.Security
    ''' <summary>
    ''' Access levels of a module's permission category, checked with
    ''' SecurityManager.UserHasPermission(user, category, level).
    ''' </summary>
    Public Enum AccessRight
        Read = 1
        Write = 2
        FullControl = 3
    End Enum
End Namespace
