Namespace Integration

    ''' <summary>
    ''' Provides a base for an IIntegration class.
    ''' </summary>
    ''' <remarks>All public properties and methods must be marked as NotInheritable.</remarks>
    Public MustInherit Class CommandBase
        Implements IModule

        ''' <summary>
        ''' Processes a command (called via a web service).
        ''' </summary>
        ''' <param name="sender">The sender of the event.</param>
        ''' <param name="args">Command arguments.</param>
        ''' <returns>The return data.</returns>
        Public MustOverride Function ProcessCommand(sender As Object, args As IntegrationEventArgs) As CommandResponse Implements IModule.ProcessCommand

        ''' <summary>
        ''' A default constructor.
        ''' </summary>
        Protected Sub New()

        End Sub

        ''' <summary>
        ''' This stays empty until IntegrationManager assigns the registered module id, which
        ''' happens just before ProcessCommand runs.
        ''' </summary>
        Private _moduleId As String = String.Empty

        ''' <summary>
        ''' Gets or sets the module id of the command.
        ''' </summary>
        ''' <value>The module id of the command.</value>
        ''' <returns>The module id of the command.</returns>
        ''' <remarks>This is for internal usage only, use ModuleInfo for a Module Id.</remarks>
        Public Property ModuleId As String Implements IModule.ModuleId
            Get
                Return _moduleId
            End Get
            Set(value As String)
                _moduleId = value
            End Set
        End Property

    End Class

End Namespace
