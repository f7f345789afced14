Namespace Misc
''' <summary>
''' Class with progress task arguments
''' </summary>
Public Class ProgressArgs
    Inherits EventArgs

    Dim _Progress As Double = 0

    ''' <summary>
    ''' construct the class.
    ''' </summary>
    ''' <param name="progress">progress status</param>
    ''' <param name="supportsProgress">supports progress</param>
    ''' <param name="totalWrite">total write</param>
    Public Sub New(progress As Double, _
                   supportsProgress As Boolean, _
                   totalWrite As Long)
        _Progress = progress
        _SupportsProgress = supportsProgress
        _TotalWrite = totalWrite
    End Sub

    Public Property Cancel As Boolean = False

    Public ReadOnly Property Progress() As Double
        Get
            Return _Progress
        End Get
    End Property

    Public ReadOnly Property TotalWrite As Long

    Public ReadOnly Property SupportsProgress() As Boolean

End Class
End Namespace
