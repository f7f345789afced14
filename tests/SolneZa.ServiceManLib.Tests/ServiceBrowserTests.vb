Imports SolneZa.Interfaces.Server
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects

''' <summary>
''' SolneZaServiceBrowser.exe run as its own process from the service manager's folder, as
''' test.sh runs it (MONO_IOMAP=all keeps its backslash paths working).
''' </summary>
<Collection("ServiceManager")>
Public Class ServiceBrowserTests
    Private ReadOnly _fixture As ServiceManagerFixture

    Public Sub New(fixture As ServiceManagerFixture)
        _fixture = fixture
        For Each file As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            If {".dll", ".exe", ".config"}.Contains(Path.GetExtension(file)) Then IO.File.Copy(file, Path.Combine(_fixture.Root, Path.GetFileName(file)), True)
        Next
        ' The service manager's marker, and the browser's own config of service 902.
        IO.File.WriteAllText(Path.Combine(_fixture.Root, "TcaMonitor.active"), String.Empty)
        Dim serviceConfig As New XmlField()
        serviceConfig("Name") = "Sleeper"
        Directory.CreateDirectory(Path.Combine(_fixture.Root, "{SolneZa}", "services", "902"))
        serviceConfig.SaveToFile(Path.Combine(_fixture.Root, "{SolneZa}", "services", "902", "conf.config"))
    End Sub

    ''' <summary>
    ''' Runs the browser; output is what it wrote, its standard output followed by its errors.
    ''' </summary>
    Private Function RunBrowser(arguments As String, ByRef output As String) As Integer
        Dim startInfo As New ProcessStartInfo("mono", String.Format("""{0}"" {1}", Path.Combine(_fixture.Root, "SolneZaServiceBrowser.exe"), arguments)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        startInfo.EnvironmentVariables("MONO_IOMAP") = "all"
        Using browser As Process = Process.Start(startInfo)
            output = browser.StandardOutput.ReadToEnd()
            output &= browser.StandardError.ReadToEnd()
            browser.WaitForExit()
            Return browser.ExitCode
        End Using
    End Function

    <Fact>
    Public Sub StartRestartAndStopActionsDriveTheServiceManager()
        Dim output As String = Nothing
        Assert.Equal(0, RunBrowser("action=start servicegiven=902", output))
        Dim started As ServiceStatusInfo = SolneZa.ServiceManLib.ServiceManager.ProcessControllerManager.GetController(902).GetStatus()
        Assert.Equal(ServiceStatus.Running, started.ServiceStatus)

        Assert.Equal(1, RunBrowser("action=start servicegiven=902", output))
        Assert.Contains("is already running", output)

        Assert.Equal(0, RunBrowser("action=restart servicegiven=902", output))
        Dim restarted As ServiceStatusInfo = SolneZa.ServiceManLib.ServiceManager.ProcessControllerManager.GetController(902).GetStatus()
        Assert.Equal(ServiceStatus.Running, restarted.ServiceStatus)
        Assert.NotEqual(started.ProcessId, restarted.ProcessId)

        Assert.Equal(0, RunBrowser("action=written servicegiven=902 written=status", output))
        Assert.Contains("Successfully wrote a command ""status""", output)
        ' A quoted command with a space reaches the service whole, and the arguments before it count.
        Assert.Equal(0, RunBrowser("action=written servicegiven=902 written=""say hi""", output))
        Assert.Contains("Successfully wrote a command ""say hi""", output)

        Assert.Equal(0, RunBrowser("action=stop servicegiven=902", output))
        Assert.Equal(ServiceStatus.Stopped, SolneZa.ServiceManLib.ServiceManager.ProcessControllerManager.GetController(902).GetStatus().ServiceStatus)
    End Sub

    <Theory>
    <InlineData("action=stop servicegiven=999", "doesn't seem to exist")>
    <InlineData("servicegiven=902", "'action' is required")>
    <InlineData("action=stop servicegiven=abc", "must be a numeric id")>
    <InlineData("action=status servicegiven=902", "Action ""status"" is undefined")>
    <InlineData("action=attach instanceguid=1", "kernel32")>
    Public Sub WrongArgumentsEndWithTheErrorAndExitCode1(arguments As String, message As String)
        Dim output As String = Nothing
        Assert.Equal(1, RunBrowser(arguments, output))
        Assert.Contains(message, output)
    End Sub
End Class
