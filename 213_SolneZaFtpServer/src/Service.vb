''' <summary>
''' Wraps an inner IMonitorService created in the constructor and forwards the configuration key,
''' status, Initialize, Start, Stop and Pause to it. The constructor reads this server's module
''' settings for a UseRebexV2 flag, which counts only on Windows, before creating the inner service.
''' </summary>
Public Class Service
    Implements Interfaces.Server.IMonitorService

    ''' <summary>
    ''' Assigned once in the constructor and read by every delegating member, so it is set before
    ''' any of them can run.
    ''' </summary>
    Private MonitorService As Interfaces.Server.IMonitorService

    Public Sub New()
        Dim msettings As SDK.Database.XmlField = SDK.MonitorConfiguration.ThisServer.GetModuleSettings("SolneZa.FtpServer")
        Dim RunRebexV2 As Boolean = False

        ' AndAlso reads the setting only when the OS is Windows; False is passed to GetValue as
        ' the default value.
        If (SDK.Misc.Server.GetCurrentOperatingSystem = SDK.Objects.OperatingSystem.Windows) AndAlso
            CBool(msettings.GetValue("UseRebexV2", False)) Then

            RunRebexV2 = True
        End If

        Select Case RunRebexV2
            Case True
                MonitorService = New ServiceV2
            Case Else
                MonitorService = New ServiceV2
        End Select
    End Sub

    Public ReadOnly Property ConfigurationKey As String Implements Interfaces.Server.IMonitorService.ConfigurationKey
        Get
            Return MonitorService.ConfigurationKey
        End Get
    End Property

    Public ReadOnly Property Status As Interfaces.Server.ServiceStatus Implements Interfaces.Server.IMonitorService.Status
        Get
            Return MonitorService.Status
        End Get
    End Property

    Public Sub Initialize(ParamArray args() As Object) Implements Interfaces.Server.IMonitorService.Initialize
        ' args goes on as the array itself, so the inner service receives the same argument list
        ' rather than a nested array.
        MonitorService.Initialize(args)
    End Sub

    Public Sub Start() Implements Interfaces.Server.IMonitorService.Start
        MonitorService.Start()
    End Sub

    Public Sub [Stop]() Implements Interfaces.Server.IMonitorService.Stop
        MonitorService.Stop()
    End Sub

    Public Sub Pause() Implements Interfaces.Server.IMonitorService.Pause
        MonitorService.Pause()
    End Sub

    Public Sub [Resume]() Implements Interfaces.Server.IMonitorService.Resume
        Throw New NotImplementedException()
    End Sub

    Public Sub Restart() Implements Interfaces.Server.IMonitorService.Restart
        Throw New NotImplementedException()
    End Sub

End Class
