' Represents one server's enabled monitor component, loaded from MonitorComponentEnabled joined
' with MonitorComponent and MonitorModule, and runs that component in one of three ways. Start
' either creates a proxy in the module's own app domain or builds the service class in-process on
' a background thread, while StartAsProcess launches an external executable whose PID is kept in a
' file. Status, ConfigurationKey and the lifecycle calls send each request to whichever form is
' set, checking the proxy first. Start and stop times are stored in UTC and converted to local
' time on read. PreSave removes the joined columns and caches their values in fields, so the
' getters still work after a save.
Imports System.Diagnostics
Imports System.IO
Imports System.Threading
Imports SolneZa.Interfaces.Database
Imports SolneZa.Interfaces.Logging
Imports SolneZa.Interfaces.Server
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects.Monitoring
Imports SolneZa.SDK.Objects.Monitoring.Interfaces
Imports SolneZa.SDK.Proxies

Namespace Objects
    Public Class ServerEnabledComponent
        Inherits ObjectBase
        Implements IMonitorService

#Region "Variables"
        ''' <summary>
        ''' Proxy created in the module's app domain by LoadMonitorModule. When set, it takes
        ''' priority over mMonitorService, and Stop sets it back to Nothing after unloading the
        ''' domain.
        ''' </summary>
        Private mozWrapper As MonitorServiceProxy
        ''' <summary>
        ''' Background thread that runs mMonitorService.Start. Only the in-process branch of Start
        ''' sets it.
        ''' </summary>
        Private mServiceThread As Thread
        ''' <summary>
        ''' In-process service instance built by reflection from ComponentClass. It is used only
        ''' when mozWrapper is Nothing.
        ''' </summary>
        Private mMonitorService As IMonitorService
        ''' <summary>
        ''' Both times are kept in UTC, and 1900-01-01 means never set. StartTime and StopTime
        ''' convert them on every read.
        ''' </summary>
        Private mStartTime As DateTime = New DateTime(1900, 1, 1)
        Private mStopTime As DateTime = New DateTime(1900, 1, 1)
#End Region

#Region " Properties "
        ''' <summary>
        ''' Fallback values for the joined columns. Each getter reloads its field from ObjectData
        ''' while the column exists, and PreSave fills the field before it removes the column.
        ''' </summary>
        Private mComponentClass As String = String.Empty
        Private mComponentRegKey As String = String.Empty
        Private mComponentType As Integer = 0
        Private mDescription As String = String.Empty
        Private mName As String = String.Empty
        Private mShortName As String = String.Empty
        Private mVisible As Integer = 0

        ''' <summary>
        ''' Gets the configuration key.
        ''' </summary>
        ''' <value>The configuration key.</value>
        ReadOnly Property ConfigurationKey As String Implements IMonitorService.ConfigurationKey
            Get
                ' Same order as Status: the proxy first, then the in-process service, and an empty
                ' string if neither has been created.
                If mozWrapper IsNot Nothing Then Return mozWrapper.ConfigurationKey
                If mMonitorService IsNot Nothing Then Return mMonitorService.ConfigurationKey
                Return String.Empty
            End Get
        End Property

        ''' <summary>
        ''' Gets or sets the module id.
        ''' </summary>
        ''' <value>The module id.</value>
        Property ModuleId As String
            Get
                Return GetStringValue("ModuleId")
            End Get
            Set(value As String)
                SetValue("ModuleId", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the component id.
        ''' </summary>
        ''' <value>The component id.</value>
        Property ComponentId As Integer
            Get
                ' The -1 default matches the constructor's default and fails ValidateKeys, which
                ' needs 1 or more.
                Return GetIntegerValue("ComponentId", -1)
            End Get
            Set(value As Integer)
                SetValue("ComponentId", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the server id.
        ''' </summary>
        ''' <value>The server id.</value>
        Property ServerId As Integer
            Get
                Return GetIntegerValue("ServerId", -1)
            End Get
            Set(value As Integer)
                SetValue("ServerId", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets a value indicating whether this <see cref="ServerEnabledComponent" /> is visible.
        ''' </summary>
        ''' <value><c>true</c> if visible; otherwise, <c>false</c>.</value>
        ReadOnly Property Visible As Boolean
            Get
                ' Only the value 1 counts as visible, so the default 0 or any other integer gives
                ' False.
                If Me.ObjectData.Columns.Contains("IsVisible") Then mVisible = GetIntegerValue("IsVisible", 0)
                Return mVisible.Equals(1)
            End Get
        End Property

        ReadOnly Property Name As String
            Get
                If Me.ObjectData.Columns.Contains("Name") Then mName = GetStringValue("Name")
                Return mName
            End Get
        End Property

        ''' <summary>
        ''' Gets the short name.
        ''' </summary>
        ''' <value>The short name.</value>
        ReadOnly Property ShortName As String
            Get
                If Me.ObjectData.Columns.Contains("ShortName") Then mShortName = GetStringValue("ShortName")
                Return mShortName
            End Get
        End Property

        ReadOnly Property Description As String
            Get
                If Me.ObjectData.Columns.Contains("Description") Then mDescription = GetStringValue("Description")
                Return mDescription
            End Get
        End Property

        ReadOnly Property ComponentClass As String
            Get
                If Me.ObjectData.Columns.Contains("ComponentClass") Then mComponentClass = GetStringValue("ComponentClass")
                Return mComponentClass
            End Get
        End Property

        Property SeparateProcess As Boolean
            Get
                ' Stored as the integer 1 or 0. The setter always writes the column, but the
                ' getter reads it back only when the column exists and otherwise returns the
                ' cached field.
                If Me.ObjectData.Columns.Contains("SeparateProcess") Then mSeparateProcess = GetIntegerValue("SeparateProcess", 0) = 1
                Return mSeparateProcess
            End Get
            Set(value As Boolean)
                SetValue("SeparateProcess", IIf(value, 1, 0))
            End Set
        End Property
        Private mSeparateProcess As Boolean = False

        ''' <summary>
        ''' Gets the component type.
        ''' </summary>
        ''' <value>The component type.</value>
        ReadOnly Property ComponentType As ServerComponentType
            Get
                If Me.ObjectData.Columns.Contains("ComponentType") Then mComponentType = GetIntegerValue("ComponentType", 0)
                ' Enum.Parse on the numeric string gives the member with that value. A number with
                ' no defined member still parses, as an unnamed enum value, instead of throwing.
                Return [Enum].Parse(GetType(ServerComponentType), mComponentType.ToString)
            End Get
        End Property

        ''' <summary>
        ''' Gets the thread.
        ''' </summary>
        ''' <value>
        ''' The thread.
        ''' </value>
        ReadOnly Property ServiceThread As Thread
            Get
                Return mServiceThread
            End Get
        End Property

        ''' <summary>
        ''' Declared WithEvents so that mMonitorProcess_OutputDataReceived receives the child's
        ''' stdout and stderr lines.
        ''' </summary>
        Private WithEvents mMonitorProcess As Process
        Public ReadOnly Property StartTime As Date
            Get
                Return Misc.Dates.UniversalTimeToCurrentTimeZone(mStartTime)
            End Get
        End Property

        Public ReadOnly Property StopTime As Date
            Get
                Return Misc.Dates.UniversalTimeToCurrentTimeZone(mStopTime)
            End Get
        End Property

#End Region

#Region "Constructors"

        Sub New()
            ' The object saves to MonitorComponentEnabled using three key columns. Descriptive
            ' columns such as Name and ComponentClass come only through the join set up below.
            TableName = "MonitorComponentEnabled"
            KeyColumns = "ModuleId;ComponentId;ServerId".Split(";"c)

            'key columns (default values)
            SetValue("ModuleId", String.Empty)
            ' The -1 defaults keep a new object invalid until real keys are set.
            SetValue("ComponentId", -1)
            SetValue("ServerId", -1)

            'sort column
            DefaultSortColumn = "ComponentId"

            'select columns
            SelectColumns.Add("MonitorComponent.ComponentId")
            SelectColumns.Add("MonitorComponent.ModuleId")
            SelectColumns.Add("MonitorComponent.ComponentType")
            SelectColumns.Add("MonitorComponent.DisplayOrder")
            SelectColumns.Add("MonitorComponent.IsVisible")
            SelectColumns.Add("MonitorComponentEnabled.ServerId")
            SelectColumns.Add("MonitorComponentEnabled.MaxThreshold")
            SelectColumns.Add("MonitorComponentEnabled.MinThreshold")
            SelectColumns.Add("MonitorComponentEnabled.SeparateProcess")
            SelectColumns.Add("MonitorComponent.Name")
            SelectColumns.Add("MonitorComponent.ComponentClass")

            'select tables
            SelectTables.Add("MonitorComponent")
            ' MonitorModule adds no selected column. It only takes part in the ModuleId join
            ' condition below.
            SelectTables.Add("MonitorModule")
            SelectTables.Add("MonitorComponentEnabled")

            'select where
            SelectWhere.Add("MonitorComponent.ModuleId", ColumnOperator.TableEqual, "MonitorModule.ModuleId")
            SelectWhere.Add("MonitorComponentEnabled.ComponentId", ColumnOperator.TableEqual, "MonitorComponent.ComponentId")
            SelectWhere.Add("MonitorComponentEnabled.ModuleId", ColumnOperator.TableEqual, "MonitorComponent.ModuleId")

            'default sort
            DefaultSortColumn = "MonitorComponentEnabled.ServerId"

            'default options
            UseApplicationDataField = False

            'status
            RowStatus = RowStatus.New

            'select info
            SelectInfo = New SelectInfo With {.Distinct = True}
        End Sub

        ''' <summary>
        ''' Loads an existing row. It throws if any key is out of range or if Find matches no row.
        ''' </summary>
        Sub New(ByVal moduleId As String, ByVal componentId As Integer, ByVal serverId As Integer)
            Me.New()
            SetValue("ModuleId", moduleId)
            SetValue("ComponentId", componentId)
            SetValue("ServerId", serverId)
            ' ValidateKeys runs before Find, so a bad key throws before any query is made.
            ValidateKeys()
            If Not Find() Then Throw New Exception("Server-Enabled Component was not found")
        End Sub

