Imports SolneZa.Interfaces.Server
Imports SolneZa.MonitorLib
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects

''' <summary>
''' The monitor's component start (Monitor.StartComponent's visible part): the enabled component is
''' found with its class, started through ServerEnabledComponent.Start and stopped again.
''' </summary>
Public Class ComponentStartTests

    Private Const ModuleId As String = "{E8EE0EB0-429C-4095-BA19-C583A92B35DC}"
    ' One set of settings for the class: the log provider keeps the log folder it first sees.
    Friend Shared ReadOnly Logs As String = ScriptedDatabase.Install()

    Public Sub New()
        MonitorConfiguration.ThisServerId = 1
    End Sub

    ''' <summary>Answers the component's select only when it joins the component tables and reads the class.</summary>
    Private Shared Sub EnableComponent(componentId As Integer, componentClass As Type)
        ScriptedDatabase.Answer(ScriptedDatabase.Row(
            "ModuleId", ModuleId, "ComponentId", componentId, "ServerId", 1, "ComponentType", CInt(ServerComponentType.WebSite),
            "Name", "Component " & componentId, "ComponentClass", componentClass.AssemblyQualifiedName),
            "MonitorComponent.ModuleId=MonitorModule.ModuleId", "MonitorComponentEnabled.ComponentId=MonitorComponent.ComponentId",
            "MonitorComponentEnabled.ComponentId=" & componentId, "MonitorComponent.ComponentClass")
    End Sub

    <Fact>
    Public Sub EnabledComponentStartsAndStops()
        EnableComponent(7, GetType(RecordingService))
        Dim component As New ServerEnabledComponent(ModuleId, 7, 1)

        component.Start()
        Assert.Equal(ServiceStatus.Running, component.Status)
        Assert.Equal("Component 7", RecordingService.Realm)

        component.Stop()
        Assert.Equal(ServiceStatus.Stopped, component.Status)
    End Sub

    <Fact>
    Public Sub WebSiteThatStopsAtTheHiddenHookReportsStartError()
        EnableComponent(8, GetType(SiteService))
        Dim component As New ServerEnabledComponent(ModuleId, 8, 1)

        component.Start()

        Assert.Equal(ServiceStatus.StartError, component.Status)
        ' The log is written on a pool thread.
        Dim errorLog As String = Path.Combine(Logs, "Error.log")
        Dim waited As Stopwatch = Stopwatch.StartNew()
        Do Until File.Exists(errorLog) OrElse waited.ElapsedMilliseconds > 5000
            Threading.Thread.Sleep(50)
        Loop
        Assert.Contains("InvokeFileSearchHook", File.ReadAllText(errorLog))
    End Sub

    ''' <summary>A component that runs until it is stopped; it keeps the realm its host gave it.</summary>
    Public Class RecordingService
        Inherits WebHostServiceBase

        Public Shared Realm As String

        Public Overrides Sub Initialize(ParamArray args() As Object)
            MyBase.Initialize(args)
            Realm = _realm
            _webRoot = String.Empty
        End Sub
    End Class

    ''' <summary>A web site with a web root: its start runs the monitor's hotfix search first.</summary>
    Public Class SiteService
        Inherits WebHostServiceBase

        Public Overrides Sub Initialize(ParamArray args() As Object)
            MyBase.Initialize(args)
            _webRoot = Path.GetTempPath()
        End Sub
    End Class

End Class
