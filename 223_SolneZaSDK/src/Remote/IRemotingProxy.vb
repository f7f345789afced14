' Smallest remote contract, made up of only a Ping method.
Namespace Remote
    Public Interface IRemotingProxy
        Sub Ping()
    End Interface
End Namespace
