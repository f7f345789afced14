''' <summary>
''' Defines what action to take upon completion of a step.
''' </summary>
<Serializable>
Public Enum StepActions
    ''' <summary>
    ''' Numbering starts at 1, so an uninitialized StepActions value of 0 names no action.
    ''' </summary>
    QuitTaskSuccess = 1
    QuitTaskError = 2
    NextStep = 3
End Enum
''' <summary>
''' Defines the task status.
''' </summary>
<Serializable>
Public Enum TaskStatus
    ''' <summary>
    ''' Explicit values keep serialized data meaningful; renumbering breaks it.
    ''' </summary>
    NotExecuted = 0
    Executing = 1
    Scheduled = 2
    Completed = 3
    Canceled = 4
    TaskError = 5
End Enum
''' <summary>
''' Defines the step status.
''' </summary>
<Serializable>
Public Enum StepStatus
    NotExecuted = 0
    Executing = 1
    Retry = 2
    Completed = 3
    Canceled = 4
    [Error] = 5
End Enum
