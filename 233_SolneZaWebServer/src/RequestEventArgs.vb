''' <summary>
''' Event data holding one read-only message string, passed to BeginRequest and EndRequest handlers.
''' </summary>
<Serializable()> _
Public Class RequestEventArgs
    Inherits EventArgs

    Sub New(ByVal message As String)
        Me._message = message
    End Sub

    Private _message As String

    Public ReadOnly Property Message() As String
        Get
            Return _message
        End Get
    End Property

End Class
