Imports System.Web.UI.WebControls

''' <summary>
''' Defines the required members that the process configuration must
''' expose.
''' </summary>
Public Interface ProcessConfig
    ''' <summary>
    ''' Gets the module that owns the process.
    ''' </summary>
    ReadOnly Property ModuleId As String
    ''' <summary>
    ''' Gets the process ID
    ''' </summary>
    ReadOnly Property ProcessId As Integer
    ''' <summary>
    ''' Gets a value indicating whether or not to use a custom server list.
    ''' </summary>
    ReadOnly Property CustomServersList As Boolean
    ''' <summary>
    ''' Sets the arguments.
    ''' </summary>
    ''' <param name="args">Pass arguments</param>
    Sub SetArguments(args As String)
    ''' <summary>
    ''' Sets a server to operate on.
    ''' </summary>
    ''' <param name="serverId">Server ID to operate on</param>
    Sub SetServer(serverId As Integer)
    ''' <summary>
    ''' Gets a JSON object of the arguments.
    ''' </summary>
    Function GetArguments() As String
    ''' <summary>
    ''' If CustomServers is false, gets available server ids.
    ''' </summary>
    Function GetServerIds() As Integer()
    ''' <summary>
    ''' Gets or sets the panel container
    ''' </summary>
    Property PanelContainer As Panel
    ''' <summary>
    ''' Gets a value indicating whether or not this task should create a separate
    ''' task per server.
    ''' </summary>
    ReadOnly Property TaskPerServer As Boolean
    ''' <summary>
    ''' Creates a task in the task scheduler
    ''' </summary>
    ''' <param name="executeNow">Task executes now and schedules itself</param>
    ''' <param name="executeTime">Task executed on specific time</param>
    Sub CreateTask(executeNow As Boolean, executeTime As Date)
End Interface
