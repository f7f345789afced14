Namespace Server

    ''' <summary>
    '''     Allows the communication between appdomains in the current process.
    ''' </summary>
    Public Interface IAppDomainMessenger
        ' -----------------------------------------------------------------------
        ' Properties
        ' -----------------------------------------------------------------------
        ReadOnly Property ModuleId As String

        ' -----------------------------------------------------------------------
        ' Methods
        ' -----------------------------------------------------------------------

        ''' <summary>
        '''     Allows to execute a <paramref name="command" /> in the appdomain that bears the specified
        '''     <paramref name="moduleId" />
        ''' </summary>
        ''' <param name="command">The command to execute.</param>
        Sub ExecuteCommandInAppDomain(ByVal moduleId As String, ByVal command As ICommand, ByVal args As Object)

        ''' <summary>
        '''     Allows to execute a <paramref name="command" /> in the default (service) appdomain.
        ''' </summary>
        ''' <param name="command">The command to execute.</param>
        Sub ExecuteCommandInDefaultAppDomain(ByVal command As ICommand, ByVal args As Object)

        ''' <summary>
        '''     Asynchronous version of <see cref="IAppDomainMessenger.ExecuteCommandInAppDomain" />
        ''' </summary>
        ''' <param name="command">The command to execute.</param>
        Sub ExecuteCommandInAppDomainAsync(ByVal moduleId As String, ByVal command As ICommand, ByVal args As Object)

        ''' <summary>
        '''     Asynchronous version of <see cref="IAppDomainMessenger.ExecuteCommandInDefaultAppDomain" />
        ''' </summary>
        ''' <param name="command">The command to execute.</param>
        Sub ExecuteCommandInDefaultAppDomainAsync(ByVal command As ICommand, ByVal args As Object)

        ''' <summary>
        '''     Allows to create an instance of a type in another appdomain.
        ''' </summary>
        ''' <param name="assemblyName"></param>
        ''' <param name="typeName"></param>
        Function CreateInstance(ByVal assemblyName As String, ByVal typeName As String) As Object

    End Interface

End Namespace
