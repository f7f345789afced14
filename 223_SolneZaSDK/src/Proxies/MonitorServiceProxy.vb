Namespace Proxies

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     Monitor Service Proxy
    ''' </summary>
    ''' <remarks>
    '''     Proxy service module that line in a seperate application domain but allows
    '''     Monitor services to be run in the MSM VM's secure Application Domain
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Class MonitorServiceProxy
        Inherits MarshalByRefObject
        Implements Interfaces.Server.IMonitorService

        ''' <summary>
        ''' Initialize creates this as a background thread bound to the wrapped service's Start
        ''' method, and Stop clears it.
        ''' </summary>
        Private _monitorThread As Threading.Thread
        ''' <summary>
        ''' The wrapped monitor service. It is Nothing before Initialize and after Stop, which is
        ''' why Status, ConfigurationKey, Stop and Start test it before use.
        ''' </summary>
        Private _monitorService As Interfaces.Server.IMonitorService
        Private _configurationKey As String = String.Empty
        Private _compoentClass As String = String.Empty
        Private _componentType As Objects.ServerComponentType
        Private _name As String = String.Empty
        ''' <summary>
        ''' Holds the arguments of the most recent Initialize call so that Restart can rebuild the
        ''' service with them. The Initialize call that Start makes on its own overwrites them.
        ''' </summary>
        Private _initializeArgs As Object()

        ''' <summary>
        ''' Start hands this value to the wrapped service, so it stays Nothing there unless
        ''' AppConfig is set before Start runs.
        ''' </summary>
        Private _xmlField As Database.XmlField

        Public ReadOnly Property AppDomainId As Integer
            Get
                ' Reports the domain this object lives in. The class derives from
                ' MarshalByRefObject, so a caller in another domain reaching it through a proxy
                ' gets this object's domain Id, not its own.
                Return AppDomain.CurrentDomain.Id
            End Get
        End Property

        Public WriteOnly Property AppConfig() As Database.XmlField
            Set(value As Database.XmlField)
                _xmlField = value
            End Set
        End Property

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''     Service Name
        ''' </summary>
        ''' <value></value>
        ''' <remarks>
        ''' </remarks>
        ''' -----------------------------------------------------------------------------
        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
            End Set
        End Property

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''     Component type of the wrapped represented service.
        ''' </summary>
        ''' <value></value>
        ''' <remarks>
        ''' </remarks>
        ''' -----------------------------------------------------------------------------
        Public Property ComponentType() As Objects.ServerComponentType
            Get
                ' Initialize rejects InvalidComponent, but the service is created from
                ' ComponentClass alone.
                Return _componentType
            End Get
            Set(value As Objects.ServerComponentType)
                _componentType = value
            End Set
        End Property

        ''' -----------------------------------------------------------------------------
        '''     <summary>
        '''         Assembly name for the wrapped represented service.
        '''     </summary>
        '''     <value></value>
        '''     <remarks>
        '''     </remarks>
        ''' -----------------------------------------------------------------------------
        Public Property ComponentClass() As String
            Get
                ' Type name that Initialize resolves with Type.GetType.
                Return _compoentClass
            End Get
            Set(value As String)
                _compoentClass = value
            End Set
        End Property

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''     Initialize the Service
        ''' </summary>
        ''' <param name="args">Array of Initialization Values</param>
        ''' <remarks>
        ''' </remarks>
        ''' -----------------------------------------------------------------------------
        Public Sub Initialize(ParamArray args() As Object) _
            Implements Interfaces.Server.IMonitorService.Initialize
            _initializeArgs = args
            ' Check for required parameters
            If ComponentType = Objects.ServerComponentType.InvalidComponent Then
                ' The three checks run before any instance is created, so a failing call leaves
                ' any previously wrapped service in place.
                Throw New Exception(
                    "Component Type and Component Class must be set " &
                    "in the Service Manager before calling the initialize  command.")
            End If

            ' VB string equality treats Nothing as equal to String.Empty, so an unset
            ' ComponentClass also fails here.
            If ComponentClass = String.Empty Then
                Throw New Exception(
                    "Component Type and Component Class must be set " &
                    "in the Service Manager before calling the initialize  command.")
            End If

            If Name = String.Empty Then
                Throw New Exception(
                    "Component Name must be set to a valid " & " service name.")
            End If

            ' Create new service
            Dim t As Type = Type.GetType(ComponentClass)
            ' Type.GetType returns Nothing instead of throwing when the name cannot be resolved. A
            ' name without assembly qualification is looked up only in the calling assembly and
            ' the core library, so ComponentClass normally needs the assembly-qualified form.
            If t Is Nothing Then Throw New Exception(String _
                .Format("Assembly class {0} is not defined.",
                        ComponentClass))
            ' CreateInstance needs a public parameterless constructor. TryCast yields Nothing when
            ' the created object does not implement IMonitorService, and the next line turns that
            ' into an exception.
            _monitorService = TryCast(Activator.CreateInstance(t), Interfaces.Server.IMonitorService)
            If _monitorService Is Nothing Then Throw New Exception(String _
                .Format("Monitor service {0} could not be initialized.",
                        t.ToString()))

            _monitorThread = New Threading.Thread(AddressOf _monitorService.Start)
            _monitorThread.IsBackground = True
        End Sub

        ''' -----------------------------------------------------------------------------
        '''     <summary>
        '''         Pause the service
        '''     </summary>
        '''     <remarks>
        '''     </remarks>
        ''' -----------------------------------------------------------------------------
        Public Sub Pause() Implements Interfaces.Server.IMonitorService.Pause
            ' Forwards to the wrapped service. Before Initialize or after Stop the field is
            ' Nothing, and the call throws NullReferenceException.
            _monitorService.Pause()
        End Sub

        ''' -----------------------------------------------------------------------------
        '''     <summary>
        '''         Restart a given service
        '''     </summary>
        '''     <remarks>
        '''     </remarks>
        ''' -----------------------------------------------------------------------------
        Public Sub Restart() Implements Interfaces.Server.IMonitorService.Restart
            ' Stop clears the wrapped instance, Initialize builds a new one from the stored
            ' arguments, and Start initializes and starts it. Restart therefore always runs on a
            ' fresh object and needs the type, class and name properties to still be set.
            [Stop]()
            Initialize(_initializeArgs)
            Start()
        End Sub

        ''' -----------------------------------------------------------------------------
        '''     <summary>
        '''         Resume a service that was paused
        '''     </summary>
        '''     <remarks>
        '''     </remarks>
        ''' -----------------------------------------------------------------------------
        Public Sub [Resume]() Implements Interfaces.Server.IMonitorService.Resume
            ' Has the same precondition as Pause: a service must be wrapped.
            _monitorService.Resume()
        End Sub

        ''' -----------------------------------------------------------------------------
        '''     <summary>
        '''         Start a given service
        '''     </summary>
        '''     <remarks>
        '''     </remarks>
        ''' -----------------------------------------------------------------------------
        Public Sub [Start]() Implements Interfaces.Server.IMonitorService.Start
            ' Runs on every Start, before the wrapped service is initialized or started.
            Remote.WebServices.WebServiceManager.ConfigureCertificatePolicy()

            ' If we aren't initialized, initialize
            If _monitorService Is Nothing Then Initialize(Nothing)

            ' The wrapped service is initialized here rather than in the proxy's Initialize, and
            ' it receives the proxy itself plus the AppConfig value. Calling Start twice without
            ' Stop repeats both calls on the same instance.
            _monitorService.Initialize(Me, _xmlField)
            _monitorService.Start()

            ' while the service isn't started (or crashed), idle
            Do
                ' Polls every millisecond and blocks the caller until the wrapped service reports
                ' Running or StartError. Any other status keeps it waiting.
                Threading.Thread.Sleep(1)
            Loop Until _monitorService.Status = Interfaces.Server.ServiceStatus.Running Or _
                       _monitorService.Status = Interfaces.Server.ServiceStatus.StartError
        End Sub

        ''' -----------------------------------------------------------------------------
        '''     <summary>
        '''         Monitor service status
        '''     </summary>
        '''     <remarks>
        '''     </remarks>
        ''' -----------------------------------------------------------------------------
        Public ReadOnly Property Status() As Interfaces.Server.ServiceStatus _
            Implements Interfaces.Server.IMonitorService.Status
            Get
                ' StartError also stands for having no wrapped service, so a proxy that is stopped
                ' or was never initialized reports the same status as a failed start.
                If _monitorService Is Nothing Then Return Interfaces.Server.ServiceStatus.StartError
                Return _monitorService.Status
            End Get
        End Property

        ''' -----------------------------------------------------------------------------
        '''     <summary>
        '''         Stop a given service
        '''     </summary>
        '''     <remarks>
        '''     </remarks>
        ''' -----------------------------------------------------------------------------
        Public Sub [Stop]() Implements Interfaces.Server.IMonitorService.Stop
            ' With nothing wrapped this only clears the fields, so a second Stop just clears them
            ' again.
            If Not _monitorService Is Nothing Then _monitorService.Stop()
            _monitorService = Nothing
            _monitorThread = Nothing
        End Sub

        ''' -----------------------------------------------------------------------------
        '''     <summary>
        '''         Provides the configuration key of the wrapped monitor service.
        '''     </summary>
        '''     <value></value>
        '''     <remarks>
        '''     </remarks>
        ''' -----------------------------------------------------------------------------
        Public ReadOnly Property ConfigurationKey() As String Implements Interfaces.Server.IMonitorService.ConfigurationKey
            Get
                ' Returns an empty string rather than Nothing when no service is wrapped.
                If _monitorService Is Nothing Then
                    Return String.Empty
                End If
                Return _monitorService.ConfigurationKey
            End Get
        End Property

        Public Overrides Function InitializeLifetimeService() As Object
            ' Returning Nothing gives this remoting object no lease. It is never reclaimed by
            ' lease expiry and lives until its domain unloads or it is disconnected.
            Return Nothing
        End Function
    End Class
End Namespace
