Imports System

Namespace Server

    ''' <summary>
    '''     Possible states for a service.
    ''' </summary>
    Public Enum ServiceStatus
        ''' <summary>
        '''     The service cannot be started
        ''' </summary>
        StartError = -2

        ''' <summary>
        '''     The status of the service is unknown.
        ''' </summary>
        Unknown = -1

        ''' <summary>
        '''     The service is disabled.
        ''' </summary>
        Disabled = 0

        ''' <summary>
        '''     The service is currently not running (not started).
        ''' </summary>
        Stopped = 1

        ''' <summary>
        '''     The service is starting
        ''' </summary>
        Starting = 2

        ''' <summary>
        '''     The service is in the process of stopping.
        ''' </summary>
        Stopping = 3

        ''' <summary>
        '''     The service is fully running.
        ''' </summary>
        Running = 4

        ''' <summary>
        '''     The service is resuming.
        ''' </summary>
        Resuming = 5

        ''' <summary>
        '''     The service is in the process of pausing.
        ''' </summary>
        Pausing = 6

        ''' <summary>
        '''     <b>No longer used</b> The service is currently paused.
        ''' </summary>
        Paused = 7

        ''' <summary>
        '''     A command is in the process of executing.
        ''' </summary>
        Processing = -3

        Uninstalled = -4
        Unresponsive = -5
        [ReadOnly] = -6
    End Enum

    ''' <summary>
    '''     Represents a module based service. Supports initializating (<see cref="IMonitorService.Initialize" />), starting and stopping.
    ''' </summary>
    Public Interface IMonitorService
#Region "Methods"

        ReadOnly Property ConfigurationKey As String

        ''' <summary>
        ''' With ParamArray, a call with no arguments passes an empty array, not Nothing.
        ''' </summary>
        Sub Initialize(ByVal ParamArray args() As Object)

        Sub Start()

        ''' <summary>
        ''' Brackets are needed because Stop and Resume are Visual Basic keywords.
        ''' </summary>
        Sub [Stop]()

        Sub Pause()

        Sub [Resume]()

        Sub Restart()

        ''' <summary>
        ''' ServiceStatus values do not follow the lifecycle: Processing, StartError and Unknown are
        ''' negative, and Paused is documented as no longer used. Numeric comparisons such as
        ''' "greater than Stopped" do not mean running.
        ''' </summary>
        ReadOnly Property Status As ServiceStatus

#End Region
    End Interface

End Namespace
