Imports System.Net
Imports System.Net.Sockets
Imports System.Web
Imports System.Web.Hosting

''' <summary>The monitor's web services (220), called in-process as their SOAP host calls them.</summary>
Public Class MonitorWebServicesTests

    <Fact>
    Public Sub IsPortAvailable_RefusesAPortInUseAndAcceptsItOnceFree()
        ScriptedDatabase.Install()
        SolneZa.SDK.MonitorConfiguration.ThisServerId = 1
        ScriptedDatabase.Answer(ScriptedDatabase.Row("ServerId", 1, "Name", "Test"), "TCAServer")
        HttpContext.Current = New HttpContext(New SoapRequest())
        Dim service As New SolneZa.Monitor.Standard.WebServices.OperatingSystem()

        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        Try
            Assert.False(service.IsPortAvailable("127.0.0.1", port))
        Finally
            listener.Stop()
        End Try
        Assert.True(service.IsPortAvailable("127.0.0.1", port))
    End Sub

    <Fact>
    Public Sub IsPortAvailable_WithoutModuleCheckAcceptsAFreePort()
        ScriptedDatabase.Install()
        HttpContext.Current = New HttpContext(New SoapRequest())
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()

        Assert.True(New SolneZa.Monitor.Standard.WebServices.OperatingSystem().IsPortAvailable("127.0.0.1", port, False))
    End Sub

    <Fact>
    Public Sub GetProcessMemoryUsage_ReportsTheMemoryOfARunningProcess()
        HttpContext.Current = New HttpContext(New SoapRequest())
        Dim service As New SolneZa.Monitor.Standard.WebServices.OperatingSystem()

        Assert.True(service.GetProcessMemoryUsage(Diagnostics.Process.GetCurrentProcess().Id, False) > 0)
    End Sub

    ''' <summary>A SOAP request as a client's HTTP call brings it: a page and a user agent.</summary>
    Private Class SoapRequest
        Inherits SimpleWorkerRequest

        Public Sub New()
            MyBase.New("/", Path.GetTempPath(), "OperatingSystem.asmx", String.Empty, New StringWriter())
        End Sub

        Public Overrides Function GetKnownRequestHeader(index As Integer) As String
            If index = HeaderUserAgent Then Return "Mono Web Services Client Protocol"
            Return MyBase.GetKnownRequestHeader(index)
        End Function
    End Class

End Class
