Namespace CommandLine
    Friend Class Dummy1
    End Class
End Namespace
Namespace TwoFactor
    Friend Class Dummy1
    End Class
End Namespace
Namespace Steam
    Friend Class Dummy1
    End Class
End Namespace
Namespace GameServerInfo
    Friend Class Dummy1
    End Class
End Namespace
Namespace Quotas
    Friend Class Dummy1
    End Class
End Namespace
Namespace ThreadPool
    Friend Class Dummy1
    End Class
End Namespace
Friend Class Dummy0
End Class
