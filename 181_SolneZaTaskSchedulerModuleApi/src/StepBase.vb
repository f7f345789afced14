''' <summary>
''' Base of a task step's process. The task scheduler creates it in the step's application domain
''' (StepController), hands it the step's arguments through Start and listens to its messages and
''' status changes; a subclass does the work in its Start override.
''' </summary>
Public MustInherit Class StepBase
    Inherits MarshalByRefObject

    ''' <summary>Message names of MessageNotification.</summary>
    Public Const UpdateProgressMessage As String = "UpdateProgress"
    Public Const WriteLogMessage As String = "WriteLog"
    Public Const WriteOverLastLogMessage As String = "WriteOverLastLog"

    Public Event MessageNotification(ByVal sender As Object, ByVal e As StepMessageEventArgs)
    Public Event StatusChangeNotification(ByVal sender As Object, ByVal e As StepStatusChangedEventArgs)

    Private _status As StepStatus = StepStatus.NotExecuted

    ''' <summary>The server the step runs for.</summary>
    Public Property ServerId As Integer

    Public Property Arguments As StepArguments

    Public Property Response As StepResponse

    ''' <summary>The failure that ended the step, if any.</summary>
    Public Property Exception As Exception

    ''' <summary>
    ''' Setting a new status notifies the listener; Completed, Canceled and Error end the step.
    ''' </summary>
    Public Property Status As StepStatus
        Get
            Return _status
        End Get
        Set(value As StepStatus)
            If value = _status Then Return
            _status = value
            RaiseEvent StatusChangeNotification(Me, New StepStatusChangedEventArgs(value))
        End Set
    End Property

    ''' <summary>
    ''' Runs the step with its arguments. A failure of the work is kept in Exception and ends the
    ''' step with status Error; work that set no final status ends as Completed.
    ''' </summary>
    Public Sub Start(ByVal arguments As StepArguments)
        Me.Arguments = arguments
        Try
            Status = StepStatus.Executing
            Start()
            If Status = StepStatus.Executing Then Status = StepStatus.Completed
        Catch ex As Exception
            Me.Exception = ex
            Status = StepStatus.[Error]
        End Try
    End Sub

    ''' <summary>The step's work.</summary>
    Public MustOverride Sub Start()

    Public Overridable Sub Cancel()
        Status = StepStatus.Canceled
    End Sub

    Private _progress As Short

    ''' <summary>Reports the step's progress in percent.</summary>
    Public Sub UpdateProgress(ByVal progress As Short)
        _progress = progress
        RaiseEvent MessageNotification(Me, New StepMessageEventArgs(UpdateProgressMessage, Nothing, progress, False))
    End Sub

    ''' <summary>Adds a line to the step's log.</summary>
    Public Sub WriteLog(ByVal message As String)
        RaiseEvent MessageNotification(Me, New StepMessageEventArgs(WriteLogMessage, message, _progress, False))
    End Sub

    ''' <summary>Adds a line to the step's log and reports the progress reached with it.</summary>
    Public Sub WriteLog(ByVal message As String, ByVal progress As Short)
        _progress = progress
        RaiseEvent MessageNotification(Me, New StepMessageEventArgs(WriteLogMessage, message, progress, False))
    End Sub

    ''' <summary>Adds a line that the log shows only in debug mode.</summary>
    Public Sub WriteDebugLog(ByVal message As String)
        RaiseEvent MessageNotification(Me, New StepMessageEventArgs(WriteLogMessage, message, _progress, True))
    End Sub

    ''' <summary>Adds a line that the log shows only in debug mode and reports the progress reached with it.</summary>
    Public Sub WriteDebugLog(ByVal message As String, ByVal progress As Short)
        _progress = progress
        RaiseEvent MessageNotification(Me, New StepMessageEventArgs(WriteLogMessage, message, progress, True))
    End Sub

    ''' <summary>Replaces the last line of the step's log, e.g. a running download count.</summary>
    Public Sub RewriteLastLogEntry(ByVal message As String, ByVal progress As Short, ByVal debug As Boolean)
        _progress = progress
        RaiseEvent MessageNotification(Me, New StepMessageEventArgs(WriteOverLastLogMessage, message, progress, debug))
    End Sub

    ''' <summary>Sets the value the step hands to the next step and to the task.</summary>
    Public Sub SetResponse(ByVal value As String)
        Dim stepResponse As StepResponse = Response
        stepResponse.ReturnValue = value
        Response = stepResponse
    End Sub

End Class
