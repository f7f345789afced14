Imports SolneZa.ServiceLauncherInterface
Imports SolneZa.ServiceManLib

''' <summary>
''' The service manager's process ("Monitor.exe": its settings are Monitor.exe.config, its pid
''' file TcaMonitor.pid, its port file Monitor.exe.service). Nothing in the source starts it; this
''' starts it from its own folder in console mode with the shared launcher of the default user in
''' this process, and keeps it running.
''' </summary>
Module ServiceManStart

    Sub Main()
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        File.WriteAllText("TcaMonitor.pid", CStr(Process.GetCurrentProcess().Id))
        ServiceManager.ServiceLaunchers("solneza") = New ServiceLauncher()
        Dim manager As New ServiceManager()
        manager.StartConsole()
        Thread.Sleep(Timeout.Infinite)
    End Sub

End Module
