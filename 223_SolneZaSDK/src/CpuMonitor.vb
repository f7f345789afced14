' Keeps a rounded percentage of the current process's CPU use in LastCpuUsage, refreshed on a
' one-second timer. Each tick samples the process's total processor time, sleeps five seconds,
' samples again and divides by elapsed wall time and by processor count. StartWebInstance creates
' one monitor, starts its timer from a new thread and stores it in ASP.NET application state under
' "CpuMonitor".
Imports System.Threading

Public Class CpuMonitor

    Public ReadOnly Property LastCpuUsage() As Double
        Get
            Return m_lastCpuUsage
        End Get
    End Property
    Private m_lastCpuUsage As Double

    ' cpuTimer: Timer to query the CPU usage 
    Private WithEvents cpuTimer As System.Timers.Timer


    Public Shared Sub StartWebInstance()
        Dim monitor As New CpuMonitor()
        Dim monitorThread As New Thread(AddressOf monitor.Start)
        monitorThread.Start()

        System.Web.HttpContext.Current.Application("CpuMonitor") = monitor
    End Sub

    Public Sub Start()
        ' Create timer for query interval
        cpuTimer = New System.Timers.Timer(1000)
        cpuTimer.Enabled = True
        cpuTimer.Start()
    End Sub

    Public Sub [Stop]()
        cpuTimer.[Stop]()
        cpuTimer.Dispose()
        cpuTimer = Nothing
    End Sub

    Public Sub Timer_Elapsed() Handles cpuTimer.Elapsed
        m_lastCpuUsage = Math.Round(GetProcessCpuUsage(), 2)
    End Sub

    Public Function GetProcessCpuUsage() As Double
        Dim cpuUsage As Double = 0.0

        Try
            ' getting actual usage
            Using p = Process.GetCurrentProcess()
                Dim oldTime = DateTime.Now
                Dim oldCpuTime = p.TotalProcessorTime.TotalMilliseconds
                Thread.Sleep(5000)
                p.Refresh()
                Dim newTime = DateTime.Now
                ' Example: 2,500 ms of processor time over a 5,000 ms window on 4 processors gives
                ' 2500 / 5000 * 100 / 4 = 12.5.
                cpuUsage = (p.TotalProcessorTime.TotalMilliseconds - oldCpuTime) / newTime.Subtract(oldTime).TotalMilliseconds * 100 / SolneZa.SDK.Misc.Server.GetProcessorCount()
            End Using
        Catch
        End Try

        ' Any failure inside the Try leaves the result at 0.
        Return cpuUsage
    End Function
End Class
