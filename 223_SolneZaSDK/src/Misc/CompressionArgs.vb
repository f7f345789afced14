Namespace Misc
    ''' <summary>
    ''' An archive entry has been written to disk (FileName is its path inside the archive).
    ''' </summary>
    Public Class DecompressCompleteArgs
        Inherits EventArgs

        Public Sub New(fileName As String)
            Me.FileName = fileName
        End Sub

        Public ReadOnly Property FileName As String
    End Class

    ''' <summary>
    ''' Bytes extracted so far (of the current entry when ExtractSpeed is set, else since the last report).
    ''' </summary>
    Public Class DecompressProgressArgs
        Inherits EventArgs

        Public Sub New(progressSize As Long)
            Me.ProgressSize = progressSize
        End Sub

        Public ReadOnly Property ProgressSize As Long
    End Class

    ''' <summary>
    ''' A file has been added to the archive.
    ''' </summary>
    Public Class CompressCompleteArgs
        Inherits EventArgs

        Public Sub New(fileName As String)
            Me.FileName = fileName
        End Sub

        Public ReadOnly Property FileName As String
    End Class

    ''' <summary>
    ''' Bytes of the current file added to the archive so far.
    ''' </summary>
    Public Class CompressProgressArgs
        Inherits EventArgs

        Public Sub New(progressSize As Long)
            Me.ProgressSize = progressSize
        End Sub

        Public ReadOnly Property ProgressSize As Long
    End Class
End Namespace
