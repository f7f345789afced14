''' <summary>
''' A message of a running step: a log line or a progress update (see StepBase's message names).
''' </summary>
<Serializable()>
Public Class StepMessageEventArgs
    Inherits EventArgs

    Public Sub New(ByVal message As String, ByVal arguments As Object, ByVal progress As Short, ByVal debug As Boolean)
        Me.Message = message
        Me.Arguments = arguments
        Me.Progress = progress
        Me.Debug = debug
    End Sub

    Public ReadOnly Property Message As String
    Public ReadOnly Property Arguments As Object
    Public ReadOnly Property Progress As Short
    Public ReadOnly Property Debug As Boolean
End Class

<Serializable()>
Public Class StepStatusChangedEventArgs
    Inherits EventArgs

    Public Sub New(ByVal currentStatus As StepStatus)
        Me.CurrentStatus = currentStatus
    End Sub

    Public ReadOnly Property CurrentStatus As StepStatus
End Class

''' <summary>
''' How a step ended, handed to the task's completion command.
''' </summary>
<Serializable()>
Public Class StepCompletedEventArgs
    Inherits EventArgs

    Public Sub New(ByVal status As StepStatus, ByVal response As StepResponse, ByVal exception As Exception)
        Me.Status = status
        Me.Response = response
        Me.Exception = exception
    End Sub

    Public ReadOnly Property Status As StepStatus
    Public ReadOnly Property Response As StepResponse
    Public ReadOnly Property Exception As Exception
End Class
