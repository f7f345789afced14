Imports System.ServiceProcess
Imports System.Threading

''' <summary>
''' Service mode of the monitor (ServiceLauncher.RunService): the service's start runs the
''' monitor's service start on its own thread, as the console path runs StartConsole; its stop
''' stops the monitor.
''' </summary>
Friend Class WindowsService
    Inherits ServiceBase

    Private ReadOnly serverMonitor As New SolneZa.MonitorLib.Monitor

    Protected Overrides Sub OnStart(args As String())
        Dim serviceThread As New Thread(AddressOf serverMonitor.StartService)
        serviceThread.Start()
    End Sub

    Protected Overrides Sub OnStop()
        serverMonitor.Stop(False)
    End Sub

End Class
