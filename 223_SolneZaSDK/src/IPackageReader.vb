''' <summary>
''' Reads (extracts) a file package.
''' </summary>
Friend Interface IPackageReader

	Event DecompressedFile(sender As Object, e As PackageDecompressedFileEventArgs)
	Event DecompressProgress(sender As Object, e As PackageDecompressProgressEventArgs)

	Property MaxTransferSpeed As Long
	Property ThrowExceptions As Boolean
	ReadOnly Property ExtractionSize As Long
	ReadOnly Property SupportsProgress As Boolean

	Function ExtractTo(outputDirectory As String, baseDirectory As VirtualFileSystem.VirtualDirectory) As Boolean
	Function GetFileList() As String

End Interface
