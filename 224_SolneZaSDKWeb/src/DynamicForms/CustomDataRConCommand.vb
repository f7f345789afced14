Namespace DynamicForms
''' <summary>
''' Marked serializable so an instance, which holds only the command string, can be carried through
''' .NET serialization.
''' </summary>
<Serializable()> _
Public Class CustomDataRConCommand
    Private _command As String

    ''' <summary>
    ''' The command to perform.
    ''' </summary>
    Public Property Command() As String
        Get
            Return _command
        End Get
        Set(value As String)
            _command = value
        End Set
    End Property
End Class
End Namespace
