' Contract for a service manager that controls services by integer id. Callers can query status,
' start, stop, restart, install, uninstall, show or hide a service, read its console log and send
' console commands. It also covers virtual server memory and CPU use and limits, process affinity
' and priority, and running executables under Credentials. The ProcessStarted, ProcessStopped and
' ProcessCrashed events use the ServiceManagerEventHandler delegate declared here, next to the
' ModuleApiMessageType enum.
Imports System.Runtime.Remoting.Lifetime
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Objects

Namespace Remote
    Public Interface IServiceManagerProxy
        Function GetStatus(ByVal serviceId As Integer) As ServiceStatusInfo
        Function GetAllStatus() As List(Of ServiceStatusInfo)

        ''' <summary>
        ''' Each lifecycle call returns a ServiceStatusInfo; the four-argument overloads also carry
        ''' a description, a user name and a client IP with the request.
        ''' </summary>
        Function Start(ByVal ServiceId As Integer) As ServiceStatusInfo
        Function Start(ByVal ServiceId As Integer, ByVal description As String, ByVal userName As String,
                       ByVal clientIP As String) As ServiceStatusInfo

        Function [Stop](ByVal ServiceId As Integer) As ServiceStatusInfo
        Function [Stop](ByVal ServiceId As Integer, ByVal description As String, ByVal userName As String,
                        ByVal clientIP As String) As ServiceStatusInfo

        Function Restart(ByVal ServiceId As Integer) As ServiceStatusInfo
        Function Restart(ByVal ServiceId As Integer, ByVal description As String, ByVal userName As String,
                         ByVal clientIP As String) As ServiceStatusInfo

        Function GetConsoleLogFile(ByVal serviceId As Integer) As String
        Sub Uninstall(ByVal ServiceId As Integer)
        Sub Install(ByVal ServiceId As Integer)
        Sub Show(ByVal ServiceId As Integer)
        Sub Hide(ByVal ServiceId As Integer)

        Sub PrepareServiceManStop()

        Event ProcessStarted As ServiceManagerEventHandler
        Event ProcessStopped As ServiceManagerEventHandler
        Event ProcessCrashed As ServiceManagerEventHandler

        Sub WriteConsoleCommand(ByVal serviceId As Integer, ByVal command As String)

        Function GetVirtualServerMemoryUsage(ByVal virtualServerId As Integer) As Long
        Function GetVirtualServerCpuUsage(ByVal virtualServerId As Integer) As Double

        ''' <summary>
        ''' Affinity is a Long, wide enough for a 64-bit processor mask; the second overload also
        ''' takes a NUMA node number.
        ''' </summary>
        Sub SetServiceManagerAffinityAndPriority(ByVal affinity As Long, ByVal priority As ProcessPriorityClass)
        Sub SetServiceManagerAffinityAndPriority(ByVal affinity As Long, ByVal priority As ProcessPriorityClass,
                                                 ByVal numaNode As Integer)

        Sub UpdateVirtualServerAffinity(ByVal virtualServerId As Integer)
        Sub UpdateServiceLimits(ByVal serviceId As Integer)

        Function ReduceVirtualServerMemoryUsage(ByVal virtualServerId As Integer, ByVal maxMemory As Long) As Integer
        Function ReduceVirtualServerMemoryUsageWithRestart(ByVal virtualServerId As Integer, ByVal maxMemory As Long) _
            As Integer

        ''' <summary>
        ''' Both overloads run exe with args under the given Credentials; the longer one also sets a
        ''' working directory and extra environment variables.
        ''' </summary>
        Function Execute(ByVal credentials As Credentials, ByVal exe As String, ByVal args As String) As Integer

        Function Execute(ByVal credentials As Credentials, ByVal workingDir As String, ByVal exe As String,
                         ByVal args As String, ByVal environmentVars As Dictionary(Of String, String)) As Integer
    End Interface

    <Serializable>
    Public Enum ModuleApiMessageType
        ''' <summary>
        ''' The only member starts at 1, so zero names no message type.
        ''' </summary>
        Command = 1
    End Enum

    ''' <summary>
    ''' Marked Serializable so that a handler of this type can be serialized along with the events
    ''' it backs.
    ''' </summary>
    <Serializable>
    Public Delegate Sub ServiceManagerEventHandler(ByVal sender As Object, ByVal e As ServiceManagerEventArgs)
End Namespace
