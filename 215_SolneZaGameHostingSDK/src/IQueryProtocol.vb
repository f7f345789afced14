''' <summary>
''' Extends game monitor protocol queries
''' </summary>
Public Interface IQueryProtocol

    ''' <summary>
    ''' Handles query requests sent by the Game Monitor
    ''' </summary>
    ''' <param name="queryProtocol">Protocol name</param>
    ''' <param name="ipAddress">Server IP</param>
    ''' <param name="queryPort">Server Port</param>
    ''' <param name="rootDirectory">Service root directory</param>
    ''' <param name="serviceId">Service ID</param>
    ''' <returns>Detected number of players</returns>
    ''' <remarks>If you need to implement a new query protocol, throw an argument exception if the protocol parameter does not match your protocol</remarks>
    Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String

End Interface
