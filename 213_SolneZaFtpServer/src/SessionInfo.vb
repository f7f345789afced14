Imports CleverComponents.InetSuite
Imports SolneZa.SDK
Imports SolneZa.SDK.VirtualFileSystem
Public Class SessionInfo
	''' <summary>
	''' Creates a new instance of the SessionInfo class.
	''' </summary>
	''' <param name="connection">The user's connection.</param>
	''' <remarks>Do NOT access connection through the VirtualDirs or Username.  These variables will not yet be set.</remarks>
	Public Sub New(connection As UserConnection)
		DownloadLimit = 0
		UploadLimit = 0
		Me.Connection = connection
	End Sub

	''' <summary>
	''' Gets or sets the user connection.
	''' </summary>
	Public Property Connection As UserConnection

	''' <summary>
	''' Gets or sets the virtual directories for the session.
	''' </summary>
	Public Property VirtualDirs As VirtualDirectories

	''' <summary>
	''' Gets or sets the upload limit (in bytes) per second for the session.
	''' </summary>
	Public Property UploadLimit() As Integer = 0

	''' <summary>
	''' Gets or sets the download limit (in bytes) per second for the session.
	''' </summary>
	Public Property DownloadLimit() As Integer = 0

	''' <summary>
	''' Gets or sets whether the current user is a system account.
	''' </summary>
	Public Property IsSystemAccount() As Boolean = False

	''' <summary>
	''' Gets or sets whether the current user is the built-in FileServer account
	''' </summary>
	Public Property IsFileServerAccount() As Boolean = False

	''' <summary>
	''' Closes this connection. Once closed, the connection can not be accessed again.
	''' </summary>
	Public Sub Close()
		' Errors from Close are swallowed so that Dispose still runs, and errors from Dispose
		' are swallowed so that the virtual folders are still released. A second call, with
		' Connection already Nothing, therefore returns without throwing.
		Try
			Try
				Try
					Connection.Close(False)
				Catch
				End Try
			Finally
				Connection.Dispose()
			End Try
		Catch
		End Try
		Connection = Nothing

		' VirtualDirs is not set by the constructor, so it may still be Nothing here.
		If Not VirtualDirs Is Nothing Then
			VirtualDirs.Clear()
		End If
		VirtualDirs = Nothing
	End Sub

End Class
