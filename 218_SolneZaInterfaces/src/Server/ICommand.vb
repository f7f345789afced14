Namespace Server

    ''' <summary>
    '''     Represents the status of a command.
    ''' </summary>
    Public Enum CommandStatus
        ''' <summary>
        '''     The command has not yet been executed.
        ''' </summary>
        NotExecuted = 0

        ''' <summary>
        '''     The command is being executed.
        ''' </summary>
        Executing = 1

        ''' <summary>
        '''     The command was successfully executed.
        ''' </summary>
        Completed = 3

        ''' <summary>
        '''     An error occurred while executing the command.
        ''' </summary>
        [Error] = 4
    End Enum

    ''' <summary>
    '''     Represents a command to be executed in the service.
    ''' </summary>
    Public Interface ICommand
        ' -----------------------------------------------------------------------
        ' Methods
        ' -----------------------------------------------------------------------

        ''' <summary>
        '''     This method will automatically be called when a the command instance is executed by the service.
        ''' </summary>
        Sub Execute(ByVal state As Object)

        ' -----------------------------------------------------------------------
        ' Properties
        ' -----------------------------------------------------------------------

        ''' <summary>
        '''     Gets or sets the name of the command.
        ''' </summary>
        Property CommandName As String

        ''' <summary>
        ''' Arguments is read-only here, and Execute also receives a separate state object. Callers
        ''' cannot set arguments through this interface.
        ''' </summary>
        ReadOnly Property Arguments As Object

        ''' <summary>
        ''' Exception and ReturnValue are writable, so the outcome can be recorded on the instance
        ''' itself. Status is a separate property, and nothing here keeps the three consistent.
        ''' </summary>
        Property Exception As Exception

        ''' <summary>
        ''' CommandStatus has no member with value 2, so code converting raw numbers must not assume
        ''' consecutive values.
        ''' </summary>
        Property ReturnValue As Object

        ''' <summary>
        '''     Gets or sets a service-specified status set to indicate the state of execution of a command.
        ''' </summary>
        ''' <value></value>
        Property Status As CommandStatus

    End Interface
End Namespace
