Imports SolneZa.SDK.VirtualFileSystem

''' <summary>
''' Represents a share that is served by a file transfer server.
''' </summary>
Friend Interface IFileServerShare

	''' <summary>
	''' Mounts the share on the specified path.
	''' </summary>
	Function Mount(path As String, root As VirtualDirectory) As Boolean

	''' <summary>
	''' Occurs when a transfer starts.
	''' </summary>
	Event TransferStarted(sender As Object, e As TransferStartedEventArgs)

	''' <summary>
	''' Occurs when a transfer completes.
	''' </summary>
	Event TransferCompleted(sender As Object, e As TransferCompletedEventArgs)

	''' <summary>
	''' Applies to this share alone, apart from the server's own SetEnabled.
	''' </summary>
	Sub SetEnabled(enabled As Boolean)

	Function GetQuota() As Long

	''' <summary>
	''' A Long quota allows values beyond the Integer range.
	''' </summary>
	Sub SetQuota(quota As Long)

	''' <summary>
	''' The name can be read here but has no setter on this interface.
	''' </summary>
	Function GetName() As String

End Interface
