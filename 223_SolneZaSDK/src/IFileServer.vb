Imports SolneZa.SDK.VirtualFileSystem

''' <summary>
''' Represents a file transfer server host.
''' </summary>
Friend Interface IFileServer

	''' <summary>
	''' Starts the server on the specified address with the given root directory.
	''' </summary>
	Function Start(address As String, hostNames As String(), root As VirtualDirectory) As Boolean

	''' <summary>
	''' Occurs when a client connects.
	''' </summary>
	Event ClientConnected(sender As Object, e As ClientConnectedEventArgs)

	''' <summary>
	''' Occurs when a client disconnects.
	''' </summary>
	Event ClientDisconnected(sender As Object, e As ClientDisconnectedEventArgs)

	''' <summary>
	''' The port is set apart from the address passed to Start.
	''' </summary>
	Sub SetPort(port As Integer)

	''' <summary>
	''' Switches the server on or off separately from Start.
	''' </summary>
	Sub SetEnabled(enabled As Boolean)

	Sub SetWelcomeMessage(message As String)

End Interface
