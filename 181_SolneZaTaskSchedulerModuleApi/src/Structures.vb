''' <summary>
''' represents the arguments that are used per
''' step execution.
''' </summary>
<Serializable>
Public Structure StepArguments
    ''' <summary>
    ''' As a structure, every assignment or ByVal pass copies all fields, so a step's changes to
    ''' its copy do not reach the caller.
    ''' </summary>
    Public ProcessClass As String
    Public ModuleId As String
    Public ProcessId As Integer
    Public TaskId As Integer
    Public StepId As Integer
    Public Command As String
    Public Arguments As String
    Public PreviousCommand As String
    Public PreviousCommandArguments As String
    Public PreviousStepResponse As String
    ''' <summary>
    ''' Left unset, this is NotExecuted, since that member is 0; string fields default to
    ''' Nothing.
    ''' </summary>
    Public PreviousCommandStatus As StepStatus
    Public TotalSteps As Integer
    Public RetryCount As Integer
    Public MaxRetries As Integer
    Public TaskOwnerId As Integer
End Structure
''' <summary>
''' Represents the response of the step execution
''' </summary>
<Serializable>
Public Structure StepResponse
    ''' <summary>
    ''' This value is passed down the next step to evaluate.
    ''' </summary>
    Public ReturnValue As String
    ''' <summary>
    ''' This value is JSON-serialized message bindings that shall be parsed with
    ''' the step arguments. Once parsed, the resultant string shall be 
    ''' email formatted.
    ''' </summary>
    Public EmailMessages As String
End Structure
