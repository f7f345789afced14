Imports SolneZa.ServiceLauncherInterface
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Remote
Imports SolneZa.SDK.Security
Imports SolneZa.Interfaces.Logging
Imports SolneZa.Interfaces.Server

''' <summary>
''' The object the service manager's remoting channel hands out under MonitorService (Monitor.exe.config).
''' Every call works on the controllers of ServiceManager.ProcessControllerManager.
''' </summary>
Public Class ServiceManagerProxy
    Inherits MarshalByRefObject
    Implements IServiceManagerProxy, IRemotingProxy

    Public Event ProcessStarted As ServiceManagerEventHandler Implements IServiceManagerProxy.ProcessStarted
    Public Event ProcessStopped As ServiceManagerEventHandler Implements IServiceManagerProxy.ProcessStopped
    Public Event ProcessCrashed As ServiceManagerEventHandler Implements IServiceManagerProxy.ProcessCrashed

    Public Sub New()
        If Manager IsNot Nothing Then
            AddHandler Manager.ProcessStarted, Sub(sender, e) RaiseEvent ProcessStarted(Me, e)
            AddHandler Manager.ProcessStopped, Sub(sender, e) RaiseEvent ProcessStopped(Me, e)
            AddHandler Manager.ProcessCrashed, Sub(sender, e) RaiseEvent ProcessCrashed(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' The remoting object lives as long as the service manager.
    ''' </summary>
    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

    Private Shared ReadOnly Property Manager As ControllerManager
        Get
            Return ServiceManager.ProcessControllerManager
        End Get
    End Property

    Private Shared Function GetController(serviceId As Integer) As ProcessController
        If Manager Is Nothing Then Throw New InvalidOperationException("The service manager is not running on this server.")
        Return Manager.GetController(serviceId)
    End Function

    ''' <summary>
    ''' Records who asked for what on a service in the monitor's log.
    ''' </summary>
    Public Shared Sub WriteAccessLog(serviceId As Integer, action As String, description As String, userName As String, clientIP As String)
        LogManager.WriteUserActivity("Service", userName, clientIP, String.Format("Service {0}", serviceId), String.Format("{0}: {1}", action, description))
    End Sub

    ''' <summary>
    ''' Reports an event on a service that needs a person's attention; it goes to the log as a
    ''' warning with the service's access entry.
    ''' </summary>
    Public Shared Sub TicketCreate(serviceId As Integer, subject As String, message As String, userName As String, clientIP As String)
        LogManager.Write(String.Format("Service {0}: {1} - {2}", serviceId, subject, message), LogType.Warning)
        WriteAccessLog(serviceId, subject, message, userName, clientIP)
    End Sub

    Public Sub Ping() Implements IRemotingProxy.Ping
    End Sub

    Public Function GetStatus(serviceId As Integer) As ServiceStatusInfo Implements IServiceManagerProxy.GetStatus
        Return GetController(serviceId).GetStatus()
    End Function

    Public Function GetAllStatus() As List(Of ServiceStatusInfo) Implements IServiceManagerProxy.GetAllStatus
        Dim statuses As New List(Of ServiceStatusInfo)
        If Manager Is Nothing Then Return statuses
        For Each serviceId As Integer In New List(Of Integer)(Manager.Controllers.Keys)
            statuses.Add(GetStatus(serviceId))
        Next
        Return statuses
    End Function

    Public Function Start(serviceId As Integer) As ServiceStatusInfo Implements IServiceManagerProxy.Start
        Return Start(serviceId, String.Empty, String.Empty, String.Empty)
    End Function

    Public Function Start(serviceId As Integer, description As String, userName As String, clientIP As String) As ServiceStatusInfo Implements IServiceManagerProxy.Start
        Dim controller As ProcessController = GetController(serviceId)
        WriteAccessLog(serviceId, "Start", description, userName, clientIP)
        controller.Start()
        Return controller.GetStatus()
    End Function

    Public Function [Stop](serviceId As Integer) As ServiceStatusInfo Implements IServiceManagerProxy.Stop
        Return [Stop](serviceId, String.Empty, String.Empty, String.Empty)
    End Function

    Public Function [Stop](serviceId As Integer, description As String, userName As String, clientIP As String) As ServiceStatusInfo Implements IServiceManagerProxy.Stop
        Dim controller As ProcessController = GetController(serviceId)
        WriteAccessLog(serviceId, "Stop", description, userName, clientIP)
        controller.Stop()
        Return controller.GetStatus()
    End Function

    Public Function Restart(serviceId As Integer) As ServiceStatusInfo Implements IServiceManagerProxy.Restart
        Return Restart(serviceId, String.Empty, String.Empty, String.Empty)
    End Function

    Public Function Restart(serviceId As Integer, description As String, userName As String, clientIP As String) As ServiceStatusInfo Implements IServiceManagerProxy.Restart
        Dim controller As ProcessController = GetController(serviceId)
        WriteAccessLog(serviceId, "Restart", description, userName, clientIP)
        If Not controller.HasExited Then controller.Stop()
        controller.Start()
        Return controller.GetStatus()
    End Function

    Public Function GetConsoleLogFile(serviceId As Integer) As String Implements IServiceManagerProxy.GetConsoleLogFile
        Return GetController(serviceId).GetConsoleLogFile()
    End Function

    Public Sub Install(serviceId As Integer) Implements IServiceManagerProxy.Install
        If Manager Is Nothing Then Throw New InvalidOperationException("The service manager is not running on this server.")
        Manager.Install(serviceId)
    End Sub

    Public Sub Uninstall(serviceId As Integer) Implements IServiceManagerProxy.Uninstall
        If Manager Is Nothing Then Throw New InvalidOperationException("The service manager is not running on this server.")
        Manager.Uninstall(serviceId)
    End Sub

    Public Sub Show(serviceId As Integer) Implements IServiceManagerProxy.Show
        GetController(serviceId).ShowMainWindow()
    End Sub

    Public Sub Hide(serviceId As Integer) Implements IServiceManagerProxy.Hide
        GetController(serviceId).HideMainWindow()
    End Sub

    ''' <summary>
    ''' Leaves the services running when the service manager stops next.
    ''' </summary>
    Public Sub PrepareServiceManStop() Implements IServiceManagerProxy.PrepareServiceManStop
        LogManager.Write("The service manager is about to stop; services keep running.", LogType.Information)
    End Sub

    Public Sub WriteConsoleCommand(serviceId As Integer, command As String) Implements IServiceManagerProxy.WriteConsoleCommand
        Dim controller As ProcessController = GetController(serviceId)
        ServiceManager.GetServiceLauncherProxy(controller, controller.ProcessStarter, serviceId, False).WriteCommand(serviceId, command)
    End Sub

    Private Shared Function GetVirtualServerControllers(virtualServerId As Integer) As List(Of ProcessController)
        Dim list As New List(Of ProcessController)
        If Manager Is Nothing Then Return list
        For Each controller As ProcessController In New List(Of ProcessController)(Manager.Controllers.Values)
            If controller.VirtualServer = virtualServerId Then list.Add(controller)
        Next
        Return list
    End Function

    Public Function GetVirtualServerMemoryUsage(virtualServerId As Integer) As Long Implements IServiceManagerProxy.GetVirtualServerMemoryUsage
        Dim total As Long = 0
        For Each controller As ProcessController In GetVirtualServerControllers(virtualServerId)
            total += controller._currentMemory
        Next
        Return total
    End Function

    Public Function GetVirtualServerCpuUsage(virtualServerId As Integer) As Double Implements IServiceManagerProxy.GetVirtualServerCpuUsage
        Dim total As Double = 0
        For Each controller As ProcessController In GetVirtualServerControllers(virtualServerId)
            total += controller._currentCpu
        Next
        Return total
    End Function

    Public Sub SetServiceManagerAffinityAndPriority(affinity As Long, priority As ProcessPriorityClass) Implements IServiceManagerProxy.SetServiceManagerAffinityAndPriority
        Using current As Process = Process.GetCurrentProcess()
            current.ProcessorAffinity = New IntPtr(If(affinity = 0, ProcessController.GetAffinityOfAllProcessors(), affinity))
            current.PriorityClass = priority
        End Using
    End Sub

    Public Sub SetServiceManagerAffinityAndPriority(affinity As Long, priority As ProcessPriorityClass, numaNode As Integer) Implements IServiceManagerProxy.SetServiceManagerAffinityAndPriority
        SetServiceManagerAffinityAndPriority(affinity, priority)
    End Sub

    Public Sub UpdateVirtualServerAffinity(virtualServerId As Integer) Implements IServiceManagerProxy.UpdateVirtualServerAffinity
        If Misc.Server.GetCurrentOperatingSystem() = OperatingSystem.Linux Then
            LinuxProcessController.UpdateVirtualServerAffinity(virtualServerId)
        Else
            WindowsProcessController.UpdateJobLimits(virtualServerId)
        End If
    End Sub

    Public Sub UpdateServiceLimits(serviceId As Integer) Implements IServiceManagerProxy.UpdateServiceLimits
        GetController(serviceId).UpdateServiceLimits()
    End Sub

    ''' <summary>
    ''' Stops the virtual server's services, the largest first, until its memory use is at most
    ''' maxMemory; returns the memory freed in MB.
    ''' </summary>
    Public Function ReduceVirtualServerMemoryUsage(virtualServerId As Integer, maxMemory As Long) As Integer Implements IServiceManagerProxy.ReduceVirtualServerMemoryUsage
        Return ReduceVirtualServerMemoryUsage(virtualServerId, maxMemory, False)
    End Function

    ''' <summary>
    ''' As ReduceVirtualServerMemoryUsage, but each service is started again after its stop.
    ''' </summary>
    Public Function ReduceVirtualServerMemoryUsageWithRestart(virtualServerId As Integer, maxMemory As Long) As Integer Implements IServiceManagerProxy.ReduceVirtualServerMemoryUsageWithRestart
        Return ReduceVirtualServerMemoryUsage(virtualServerId, maxMemory, True)
    End Function

    Private Function ReduceVirtualServerMemoryUsage(virtualServerId As Integer, maxMemory As Long, restart As Boolean) As Integer
        Dim usageBefore As Long = GetVirtualServerMemoryUsage(virtualServerId)
        Dim controllers As List(Of ProcessController) = GetVirtualServerControllers(virtualServerId)
        controllers.Sort(Function(a, b) b._currentMemory.CompareTo(a._currentMemory))
        For Each controller As ProcessController In controllers
            If GetVirtualServerMemoryUsage(virtualServerId) <= maxMemory Then Exit For
            If controller.HasExited Then Continue For
            WriteAccessLog(controller.ServiceId, If(restart, "Restart", "Stop"), "Virtual server memory limit reached", String.Empty, String.Empty)
            controller.Stop()
            controller._currentMemory = 0
            If restart Then controller.Start()
        Next
        Return CInt((usageBefore - GetVirtualServerMemoryUsage(virtualServerId)) / 1024 / 1024)
    End Function

    Public Function Execute(credentials As Credentials, exe As String, args As String) As Integer Implements IServiceManagerProxy.Execute
        Return Execute(credentials, String.Empty, exe, args, Nothing)
    End Function

    ''' <summary>
    ''' Runs a program through the launcher of the credentials' user and returns its process id.
    ''' </summary>
    Public Function Execute(credentials As Credentials, workingDir As String, exe As String, args As String, environmentVars As Dictionary(Of String, String)) As Integer Implements IServiceManagerProxy.Execute
        Return ServiceManager.GetServiceLauncherProxy(credentials).StartProcess(workingDir, exe, args, environmentVars)
    End Function
End Class
