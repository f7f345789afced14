Imports System.IO
Imports System.Threading
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Remote
Imports SolneZa.Interfaces.Server

''' <summary>
''' Holds one process controller per installed service, a numeric folder under Services in the
''' working folder with its ServiceConfig.xml, and watches them while the service manager runs.
''' </summary>
Public Class ControllerManager
    Public Const ServicesFolder As String = "Services"

    ''' <summary>
    ''' Set by the host on a clustered server; virtual servers then get no job objects.
    ''' </summary>
    Public Shared Property IsClustered As Boolean

    ''' <summary>
    ''' True makes every status request measure the process tree; otherwise the monitor loop's
    ''' last measurement is reported.
    ''' </summary>
    Public Shared Property CalculateUsage As Boolean

    Private ReadOnly _controllers As New Dictionary(Of Integer, ProcessController)

    Public Event ProcessStarted As ServiceManagerEventHandler
    Public Event ProcessStopped As ServiceManagerEventHandler
    Public Event ProcessCrashed As ServiceManagerEventHandler

    Public Sub New()
        If Directory.Exists(ServicesFolder) Then
            For Each serviceFolder As String In Directory.GetDirectories(ServicesFolder)
                Dim serviceId As Integer
                If Integer.TryParse(Path.GetFileName(serviceFolder), serviceId) AndAlso File.Exists(Path.Combine(serviceFolder, "ServiceConfig.xml")) Then
                    Try
                        Install(serviceId)
                    Catch ex As Exception
                        LogManager.WriteError(ex)
                    End Try
                End If
            Next
        End If
    End Sub

    Public ReadOnly Property Controllers As Dictionary(Of Integer, ProcessController)
        Get
            Return _controllers
        End Get
    End Property

    ''' <summary>
    ''' Creates the controller of a service from its folder, or reloads the configuration of one
    ''' that exists.
    ''' </summary>
    Public Function Install(serviceId As Integer) As ProcessController
        Dim servicePath As String = Path.GetFullPath(Path.Combine(ServicesFolder, CStr(serviceId)))
        If Not File.Exists(Path.Combine(servicePath, "ServiceConfig.xml")) Then Throw New FileNotFoundException(String.Format("Service {0} has no ServiceConfig.xml in {1}.", serviceId, servicePath))

        SyncLock _controllers
            If _controllers.ContainsKey(serviceId) Then
                _controllers(serviceId).ReloadConfig()
            Else
                Dim controller As ProcessController = ProcessController.CreateProcessController(servicePath)
                AddHandler controller.ProcessStarted, Sub(sender, e) RaiseEvent ProcessStarted(Me, e)
                AddHandler controller.ProcessStopped, Sub(sender, e) RaiseEvent ProcessStopped(Me, e)
                AddHandler controller.ProcessCrashed, Sub(sender, e) RaiseEvent ProcessCrashed(Me, e)
                _controllers(serviceId) = controller
            End If
            Return _controllers(serviceId)
        End SyncLock
    End Function

    ''' <summary>
    ''' Stops the service's processes and forgets its controller.
    ''' </summary>
    Public Sub Uninstall(serviceId As Integer)
        Dim controller As ProcessController = GetController(serviceId)
        If Not controller.HasExited Then controller.Stop()
        SyncLock _controllers
            _controllers.Remove(serviceId)
        End SyncLock
    End Sub

    Public Function GetController(serviceId As Integer) As ProcessController
        SyncLock _controllers
            If Not _controllers.ContainsKey(serviceId) Then Throw New ArgumentException(String.Format("Service {0} is not installed on this server.", serviceId))
            Return _controllers(serviceId)
        End SyncLock
    End Function

    Private Function GetControllerList() As List(Of ProcessController)
        SyncLock _controllers
            Return New List(Of ProcessController)(_controllers.Values)
        End SyncLock
    End Function

    ''' <summary>
    ''' Adopts the processes left running by the previous run and starts the automatic services,
    ''' then every five seconds measures each service and stores its status.
    ''' </summary>
    Public Sub MonitorControllers()
        For Each controller As ProcessController In GetControllerList()
            Try
                controller.RecoverProcess()
                If controller.Startup = ServiceStartup.Automatic AndAlso controller.HasExited Then controller.Start()
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        Next

        Do
            Thread.Sleep(5000)
            Dim systemMemory As ULong = GetAvailableMemory()
            Dim processorCount As Integer = Misc.Server.GetProcessorCount()
            For Each controller As ProcessController In GetControllerList()
                Try
                    controller.RefreshResourceUsage(processorCount, systemMemory, Nothing)
                    controller.RaiseStatusUpdateAsync()
                Catch ex As Exception
                    LogManager.WriteError(ex)
                End Try
            Next
        Loop
    End Sub

    Public Sub ShutdownControllers()
        For Each controller As ProcessController In GetControllerList()
            Try
                If Not controller.HasExited Then controller.Stop()
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' The machine's physical memory in bytes, the base of each service's memory share.
    ''' </summary>
    Public Shared Function GetAvailableMemory() As ULong
        If File.Exists("/proc/meminfo") Then
            For Each line As String In File.ReadAllLines("/proc/meminfo")
                If line.StartsWith("MemTotal:") Then Return CULng(line.Substring(9).Replace("kB", String.Empty).Trim()) * 1024UL
            Next
        End If
        Return New Microsoft.VisualBasic.Devices.ComputerInfo().TotalPhysicalMemory
    End Function
End Class
