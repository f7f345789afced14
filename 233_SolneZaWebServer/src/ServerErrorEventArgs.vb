''' <summary>
''' Event data wrapping one exception, passed to handlers of the server's Error event.
''' </summary>
<Serializable()> _
Public Class ServerErrorEventArgs
    Inherits EventArgs

    Sub New(ByVal exception As Exception)
        Me._exception = exception
    End Sub

    Private _exception As Exception

    Public ReadOnly Property Exception() As Exception
        Get
            Return _exception
        End Get
    End Property
End Class
