''' <summary>
''' Arguments of the IFileServer and IFileServerShare events.
''' </summary>
Friend NotInheritable Class ClientConnectedEventArgs
	Inherits EventArgs
End Class

Friend NotInheritable Class ClientDisconnectedEventArgs
	Inherits EventArgs
End Class

Friend NotInheritable Class TransferStartedEventArgs
	Inherits EventArgs
End Class

Friend NotInheritable Class TransferCompletedEventArgs
	Inherits EventArgs
End Class