#End Region

#Region "Methods"

        ''' <summary>
        ''' Accepts any arguments and ignores them.
        ''' </summary>
        Private Sub IMonitorService_Initialize(ParamArray args() As Object) Implements IMonitorService.Initialize
        End Sub

        ''' <summary>
        ''' Pauses this instance.
        ''' </summary>
        Public Sub Pause() Implements IMonitorService.Pause
            ' Each call goes to the proxy if it is loaded and otherwise to the in-process service.
            ' If neither exists, the exception from the call is logged and mStopTime stays
            ' unchanged.
            Try
                If mozWrapper IsNot Nothing Then
                    mozWrapper.Pause()
                Else
                    mMonitorService.Pause()
                End If
                ' Pause, Restart and Resume each set mStopTime to the current UTC time, but only
                ' after the call returns without throwing.
                mStopTime = Now.ToUniversalTime
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Restarts this instance.
        ''' </summary>
        Public Sub Restart() Implements IMonitorService.Restart
            Try
                If mozWrapper IsNot Nothing Then
                    mozWrapper.Restart()
                Else
                    mMonitorService.Restart()
                End If
                mStopTime = Now.ToUniversalTime
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Resumes this instance.
        ''' </summary>
        Public Sub [Resume]() Implements IMonitorService.Resume
            Try
                If mozWrapper IsNot Nothing Then
                    mozWrapper.Resume()
                Else
                    mMonitorService.Resume()
                End If
                mStopTime = Now.ToUniversalTime
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Runs the component as a separate executable and records its PID in
        ''' Processes/PID_&lt;ModuleId&gt;_&lt;ComponentId&gt;.pid, relative to the current
        ''' directory. Status and Stop read the same file.
        ''' </summary>
        Public Sub StartAsProcess()
            Dim processFile As String = String.Format("Processes/PID_{0}_{1}.pid", ModuleId, ComponentId)
            ' Kills any process left over from an earlier start. For example, a file containing
            ' 4312 kills PID 4312 if that process still exists.
            If File.Exists(processFile) Then
                Try
                    ' GetProcessById throws ArgumentException when no process has that id, and
                    ' that case is ignored. Other errors, such as a non-numeric file that
                    ' Int32.Parse rejects, are logged. The file is deleted in every case.
                    Using oldProcess = Process.GetProcessById(Int32.Parse(File.ReadAllText(processFile)))
                        oldProcess?.Kill()
                    End Using
                Catch ex As ArgumentException

                Catch ex As Exception
                    LogManager.WriteError(ex)
                Finally
                    File.Delete(processFile)
                End Try
            End If
            mMonitorProcess = New Process
            ' On Windows the .exe gets named arguments; elsewhere ./SolneZa-MonitorService gets
            ' positional ones. For example, ModuleId "abc" and ComponentId 7 give "-ModuleId=abc
            ' -ComponentId=7" or "abc 7".
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                mMonitorProcess.StartInfo.FileName = "SolneZa-MonitorService.exe"
                mMonitorProcess.StartInfo.Arguments = $"-ModuleId={ModuleId} -ComponentId={ComponentId}"
            Else
                mMonitorProcess.StartInfo.FileName = "./SolneZa-MonitorService"
                mMonitorProcess.StartInfo.Arguments = $"{ModuleId} {ComponentId}"
            End If
            ' UseShellExecute must be False for standard output and error to be redirected.
            mMonitorProcess.StartInfo.UseShellExecute = False
            mMonitorProcess.EnableRaisingEvents = True
            mMonitorProcess.StartInfo.CreateNoWindow = True
            mMonitorProcess.StartInfo.RedirectStandardOutput = True
            mMonitorProcess.StartInfo.RedirectStandardError = True
            mMonitorProcess.Start()
            ' The asynchronous reads can start only after Start. Each line then raises
            ' OutputDataReceived or ErrorDataReceived, and both are handled below.
            mMonitorProcess.BeginOutputReadLine()
            mMonitorProcess.BeginErrorReadLine()
            ' The PID is written only after the process starts, so that Status and later calls to
            ' StartAsProcess can find it.
            File.WriteAllText(processFile, mMonitorProcess.Id.ToString())
        End Sub

        ''' <summary>
        ''' Starts this instance.
        ''' </summary>
        Public Sub Start() Implements IMonitorService.Start
            Try
                ' Checks that fail throw inside the Try and are only logged, so Start never passes
                ' an exception to its caller.
                If ComponentType = ServerComponentType.InvalidComponent Then Throw New Exception("Error starting service. Service type was not set or invalid configuration.")
                If ComponentClass = String.Empty Then Throw New Exception("Service class cannot be empty")
                ' While the monitor is running, this calls Find on ThisServer before
                ' LoadMonitorModule reads that server's module settings.
                If MonitorConfiguration.Status = ServiceStatus.Running Then MonitorConfiguration.ThisServer.Find()
                ' Every module except this one id goes through the app-domain proxy, and so does
                ' any component of type Service. Only non-Service components of this one module
                ' are created in-process.
                If ModuleId <> "{E8EE0EB0-429C-4095-BA19-C583A92B35DC}" Or ComponentType = ServerComponentType.Service Then
                    LoadMonitorModule(False)
                    'starting Wrapper
                    mozWrapper.Start()
                    ' The start time is set only if the proxy reports Running as soon as Start
                    ' returns.
                    If mozWrapper.Status = ServiceStatus.Running Then mStartTime = Now.ToUniversalTime
                Else
                    ' With throwOnError set to True, a class name that cannot be resolved throws,
                    ' and the Catch below logs it.
                    Dim monitorObject As Type = Type.GetType(ComponentClass, True)
                    mMonitorService = CType(Activator.CreateInstance(monitorObject), IMonitorService)
                    ' Passes this component instance as the only Initialize argument.
                    mMonitorService.Initialize(Me)
                    'create thread
                    mServiceThread = New Thread(AddressOf mMonitorService.Start) With {.IsBackground = True}
                    mServiceThread.Start()
                    'wait for thread to start
                    Do
                        Threading.Thread.Sleep(1)
                    Loop Until mMonitorService.Status = ServiceStatus.Running Or mMonitorService.Status = ServiceStatus.StartError
                    If mMonitorService.Status = ServiceStatus.Running Then mStartTime = Now.ToUniversalTime
                End If
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Gets the status.
        ''' </summary>
        ReadOnly Property Status As ServiceStatus Implements IMonitorService.Status
            Get
                ' Checks the proxy first, then the in-process service, then the PID file from
                ' StartAsProcess. A PID whose process is gone raises ArgumentException and falls
                ' through to Stopped.
                If mozWrapper IsNot Nothing Then Return mozWrapper.Status
                If mMonitorService IsNot Nothing Then Return mMonitorService.Status
                Dim processFile As String = $"Processes/PID_{ModuleId}_{ComponentId}.pid"
                If File.Exists(processFile) Then
                    Try
                        Using runningProcess = Process.GetProcessById(Int32.Parse(File.ReadAllText(processFile)))
                            If runningProcess IsNot Nothing Then Return ServiceStatus.Running
                        End Using
                    Catch ex As ArgumentException

                    End Try
                End If
                Return ServiceStatus.Stopped
            End Get
        End Property

        ''' <summary>
        ''' Stops this instance.
        ''' </summary>
        Sub [Stop]() Implements IMonitorService.Stop
            Try
                ' A set mMonitorProcess means StartAsProcess was used. Otherwise, whichever
                ' in-process form exists is stopped.
                If mMonitorProcess Is Nothing Then
                    If mozWrapper IsNot Nothing Then
                        mozWrapper.Stop()
                        'remove domain
                        AppDomainManager.UnloadAppDomain(ModuleId)
                        mozWrapper = Nothing
                    ElseIf mMonitorService IsNot Nothing Then
                        mMonitorService.Stop()
                    End If
                Else
                    If Not mMonitorProcess.HasExited Then
                        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                            ' taskkill with /T also ends the monitor's child processes. Kill is
                            ' used if the process has not exited within 5000 ms.
                            Process.Start("taskkill", $"/F /T /PID {mMonitorProcess.Id}")
                            If Not mMonitorProcess.WaitForExit(5000) Then mMonitorProcess.Kill()
                        Else
                            mMonitorProcess.Kill()
                        End If
                        ' The PID file is deleted only when this call ended the process. If the
                        ' process had already exited, the file stays, and Status returns Stopped
                        ' once no process has that PID.
                        Dim processFile As String = String.Format("Processes/PID_{0}_{1}.pid", ModuleId, ComponentId)
                        If File.Exists(processFile) Then
                            File.Delete(processFile)
                        End If
                    End If
                End If
                mStopTime = Now.ToUniversalTime
            Catch ex As CannotUnloadAppDomainException
                mozWrapper = Nothing
            Catch ex As Exception
                mozWrapper = Nothing
                LogManager.WriteError(ex)
            End Try
        End Sub

