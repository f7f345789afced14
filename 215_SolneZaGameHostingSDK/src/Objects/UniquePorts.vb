Namespace Objects
''' <summary>
''' Defines service port detection type
''' </summary>
Public Enum UniquePorts
    ''' <summary>
    ''' Checks server by server and by each server IP
    ''' </summary>
    ServerIp = 0

    ''' <summary>
    ''' Checks all servers assigned to the same datacenter as the parent server
    ''' </summary>
    Datacenter = 1

    ''' <summary>
    ''' Checks all servers
    ''' </summary>
    Universal = 2

    ''' <summary>
    ''' Checks all servers same as parent
    ''' </summary>
    Server = 3
End Enum
End Namespace
