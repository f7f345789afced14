Namespace Integration

    ''' <summary>
    ''' Provides a list of command responses.
    ''' </summary>
    Public Class CommandResponseList
        Inherits List(Of CommandResponse)

        ''' <summary>
        ''' Holds one response per executed command, in execution order.
        ''' </summary>
        Public Sub New()
            MyBase.New()

        End Sub

    End Class

End Namespace
