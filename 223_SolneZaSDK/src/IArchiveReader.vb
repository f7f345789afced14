''' <summary>
''' Archive reader (TarManager): extracts an archive and lists its entries as XML.
''' </summary>
Friend Interface IArchiveReader

	Delegate Sub ExtractFileEventHandler(sender As Object, e As ExtractFileEventArgs)
	Delegate Sub ExtractFileWithStreamEventHandler(sender As Object, e As ExtractProgressEventArgs)

	Event ExtractFile As ExtractFileEventHandler
	Event ExtractFileWithStream As ExtractFileWithStreamEventHandler

	Property MaximumBytesPerSecond As Long
	Property AbortOnException As Boolean
	ReadOnly Property TotalUncompressedSize As Long
	ReadOnly Property HasTotalUncompressedSize As Boolean

	Function ExtractArchive(rootPath As String, virtualDirectory As VirtualFileSystem.VirtualDirectory) As Boolean
	Function GetFileListXml() As String

End Interface

''' <summary>
''' An archive entry was extracted.
''' </summary>
Friend NotInheritable Class ExtractFileEventArgs
	Inherits EventArgs

	Private ReadOnly _fileName As String

	Public Sub New(fileName As String)
		_fileName = fileName
	End Sub

	Public ReadOnly Property FileName As String
		Get
			Return _fileName
		End Get
	End Property
End Class

''' <summary>
''' Progress of an extraction in bytes.
''' </summary>
Friend NotInheritable Class ExtractProgressEventArgs
	Inherits EventArgs

	Private ReadOnly _total As Long
	Private ReadOnly _current As Long

	Public Sub New(total As Long, current As Long)
		_total = total
		_current = current
	End Sub

	Public ReadOnly Property Total As Long
		Get
			Return _total
		End Get
	End Property

	Public ReadOnly Property Current As Long
		Get
			Return _current
		End Get
	End Property
End Class
