Partial Public Class Utility

    ''' <summary>
    ''' Failed sign-ins from one address after which it is refused (Network.IsBannedIp).
    ''' </summary>
    Public Const DEFAULT_MaxFailedPasswordAttempts As Integer = 5

    ''' <summary>
    ''' PageLoadVariables key of the server selected by the request's serverId.
    ''' </summary>
    Public Const SelectedServerId As String = "SelectedServer"

End Class
