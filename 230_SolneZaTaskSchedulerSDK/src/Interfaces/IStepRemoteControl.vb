Imports SolneZa.TaskScheduler.ModuleApi

Namespace Interfaces
    ''' <summary>
    ''' The task scheduler's handle on a running step (StepController), reached across its
    ''' application domain.
    ''' </summary>
    Public Interface IStepRemoteControl
        ReadOnly Property StepArguments As StepArguments
        ReadOnly Property Status As StepStatus
        ReadOnly Property CompletedCommandName As String
        Sub Cancel()
    End Interface
End Namespace
