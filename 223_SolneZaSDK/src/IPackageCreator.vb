''' <summary>
''' Creates a file package.
''' </summary>
Friend Interface IPackageCreator

	Delegate Sub CompressedFileEventHandler(sender As Object, e As PackageCompressedFileEventArgs)
	Delegate Sub CompressProgressEventHandler(sender As Object, e As PackageCompressProgressEventArgs)

	Event CompressedFile As CompressedFileEventHandler
	Event CompressProgress As CompressProgressEventHandler

	Property ThrowExceptions As Boolean
	ReadOnly Property ExtractionSize As Long
	ReadOnly Property SupportsProgress As Boolean
	ReadOnly Property MaxCompressionLevel As Integer
	ReadOnly Property MinCompressionLevel As Integer
	Property CompressionLevel As Integer
	ReadOnly Property SupportsCompressionLevel As Boolean

	Function CreatePackage(directory As String, files As String(), baseDirectory As VirtualFileSystem.VirtualDirectory) As Boolean
	Sub SetPassword(password As String)

End Interface

Friend NotInheritable Class PackageCompressedFileEventArgs
	Inherits EventArgs

	Private _fileName As String

	Public Sub New(ByVal fileName As String)
		Me._fileName = fileName
	End Sub

	Public Function GetFileName() As String
		Return Me._fileName
	End Function
End Class

Friend NotInheritable Class PackageCompressProgressEventArgs
	Inherits EventArgs

	Private _totalBytes As Long
	Private _compressedBytes As Long

	Public Sub New(ByVal bytesTotal As Long, ByVal bytesCompressed As Long)
		Me._totalBytes = bytesTotal
		Me._compressedBytes = bytesCompressed
	End Sub

	Public Function GetBytesTotal() As Long
		Return Me._totalBytes
	End Function

	Public Function GetBytesCompressed() As Long
		Return Me._compressedBytes
	End Function
End Class
