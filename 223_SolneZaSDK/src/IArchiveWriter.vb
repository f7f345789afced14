''' <summary>
''' Archive writer (TarManager): creates an archive from files.
''' </summary>
Friend Interface IArchiveWriter

	Delegate Sub CreateArchiveFileEventHandler(sender As Object, e As CreateArchiveFileEventArgs)
	Delegate Sub CreateArchiveFileWithStreamEventHandler(sender As Object, e As CreateArchiveProgressEventArgs)

	Event CreateArchiveFile As CreateArchiveFileEventHandler
	Event CreateArchiveFileWithStream As CreateArchiveFileWithStreamEventHandler

	Property CompressionLevel As Integer
	ReadOnly Property CompressionLevelMaxValue As Integer
	ReadOnly Property CompressionLevelMinValue As Integer
	Property AbortOnException As Boolean
	ReadOnly Property TotalUncompressedSize As Long
	ReadOnly Property HasTotalUncompressedSize As Boolean
	ReadOnly Property SupportsPassword As Boolean

	Function CreateArchive(rootPath As String, files As String(), virtualDirectory As VirtualFileSystem.VirtualDirectory) As Boolean
	Sub SetPassword(password As String)

End Interface

''' <summary>
''' A file was added to the archive.
''' </summary>
Friend NotInheritable Class CreateArchiveFileEventArgs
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
''' Progress of an archive creation in bytes.
''' </summary>
Friend NotInheritable Class CreateArchiveProgressEventArgs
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