#End Region

#Region "Overrides"

        ''' <summary>
        ''' Validates the keys.
        ''' </summary>
        Protected Overrides Sub ValidateKeys()
            ' Ids below 1 count as missing, so the constructor's -1 defaults fail here.
            If String.IsNullOrEmpty(ModuleId) Then Throw New Exception("Module id cannot be null or empty")
            If ComponentId < 1 Then Throw New Exception("Component Id cannot be null or empty")
            If ServerId < 1 Then Throw New Exception("Server Id cannot be null or empty.")
        End Sub

        ''' <summary>
        ''' Pres the save.
        ''' </summary>
        ''' <returns></returns>
        Protected Overrides Function PreSave() As Boolean
            ' The columns removed here come from the joined component tables. They are cached in
            ' fields so that the read-only getters still return them once the columns are gone.
            ' They are removed from this object's own copy of the table, which GetServerComponents
            ' shares between its items.
            Me.ObjectData = Me.ObjectData.Copy()
            ' Each value is read before its column is removed, because GetIntegerValue and
            ' GetStringValue read from ObjectData.
            If Me.ObjectData.Columns.Contains("ComponentType") Then
                mComponentType = GetIntegerValue("ComponentType", 0)
                Me.ObjectData.Columns.Remove("ComponentType")
            End If

            If Me.ObjectData.Columns.Contains("IsVisible") Then
                mVisible = GetIntegerValue("IsVisible", 0)
                Me.ObjectData.Columns.Remove("IsVisible")
            End If

            If Me.ObjectData.Columns.Contains("ComponentClass") Then
                mComponentClass = GetStringValue("ComponentClass")
                Me.ObjectData.Columns.Remove("ComponentClass")
            End If

            If Me.ObjectData.Columns.Contains("ComponentRegKey") Then
                mComponentRegKey = GetStringValue("ComponentRegKey")
                Me.ObjectData.Columns.Remove("ComponentRegKey")
            End If

            If Me.ObjectData.Columns.Contains("Name") Then
                mName = GetStringValue("Name")
                Me.ObjectData.Columns.Remove("Name")
            End If

            If Me.ObjectData.Columns.Contains("ShortName") Then
                mShortName = GetStringValue("ShortName")
                Me.ObjectData.Columns.Remove("ShortName")
            End If

            If Me.ObjectData.Columns.Contains("Description") Then
                mDescription = GetStringValue("Description")
                Me.ObjectData.Columns.Remove("Description")
            End If

            ' This runs after Description, so when both columns exist, Description2's value is the
            ' one kept in mDescription.
            If Me.ObjectData.Columns.Contains("Description2") Then
                mDescription = GetStringValue("Description2")
                Me.ObjectData.Columns.Remove("Description2")
            End If

            ' The base save runs on the copied table, with the joined columns already gone.
            Return MyBase.PreSave()
        End Function

        Protected Overrides Sub PostSave()
            ' Clears the cache entry named ServerEnabledComponent after every save, and PostDelete
            ' does the same after every delete.
            Cache.ClearCache("ServerEnabledComponent")
        End Sub

        Protected Overrides Sub PostDelete()
            Cache.ClearCache("ServerEnabledComponent")
        End Sub

        ''' <summary>
        ''' Loads all enabled components for one server with a single GetAllRecords call. A Nothing
        ''' table gives an empty list.
        ''' </summary>
        Public Shared Function GetServerComponents(ByVal serverId As Integer) As ObjectList
            Dim servComponent As New ServerEnabledComponent, rowId As Integer
            Dim servComp As ServerEnabledComponent
            Dim rValue As New ObjectList, table As DataTable
            Dim where As New WhereList

            where.Add("ServerId", serverId)
            table = servComponent.GetAllRecords(where)

            If table IsNot Nothing Then
                For rowId = 0 To table.Rows.Count - 1
                    ' Every item shares the one DataTable and is addressed by RowId.
                    servComp = New ServerEnabledComponent With {.RowStatus = RowStatus.NotModified, .RowId = rowId, .ObjectData = table}
                    ' Each item starts as NotModified because it mirrors a row that was just
                    ' loaded.
                    rValue.Add(servComp)
                Next
            End If

            Return rValue
        End Function

#End Region

#Region "Private Methods"

        ''' <summary>
        ''' The monitorService flag chooses which assembly and type the proxy is created from.
        ''' </summary>
        Private Sub LoadMonitorModule(ByVal monitorService As Boolean)
            ' Start always passes False, which creates the proxy in the app domain of
            ' ModuleId.
            AppDomainManager.CreateAppDomain(ModuleId)
            If monitorService Then
                mozWrapper = AppDomainManager.CreateInstanceAndUnwrap("SolneZa.SDK.Monitoring.Wrapper", "SolneZa.SDK.Proxies.MonitorServiceProxy", "Proxies/MonitorServiceProxy.cs")
            Else
                mozWrapper = AppDomainManager.CreateInstanceAndUnwrap(ModuleId, "SolneZa.SDK", "SolneZa.SDK.Proxies.MonitorServiceProxy")
            End If
            'configure
            mozWrapper.Name = Name
            mozWrapper.ComponentType = ComponentType
            mozWrapper.ComponentClass = ComponentClass
            mozWrapper.Initialize(Nothing)
            ' An empty key throws, which Start logs, and mozWrapper stays set but without
            ' AppConfig. A non-empty key selects this server's settings for the module.
            If String.IsNullOrEmpty(mozWrapper.ConfigurationKey) Then Throw New Exception(String.Format("Invalid configuration key from monitor component: {0}. Key can't be null or empty.", Name))
            mozWrapper.AppConfig = MonitorConfiguration.ThisServer.GetModuleSettings(mozWrapper.ConfigurationKey)
        End Sub

        ''' <summary>
        ''' Handles both stdout and stderr of the child process, and every line is logged as an
        ''' Error, including stdout lines.
        ''' </summary>
        Private Sub mMonitorProcess_OutputDataReceived(sender As Object, e As DataReceivedEventArgs) Handles mMonitorProcess.OutputDataReceived, mMonitorProcess.ErrorDataReceived
            LogManager.Write(e.Data, LogType.Error)
        End Sub

#End Region


    End Class
End Namespace
