' Manages one service process on Linux. It starts the process through a launcher proxy, takes over
' an already running process after the manager restarts, reports status and resource use, applies
' CPU affinity and priority, and stops the process. Stopping tries a console command first, then
' an interrupt signal, then kill. Processes are found through /proc: the pid file, parent ids in
' stat files, the cwd link and the exe entry. Services that share a virtual server are kept in a
' shared dictionary keyed by virtual server id, which UpdateVirtualServerAffinity walks to reapply
' a mask. Marker files under /tmp (.starting, .locked) coordinate Start, Stop and RecoverProcess,
' and the Exited handler restarts crashed processes within a count and a time window.
Imports SolneZa.ServiceLauncherInterface
Imports SolneZa.SDK.Objects
Imports System.Threading
Imports SolneZa.SDK
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Text.RegularExpressions
Imports SolneZa.SDK.Misc
Imports SolneZa.Interfaces.Server
Imports SolneZa.Interfaces.Logging
Imports TCaXmlDoc = SolneZa.SDK.Database.XmlField
Imports System.Text

''' <summary>
''' Overrides the base controller with /proc lookups, taskset, ps and kill, and adds restart and
''' virtual-server bookkeeping.
''' </summary>
<Serializable()>
Public Class LinuxProcessController
	Inherits ProcessController

	''' <summary>
	''' The process being controlled. WithEvents lets the Exited and output handlers fire. Nothing
	''' means no process is known, and HasExited treats Nothing as exited.
	''' </summary>
	Private WithEvents _process As Process
	''' <summary>
	''' Lifecycle state read by GetStatus and the Exited handler. Stop sets it to -2 when a later
	''' step fails, and GetStatus then reports StartError.
	''' </summary>
	Private _status As ServiceStatus = ServiceStatus.Unknown
	''' <summary>
	''' User defaults loaded from config.xml.userdefaults in the service folder. ReloadConfig sets
	''' it to Nothing when the file is gone.
	''' </summary>
	Private _userConfig As TCaXmlDoc
	Private _userConfigPath As String
	Private _visible As Boolean
	Private _consoleLog As String
	''' <summary>
	''' CPU mask read from the virtual server's config.xml. Affinity returns it only when the base
	''' mask is zero.
	''' </summary>
	Private _virtualServerAffinity As IntPtr
	''' <summary>
	''' Shared memory size of the virtual server. GetStatus divides by it for the memory percentage,
	''' and zero skips that step.
	''' </summary>
	Private _virtualServerMemory As ULong

	''' <summary>
	''' Maps a virtual server id to the ServiceIds of controllers running in it.
	''' AddVirtualServerController and RemoveVirtualServerController lock it while changing it.
	''' </summary>
	Private Shared _virtualServerControllers As New Dictionary(Of Integer, List(Of Integer))

	''' <summary>
	''' Process ids of the tree, reused by GetAllProcesses for resource queries until the refresh
	''' interval passes.
	''' </summary>
	Private _processesCache As List(Of Integer)
	''' <summary>
	''' A date in 1900 is always older than the interval, so setting it back forces the next
	''' resource query to rebuild the cache.
	''' </summary>
	Private _processesCacheDate As DateTime = New DateTime(1900, 1, 1)
	''' <summary>
	''' Starts at 60 seconds, then becomes a random value from 50 to 89 after each rebuild.
	''' </summary>
	Private _processesCacheRefreshIntervalSeconds As Integer = 60

	''' <summary>
	''' Number of crashes counted in the current restart window. Stop resets it to zero.
	''' </summary>
	Private _restartsAfterExit As Integer = 0
	''' <summary>
	''' Default restart limit, which the MaxRestartCount setting can replace.
	''' </summary>
	Private _maxRestartsAfterExit As Integer = 5
	''' <summary>
	''' Length of the restart window in seconds, which the MaxRestartTime setting can replace.
	''' </summary>
	Private _maxRestartTime As Integer = 300
	''' <summary>
	''' Time of the first crash in the current window. The 1900 value means no window is open.
	''' </summary>
	Private _firstRestart As New DateTime(1900, 1, 1)
	Private _disableAutoRestart As Boolean = False

	''' <summary>
	''' Path to the taskset tool, resolved on the first SetProcessAffinity call. Nothing means it
	''' has not been looked up yet.
	''' </summary>
	Private _taskSet As String = Nothing
	Private _taskSetExists As Boolean = False

	Public Sub New(ByVal servicePath As String)
		MyBase.New(servicePath)
		' The user defaults file sits in the service folder. If it is missing, _userConfig stays
		' Nothing.
		_userConfigPath = Path.Combine(servicePath, "config.xml.userdefaults")
		Dim userConfigFile As New FileInfo(_userConfigPath)

		If userConfigFile.Exists Then
			_userConfig = New TCaXmlDoc
			_userConfig.LoadFromFile(userConfigFile.FullName)
		End If

		' Pattern for the exe entry under /proc, with #PID# as a placeholder.
		ModuleFile = "/proc/#PID#/exe"

		' The environment variable can only switch auto restart off. Any value other than "true"
		' (case ignored), such as "false", falls through to the DisableAutoRestart app setting.
		If Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("SOLNEZA_DISABLE_AUTORESTART")) AndAlso Environment.GetEnvironmentVariable("SOLNEZA_DISABLE_AUTORESTART").ToLower = "true" Then
			_disableAutoRestart = True
		Else
			Dim serverValue As String = Utility.AppSettings.Get("DisableAutoRestart")
			If Not String.IsNullOrEmpty(serverValue) Then
				If serverValue.ToLower = "true" Then
					_disableAutoRestart = True
				End If
			End If
		End If

		' Only numeric values replace the default of 5. Empty or text values are ignored.
		Dim maxRestartCount As String = Utility.AppSettings.Get("MaxRestartCount")

		If Not String.IsNullOrEmpty(maxRestartCount) Then
			If IsNumeric(maxRestartCount) Then
				Me._maxRestartsAfterExit = CType(maxRestartCount, Integer)
			End If
		End If

		' Only numeric values replace the default window of 300 seconds.
		Dim maxRestartTime As String = Utility.AppSettings.Get("MaxRestartTime")

		If Not String.IsNullOrEmpty(maxRestartTime) Then
			If IsNumeric(maxRestartTime) Then
				Me._maxRestartTime = CType(maxRestartTime, Integer)
			End If
		End If

	End Sub

#Region " Override base class "
	Public Overrides ReadOnly Property Affinity() As IntPtr
		Get
			' Example: the base mask is 0 and VirtualServer is 3, so the mask read from vs3's
			' config is returned. With a non-zero base mask, the base mask wins.
			If ((MyBase.Affinity.ToInt64 = 0) And (Me.VirtualServer > 0)) Then
				Return Me._virtualServerAffinity
			End If
			Return MyBase.Affinity()
		End Get
	End Property

	Public Overrides Sub ReloadConfig()
		' Reloads the base configuration first, so VirtualServer below reflects the current
		' settings.
		MyBase.ReloadConfig()
		Dim userConfigFile As New FileInfo(Me._userConfigPath)

		If userConfigFile.Exists Then
			_userConfig = New TCaXmlDoc
			_userConfig.LoadFromFile(userConfigFile.FullName)
		Else
			' Unlike the constructor, clears the user defaults when the file no longer exists.
			_userConfig = Nothing
		End If

		If (Me.VirtualServer > 0) Then
			Dim vsFile As New TCaXmlDoc
			' Example: VirtualServer 7 gives /var/vservers/vs7/config.xml. When the file is
			' missing, the previously loaded mask and memory are kept.
			Dim path As String = String.Format("/var/vservers/{0}/config.xml", String.Format("vs{0}", Me.VirtualServer))
			If File.Exists(path) Then
				vsFile.LoadFromFile(path)
				Me._virtualServerAffinity = New System.IntPtr(CType(vsFile.GetValue("VServerCpuAffinity"), Long))
				Me._virtualServerMemory = CType(vsFile.GetValue("SharedMemory"), ULong)
			End If
		End If
	End Sub

	''' <summary>
	''' Returns the ServiceIds registered for a virtual server as a new array, or an empty array for
	''' an id never registered.
	''' </summary>
	Public Shared Function GetVirtualServerServerIds(ByVal virtualServerId As Integer) As Integer()
		If _virtualServerControllers.ContainsKey(virtualServerId) Then
			Return _virtualServerControllers(virtualServerId).ToArray
		Else
			Return New Integer() {}
		End If
	End Function

	''' <summary>
	''' Reads the virtual server's mask and pushes it to every registered controller through
	''' ApplyVirtualServerValues. A zero mask is widened to all processors. An id that was never
	''' registered makes the dictionary indexer throw, and the error is logged.
	''' </summary>
	Public Shared Sub UpdateVirtualServerAffinity(ByVal virtualServerId As Integer)
		Try
			If (virtualServerId > 0) Then
				If (_virtualServerControllers(virtualServerId).Count > 0) Then
					Dim path As String = String.Format("/var/vservers/{0}/config.xml", String.Format("vs{0}", virtualServerId))
					If File.Exists(path) Then
						Dim vsFile As New TCaXmlDoc
						vsFile.LoadFromFile(path)
						Dim cpuAffinity As Long = CType(vsFile.GetValue("VServerCpuAffinity"), Long)
						If (cpuAffinity = 0) Then
							cpuAffinity = ProcessController.GetAffinityOfAllProcessors()
						End If
						Dim cpuAff As New System.IntPtr(cpuAffinity)

						For Each vserverServicerId As Integer In _virtualServerControllers(virtualServerId)
							' Each registered id is looked up in the manager's controller table
							' and cast to this class before the mask is applied.
							CType(ServiceManager.ProcessControllerManager.Controllers(vserverServicerId), LinuxProcessController).ApplyVirtualServerValues(cpuAff)
						Next
					End If
				End If
			End If
		Catch ex As Exception
			LogManager.WriteError(ex)
		End Try
	End Sub

	Public Overrides Function GetStatus() As ServiceStatusInfo
		' Picks up configuration edits before StartUp is read.
		ReloadConfigIfChanged()

		If StartUp = ServiceStartup.Disabled Then
			' A disabled service reports Disabled with no pid or usage, whatever its process
			' state.
			Return New ServiceStatusInfo(Me.ServiceId, New DateTime(1900, 1, 1), ServiceStatus.Disabled, 0, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, 0, 0, 0)
		End If
		Try
			If Me._process Is Nothing Then
				' No process, yet the status says Running: the process was lost, so StartError is
				' reported.
				If Me._status = ServiceStatus.Running Then
					Return New ServiceStatusInfo(Me.ServiceId, New DateTime(1900, 1, 1), ServiceStatus.StartError, 0, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, 0, 0, 0)
				ElseIf Me._startError Is Nothing And Not Me._status = -2 Then
					Return New ServiceStatusInfo(Me.ServiceId, New DateTime(1900, 1, 1), ServiceStatus.Stopped, 0, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, 0, 0, 0)
				Else
					Return New ServiceStatusInfo(Me.ServiceId, New DateTime(1900, 1, 1), ServiceStatus.StartError, 0, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, 0, 0, 0)
				End If
			Else
				If Me.HasExited Then
					' An exited process reports its last status with zero pid and usage.
					Return New ServiceStatusInfo(Me.ServiceId, New DateTime(1900, 1, 1), Me._status, 0, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, 0, 0, 0)
				End If

				Dim startTime As DateTime = Me._process.StartTime

				' When StartTime comes back earlier than 1900, the creation time of the
				' /proc/<pid> directory is used instead.
				If (startTime.Year < 1900) Then
					Dim processFolder As DirectoryInfo = New DirectoryInfo(String.Format("/proc/{0}", Me._process.Id))
					startTime = processFolder.CreationTime
				End If

				' Starts from the values sampled by the base class. They are replaced below only
				' when tree-wide figures are computed.
				Dim cpuUsage As Double = Me._currentCpu
				Dim memoryUsage As Long = Me._currentMemory

				If ControllerManager.CalculateUsage Then
					' Sums ps figures over the whole process tree. results(0) is CPU already
					' divided by the processor count, and results(1) is memory in bytes.
					Dim results() As Double = GetResourceUsageOfProcessTree(Me.GetAllProcesses(True))

					cpuUsage = Math.Round(results(0))
					memoryUsage = CLng(results(1))
				ElseIf Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("SOLNEZA_ALWAYSCALCULATERAMUSAGE")) Then
					If Environment.GetEnvironmentVariable("SOLNEZA_ALWAYSCALCULATERAMUSAGE").ToLower = "true" Then
						Dim results() As Double = GetResourceUsageOfProcessTree(Me.GetAllProcesses(True))
						memoryUsage = CLng(results(1))
					End If
				End If

				' The memory percentage is relative to available memory. Example: 512 MB used of
				' 8192 MB gives 6.25.
				Dim status As New ServiceStatusInfo(Me.ServiceId, startTime.ToUniversalTime, Me._status, Me._process.Id, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, cpuUsage, memoryUsage, Math.Round((CType(memoryUsage, Double) / CType(ControllerManager.GetAvailableMemory(), Double)) * 100, 2))

				If Me.VirtualServer > 0 Then
					If Me._virtualServerMemory <> 0 Then
						' Inside a virtual server, the percentage is recomputed against its shared
						' memory instead.
						status.MemoryPercentageLastSecond = Math.Round((CDbl(status.MemoryLastSecond) / CDbl(Me._virtualServerMemory)) * 100, 2)
					End If

					Dim affinityValue As Long = CType(Me.Affinity, Long)

					' Counts the set bits of the mask. Example: mask 10 (binary 1010) tests flags
					' 1, 2, 4 and 8, finds 2 and 8, and ends when the flag reaches 16, so
					' totalCores is 2.
					If affinityValue > 0 Then
						Dim totalCores As Integer = 0
						Dim targetFlag As Long = 1
						Do While targetFlag <= affinityValue
							If Flags.ContainsFlag(affinityValue, targetFlag) Then
								totalCores += 1
							End If
							targetFlag *= 2
						Loop

						Dim alwaysCalculateCPU As String = Environment.GetEnvironmentVariable("SOLNEZA_ALWAYSCALCULATECPU")

						If Not String.IsNullOrEmpty(alwaysCalculateCPU) AndAlso alwaysCalculateCPU.ToLower.Equals("true") Then
							' Multiplying by the processor count undoes the per-processor division
							' done in GetResourceUsageOfProcessTree.
							status.CpuLastSecond = Math.Round(status.CpuLastSecond * Misc.Server.GetProcessorCount, 2)
						ElseIf totalCores > 0 Then
							' Rescales CPU to the cores the mask allows. Example: 10 on an
							' 8-processor host with 2 allowed cores gives 10 * 8 / 2 = 40, and
							' results above 100 are capped.
							status.CpuLastSecond = Math.Round((status.CpuLastSecond * Misc.Server.GetProcessorCount) / totalCores, 2)
							If status.CpuLastSecond > 100 Then status.CpuLastSecond = 100
						End If
					End If
				Else
					Dim alwaysCalculateCPU As String = Environment.GetEnvironmentVariable("SOLNEZA_ALWAYSCALCULATECPU")

					If Not String.IsNullOrEmpty(alwaysCalculateCPU) AndAlso alwaysCalculateCPU.ToLower.Equals("true") Then
						status.CpuLastSecond = Math.Round(status.CpuLastSecond * Misc.Server.GetProcessorCount, 2)
					End If
				End If

				' Non-finite results, for example from a zero divisor, are reported as 0 so
				' callers always get a number.
				If Double.IsInfinity(status.MemoryLastSecond) Or Double.IsNaN(status.MemoryLastSecond) Then
					status.MemoryLastSecond = 0
				End If

				If Double.IsInfinity(status.CpuLastSecond) Or Double.IsNaN(status.CpuLastSecond) Then
					status.CpuLastSecond = 0
				End If

				Return status
			End If
		Catch exc As InvalidOperationException
			' Covers process members that throw once the process is gone. The last status is
			' reported without a pid or usage.
			Return New ServiceStatusInfo(Me.ServiceId, New DateTime(1900, 1, 1), Me._status, 0, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, 0, 0, 0)
		End Try
	End Function

	Public Overrides Function HideMainWindow() As Boolean
		' Only sets the flag that the output handlers check before echoing to the console.
		Me._visible = False
		Return Me._visible
	End Function

	Public Overrides Function ShowMainWindow() As Boolean
		Me._visible = True
		Return Me._visible
	End Function

	''' <summary>
	''' Adds this service to its virtual server's list, creating the list on first use. Calling it
	''' again does not add a duplicate.
	''' </summary>
	Private Sub AddVirtualServerController()
		If (Me.VirtualServer > 0) Then
			SyncLock _virtualServerControllers
				If (_virtualServerControllers.ContainsKey(Me.VirtualServer) = False) Then
					_virtualServerControllers(Me.VirtualServer) = New List(Of Integer)
				End If

				If (_virtualServerControllers(Me.VirtualServer).Contains(Me.ServiceId) = False) Then
					_virtualServerControllers(Me.VirtualServer).Add(Me.ServiceId)
				End If
			End SyncLock
		End If
	End Sub

	''' <summary>
	''' Removes this service from its virtual server's list. The list stays in the dictionary, so
	''' UpdateVirtualServerAffinity finds Count 0 and does nothing.
	''' </summary>
	Private Sub RemoveVirtualServerController()
		If (Me.VirtualServer > 0) Then
			SyncLock _virtualServerControllers
				If (_virtualServerControllers.ContainsKey(Me.VirtualServer) = False) Then
					Return
				End If

				LogManager.WriteDebug("Removing {0} from list of virtual server controllers", Me.ServiceId)
				If (_virtualServerControllers(Me.VirtualServer).Contains(Me.ServiceId)) Then
					_virtualServerControllers(Me.VirtualServer).Remove(Me.ServiceId)
				End If
			End SyncLock
		End If
	End Sub

	Public Overrides Function Start() As Boolean
		Dim userConfigPath As String
		Dim xd As TCaXmlDoc
		Dim doCleanup As Boolean = False

		' This marker stays in place until Stop deletes it. While it exists, RecoverProcess does
		' not look up the pid by IP and port. Whatever is at the path is removed and the marker
		' made new, so a link placed there is not followed.
		File.Delete(String.Format("/tmp/.{0}.starting", Me.ServiceId))
		File.Open(String.Format("/tmp/.{0}.starting", Me.ServiceId), FileMode.CreateNew).Close()

		Try
			' Reloads the configuration and registers with the virtual server before the disabled
			' check, so StartUp and VirtualServer are current.
			Me.ReloadConfig()
			Me.AddVirtualServerController()
			If StartUp = ServiceStartup.Disabled Then
				Me._status = ServiceStatus.Disabled
				Return False
			End If

			'Check if the process is already started, if so update _status where needed.
			Try

				' A live process that is already attached is kept. The pid and port maps are
				' refreshed and no new launch happens.
				If Not Me._process Is Nothing Then
					If Not Me.HasExited Then
						Me._status = ServiceStatus.Running
						Me.WritePID(Me._process.Id)
						Me._startError = Nothing
						Me.CreatePortMaps()
						LogManager.WriteDebug("Controller: {0} is already running according to process with ID {1}", Me.ServiceId, Me._process.Id)
						Return True
					Else
						Me._process = Nothing
					End If
				End If

			Catch exc As Exception
				' If probing the old process fails, the reference is dropped so a fresh launch can
				' go ahead.
				Me._process = Nothing
			End Try

			'If _status is running even though we got this far we will go ahead and return true;
			If Me._status = ServiceStatus.Running AndAlso Not Me._process Is Nothing AndAlso Not Me.HasExited Then Return True

			'If service is currently starting or stopping just return false.
			If Me._status = ServiceStatus.Starting Or Me._status = ServiceStatus.Stopping Then Return False

			' While Starting is set, another Start call returns False at the check above until
			' this one finishes.
			Me._status = ServiceStatus.Starting

			' May adopt a process left running from before. It sets Running on success, and then
			' no launch is needed.
			Me.RecoverProcess()

			If Me._status = ServiceStatus.Running Then
				Me.CreatePortMaps()
				Return True
			End If

			userConfigPath = String.Empty

			' With no lock file, kills whatever holds the configured IP and port, so the new
			' process can bind to them.
			Me.CheckForInstances()

			If Not Me._userConfig Is Nothing Then
				' The run-as path may point to another folder with its own userdefaults file,
				' which is tried first.
				userConfigPath = CType(Me._userConfig.GetValue("UserConfigPath"), String)

				If File.Exists(String.Format("{0}/config.xml.userdefaults", userConfigPath)) Then
					xd = New TCaXmlDoc
					xd.LoadFromFile(String.Format("{0}/config.xml.userdefaults", userConfigPath))
					SolneZa.SDK.Security.Encryption.DecryptString128Bit(CType(xd.GetValue("Password"), String))
				ElseIf Not String.IsNullOrEmpty(CType(Me._userConfig.GetValue("Password"), String)) Then
					SolneZa.SDK.Security.Encryption.DecryptString128Bit(CType(Me._userConfig.GetValue("Password"), String))
				End If
			End If

			' Only root can launch as another user, so a non-root manager passes an empty run-as
			' path.
			If Not Linux.IsRoot Then userConfigPath = String.Empty

			Dim serviceLauncher As ServiceLauncherInterface.ServiceLauncher = ServiceManager.GetServiceLauncherProxy(Me, userConfigPath, Me.ServiceId, True)
			' While doCleanup is True, a failure sets Stopped and is rethrown to the caller. After
			' the BeforeStart scripts it becomes False, and failures are stored as StartError with
			' Start returning False.
			doCleanup = True
			Me.ServiceConfig("ServiceManRunAs") = userConfigPath

			Dim pidFile As String = System.IO.Path.Combine(Me.ServiceConfig("ServicePath").ToString, "pid")

			' If a pid file exists, the old pid's /proc entry is checked for the "#FORCE_RESTART#"
			' text, and finding it aborts the start. The pid file is then deleted before the
			' launch.
			If Environment.OSVersion.Platform = PlatformID.Unix AndAlso File.Exists(pidFile) Then
				Dim oldPid As Integer = CType(System.IO.File.ReadAllText(pidFile), Integer)
				Dim pidfolder As String = String.Format("/proc/{0}", oldPid)
				If System.IO.File.Exists(pidfolder) Then
					If System.IO.File.ReadAllText(pidfolder).IndexOf("#FORCE_RESTART#") <> -1 Then
						Throw New Exception("#FORCE_RESTART#")
					End If
				End If
				System.IO.File.Delete(pidFile)
			End If

			ExecuteScripts(0, ServiceManagerEvent.BeforeStart, ServiceManager.GetServiceLauncherProxy(Me, userConfigPath, Me.ServiceId, False))

			doCleanup = False

			serviceLauncher = ServiceManager.GetServiceLauncherProxy(Me, userConfigPath, Me.ServiceId, True)

			' A missing ProcessStarter file throws FileNotFoundException. Because doCleanup is
			' already False, it becomes the recorded start error.
			If File.Exists(CStr(Me.ServiceConfig.GetValue("ProcessStarter"))) = False Then
				Throw New FileNotFoundException(String.Format("The service launched failed to start, the selected file {0} could not be found.", CStr(Me.ServiceConfig.GetValue("ProcessStarter"))))
			End If

			' Settings sent to the launcher as an XML string. The launcher's reply XML carries the
			' new PID.
			Dim sd As New TCaXmlDoc

			sd("ProcessStarter") = CType(Me.ServiceConfig.GetValue("ProcessStarter"), String)
			sd("StartUpParameters") = CType(Me.ServiceConfig.GetValue("ExeCMD"), String)
			sd("ServicePath") = CType(Me.ServiceConfig.GetValue("ServicePath"), String)
			sd("InteractWithDesktop") = Me.InteractWithDesktop
			sd("ConsoleLogEnabled") = CType(Me.ServiceConfig.GetValue("EnableConsoleLog"), Boolean)
			sd("ChDirPath") = CType(Me.ServiceConfig.GetValue("ChDirPath"), Boolean)
			sd("ChrootPath") = Me.ServiceConfig.GetValue("ChrootPath")
			sd("ProcessPriority") = Me.ServiceConfig.GetValue("PriorityClass")
			sd("ConsoleLogLimit") = Me.ServiceConfig.GetValue("ConsoleLogLimit")
			sd("ServiceManRunAs") = userConfigPath

			Dim xds As New TCaXmlDoc(serviceLauncher.StartService(Me.ServiceId, sd.ToString))
			Dim spid As Integer = CType(xds("PID"), Integer)

			' The pid counts only if it is positive and its /proc directory exists. Otherwise the
			' start fails with StartError.
			If (spid > 0) AndAlso System.IO.Directory.Exists(String.Format("/proc/{0}", spid)) Then
				Me._status = ServiceStatus.Running
				' Saves the run-as path to .starterPath, where ReadProcessStarter finds it during
				' a later recovery.
				Me._processStarter = userConfigPath
				Me.WriteProcessStarter()
				Try
					Me._process = Process.GetProcessById(spid)
					Me._process.EnableRaisingEvents = True

					Try
						If Linux.IsRoot Then
							' Affinity is only changed as root. StartOnCPU0 pins the process to
							' CPU 0 first and applies the real mask after a delay. Otherwise the
							' configured mask is applied on a thread after one second, so child
							' processes exist by then.
							If Me.StartOnCPU0 Then
								Me.TrySetVirtualServerAffinity()
							Else
								Dim setAffinityThread As New Thread(AddressOf Me.SetConfiguredAffinity)
								setAffinityThread.Start()
							End If
						End If

						Me.WritePID(Me._process.Id)
						Me.WriteMainModule(Me.GetModuleSaveInfo(Me._process))

						Me._startError = Nothing
					Catch ex As Exception
						LogManager.WriteError(ex)
					End Try
				Catch ex As Exception
					LogManager.WriteError(ex)
				End Try
				' Runs even when attaching to the Process object failed and was only logged, so a
				' launched pid always counts as started.
				RaiseProcessStarted(Me, New EventArgs)
				Me.CreatePortMaps()
				Me.ServiceConfig("ServiceManRunAs") = userConfigPath
				ExecuteScripts(spid, ServiceManagerEvent.AfterStart, ServiceManager.GetServiceLauncherProxy(Me, userConfigPath, Me.ServiceId, False))
				Return True
			Else
				Throw New Exception("The service launched failed to start, unknown reason.")
			End If

		Catch exc As Exception
			LogManager.WriteError(exc)
			If doCleanup Then
				Me._status = ServiceStatus.Stopped
				Throw exc
			Else
				Me._status = ServiceStatus.StartError
				Me._startError = exc
			End If
		Finally
			' Runs on every exit path, including the early Returns inside the Try.
			GC.Collect()
		End Try

		Return False
	End Function

	Private Sub SetConfiguredAffinity()
		' Waits one second so that processes spawned by the new process exist when the mask is
		' applied.
		Thread.Sleep(1000)
		Me.ApplyVirtualServerValues(Me.Affinity)
	End Sub

	''' <summary>
	''' Applies the given mask and the configured priority to every process in the tree. The cache
	''' date is reset first so the tree is freshly built. A process that disappears midway is
	''' skipped silently.
	''' </summary>
	Private Sub ApplyVirtualServerValues(affinityMask As IntPtr)
		If Not Me.HasExited Then
			Try
				Dim vpsAffinity As Long = CType(affinityMask, Long)

				Me._processesCacheDate = New DateTime(1900, 1, 1)
				Dim allProcesses() As Integer = Me.GetAllProcesses(True).ToArray
				For Each processId As Integer In allProcesses
					Me.SetProcessAffinity(processId, vpsAffinity)

					Try
						If Directory.Exists(String.Format("/proc/{0}", processId)) Then
							Process.GetProcessById(processId).PriorityClass = Me.Priority
						End If
					Catch

					End Try
				Next
			Catch exc As InvalidOperationException

			Catch ex As Exception
				LogManager.WriteError(ex)
			End Try
		End If
	End Sub

	Private Sub TrySetVirtualServerAffinity()
		Try
			' A mask of 1 allows only CPU 0. The configured mask follows on a delayed thread.
			Me.ApplyVirtualServerValues(New IntPtr(1))

			Dim delayThread As New Thread(AddressOf Me.SetConfiguredAffinitySub)
			delayThread.Start()
		Catch
		End Try
	End Sub

	''' <summary>
	''' Waits for VirtualServerFirstRunSetCPUDelaySeconds (example: "3" gives 3000 ms) or 10 seconds
	''' when unset or not numeric, then applies the configured mask.
	''' </summary>
	Private Sub SetConfiguredAffinitySub()
		Try
			Dim appSetting As String = Utility.AppSettings.Get("VirtualServerFirstRunSetCPUDelaySeconds")

			If String.IsNullOrEmpty(appSetting) OrElse Not IsNumeric(appSetting) Then
				Thread.Sleep(10000)
			Else
				Thread.Sleep(CInt(appSetting) * 1000)
			End If

			Me.ApplyVirtualServerValues(Me.Affinity)
		Catch
		End Try
	End Sub

	''' <summary>
	''' Looks up taskset once, first in /usr/bin and then in /bin. If neither exists, affinity
	''' requests do nothing. A zero mask means all processors.
	''' </summary>
	Public Overrides Sub SetProcessAffinity(ByVal pid As Integer, ByVal affinity As Long)
		Try
			If Me._taskSet Is Nothing Then
				Me._taskSet = "/usr/bin/taskset"
				If File.Exists(Me._taskSet) = False Then Me._taskSet = "/bin/taskset"
				Me._taskSetExists = File.Exists(Me._taskSet)
			End If

			If Me._taskSetExists Then
				If affinity = 0 Then affinity = ProcessController.GetAffinityOfAllProcessors()
				' The mask is passed in hex. Example: mask 10 for pid 1234 gives "-p A 1234",
				' prefixed with "-a" when taskset supports all threads. The call waits for taskset
				' to finish.
				Dim arg As String = String.Format("-p {0} {1}", affinity.ToString("X"), pid)
				If Linux.TaskSetSupportsAllTasks Then
					arg = "-a " & arg
				End If
				Process.Start(Me._taskSet, arg).WaitForExit()
			End If
		Catch exc As Exception
			LogManager.WriteError(exc)
		End Try
	End Sub

	Public Overrides Sub SetProcessAffinity(ByVal p As System.Diagnostics.Process, ByVal affinity As Long)
		Try
			' Delegates by process id. Reading Id of an unusable Process throws, and the error is
			' logged.
			Me.SetProcessAffinity(p.Id, affinity)
		Catch exc As Exception
			LogManager.WriteError(exc)
		End Try
	End Sub

	Public Overrides Function [Stop]() As Boolean
		' Removing the starting marker lets RecoverProcess look up the pid by IP and port again.
		If File.Exists(String.Format("/tmp/.{0}.starting", Me.ServiceId)) Then
			File.Delete(String.Format("/tmp/.{0}.starting", Me.ServiceId))
		End If
		Dim doCleanup As Boolean = False
		Try
			LogManager.WriteDebug("Calling Stop on controller: {0}.", Me.ServiceId)

			Dim userConfigPath As String = Nothing

			If Not Me._userConfig Is Nothing Then userConfigPath = CType(Me._userConfig.GetValue("UserConfigPath"), String)

			' Without a .locked file, every exit path that stops the service also kills all
			' processes running from the service folder.
			Dim noLock As Boolean = Not File.Exists(String.Format("/tmp/.{0}.locked", Me.ServiceId))

			' An explicit stop clears the process cache and opens a new restart window.
			Me._processesCacheDate = New DateTime(1900, 1, 1)
			Me._processesCache = Nothing

			Me._restartsAfterExit = 0
			Me._firstRestart = New DateTime(1900, 1, 1)

			' Only a live process goes through the escalation: console stop command, then
			' Control-C, then tree kill, then kill -15 and -9. Each successful step runs the same
			' cleanup and AfterStop scripts.
			If Not Me._process Is Nothing AndAlso Not Me.HasExited Then
				Me._status = ServiceStatus.Stopping
				Dim pid As Integer = Me.ReadPID
				' A failure in the BeforeStop scripts restores Running. Failures after that set
				' status -2.
				doCleanup = True
				Me.ServiceConfig("ServiceManRunAs") = userConfigPath
				Dim serviceLauncher As ServiceLauncherInterface.ServiceLauncher = ServiceManager.GetServiceLauncherProxy(Me, userConfigPath, Me.ServiceId, False)
				ExecuteScripts(pid, ServiceManagerEvent.BeforeStop, serviceLauncher)
				doCleanup = False

				' The console stop command is tried only when the console log is enabled and a
				' StopCommand is configured. StopWithConsoleCommands does the sending on its own
				' thread.
				If CType(Me.ServiceConfig.GetValue("EnableConsoleLog"), Boolean) = True And Not String.IsNullOrEmpty(CType(Me.ServiceConfig("StopCommand"), String)) Then
					Try
						LogManager.WriteDebug("Stopping controller: {0} by WriteCommand loop start.", Me.ServiceId)
						Dim stopConsoleThread As New Thread(AddressOf Me.StopWithConsoleCommands)
						stopConsoleThread.Start()

						Dim stopTimeout As Integer = CInt(Me.ServiceConfig("StopTimeOut"))

						' A StopTimeOut of 0 becomes 1 second. Example: 5 polls HasExited every 50
						' ms for up to 5000 ms.
						If stopTimeout = 0 Then stopTimeout = 1

						Dim stopWatch As New Stopwatch
						stopWatch.Start()

						Do
							If Me.HasExited Then Exit Do
							Thread.Sleep(50)
						Loop While stopWatch.ElapsedMilliseconds < (stopTimeout * 1000)

						stopWatch.Stop()

						' A sender thread still running after the wait is aborted, and any error
						' from the abort is only logged.
						If stopConsoleThread.IsAlive Then
							Try
								stopConsoleThread.Abort()
							Catch ex As Exception
								LogManager.WriteError(ex)
							End Try
						End If

						If Me.HasExited Then
							LogManager.WriteDebug(".. Stopping controller: {0} by WriteCommand success.", Me.ServiceId)

							Me.CheckForInstances()
							Me._status = ServiceStatus.Stopped

							Me._process = Nothing

							' Waits StopDelay seconds, or one second less when StopDelay is
							' non-zero and the service interacts with the desktop. Example:
							' StopDelay 3 waits 2 s with desktop interaction and 3 s without.
							System.Threading.Thread.Sleep(CInt(IIf(Me.StopDelay = 0 Or Not Me.InteractWithDesktop, Me.StopDelay, Me.StopDelay - 1)) * 1000)

							Me.RemoveVirtualServerController()
							Me.DeletePortMaps()
							Me.ServiceConfig("ServiceManRunAs") = userConfigPath
							ExecuteScripts(pid, ServiceManagerEvent.AfterStop, serviceLauncher)

							If Me.ServiceConfig.HasValue("ServicePath") And noLock Then
								Linux.KillProcessByFolder(CType(Me.ServiceConfig("ServicePath"), String), userConfigPath)
							End If

							Return True
						Else
							LogManager.WriteDebug(".. Stopping controller: {0} by WriteCommand failed.", Me.ServiceId)
						End If
					Catch
					End Try
				End If

				' Control-C is tried only when EnableControlC is "true" and /usr/bin/kill exists.
				' The wait is a fixed 1.5 seconds.
				If Not Me.HasExited AndAlso Me.ServiceConfig.GetValue("EnableControlC", "false").ToString.ToLower = "true" AndAlso System.IO.File.Exists("/usr/bin/kill") Then
					LogManager.WriteDebug("Sending Control-C to Controller: {0}", Me.ServiceId)
					Dim noGUIThread As New Thread(AddressOf Me.StopWithControlC)
					noGUIThread.Start()

					Dim stopTimeout As Integer = CInt(Me.ServiceConfig("StopTimeOut"))

					Dim stopWatch As New Stopwatch
					stopWatch.Start()

					Do
						If Me.HasExited Then Exit Do
						Thread.Sleep(50)
					Loop While stopWatch.ElapsedMilliseconds < 1500

					stopWatch.Stop()

					If noGUIThread.IsAlive Then
						Try
							noGUIThread.Abort()
						Catch ex As Exception
							LogManager.WriteError(ex)
						End Try
					End If

					If Me.HasExited Then
						LogManager.WriteDebug("Stopping controller: {0} by Control-C success.", Me.ServiceId)

						Me.CheckForInstances()
						Me._status = ServiceStatus.Stopped

						Me._process = Nothing

						System.Threading.Thread.Sleep(CInt(IIf(Me.StopDelay = 0 Or Not Me.InteractWithDesktop, Me.StopDelay, Me.StopDelay - 1)) * 1000)

						Me.RemoveVirtualServerController()
						Me.DeletePortMaps()
						Me.ServiceConfig("ServiceManRunAs") = userConfigPath
						ExecuteScripts(pid, ServiceManagerEvent.AfterStop, serviceLauncher)

						If Me.ServiceConfig.HasValue("ServicePath") And noLock Then
							Linux.KillProcessByFolder(CType(Me.ServiceConfig("ServicePath"), String), userConfigPath)
						End If

						Return True
					Else
						LogManager.WriteDebug("Stopping controller: {0} by Control-C failed.", Me.ServiceId)
					End If
				End If

				' Kills descendants first, then the main process with kill -15 and -9. If it still
				' lives, status goes back to Running and Stop returns False.
				Me.KillProcessTree()

				If Not Me.HasExited Then Me.StopWithKill()

				If Not Me.HasExited Then
					Me._status = ServiceStatus.Running
					Return False
				End If

				Me.CheckForInstances()

				Me._status = ServiceStatus.Stopped
				Me._process = Nothing
				Me.RemoveVirtualServerController()
				Me.DeletePortMaps()
				If Me.ServiceConfig.HasValue("ServicePath") And noLock Then
					LogManager.WriteDebug("Killing all processes in ServerPath {0} controller: {1}.", Me.ServiceId, Me.ServiceConfig("ServicePath"))
					Linux.KillProcessByFolder(CType(Me.ServiceConfig("ServicePath"), String), userConfigPath)
				End If
				ExecuteScripts(pid, ServiceManagerEvent.AfterStop, serviceLauncher)
				LogManager.WriteDebug("Controller: {0} has been stopped.", Me.ServiceId)
				Return True
			Else
				' The process is already gone, so only cleanup runs. No stop scripts are executed.
				LogManager.WriteDebug("HasExited returned true for controller: {0}.", Me.ServiceId)
				Me._status = ServiceStatus.Stopped
				Me._process = Nothing
				Me.RemoveVirtualServerController()
				Me.DeletePortMaps()
				If Me.ServiceConfig.HasValue("ServicePath") And noLock Then
					Linux.KillProcessByFolder(CType(Me.ServiceConfig("ServicePath"), String), userConfigPath)
				End If
				Return True
			End If
		Catch exc As Exception
			LogManager.WriteError(exc)
			If doCleanup Then
				Me._status = ServiceStatus.Running
			Else
				Me._status = -2
			End If
		End Try

		Return False
	End Function

	Protected Sub StopWithControlC()
		Try
			' The signal name is sent as a command through the launcher. The abort exception is
			' swallowed because Stop may abort this thread.
			Dim key As String = "-INT"

			If System.IO.File.Exists("/usr/bin/kill") = False Then
				key = "-SIGINT"
			End If
			ServiceManager.GetServiceLauncherProxy(Me, Me.ProcessStarter, Me.ServiceId, False).WriteCommand(Me.ServiceId, key)
		Catch exc As ThreadAbortException
		Catch exc As Exception
			LogManager.WriteError(exc)
		End Try
	End Sub

	''' <summary>
	''' Kills only the descendants of the main process. StopWithKill handles the main process
	''' itself.
	''' </summary>
	Protected Overrides Sub KillProcessTree()
		If Not Me._process Is Nothing Then
			If Me._process.Id > 0 Then
				LogManager.WriteDebug("Killing process tree for controller: {0} with process: {1}", Me.ServiceId, Me._process.Id)
				Me.KillSubProcesses(Me._process.Id)
			End If
		End If
	End Sub

	''' <summary>
	''' Scans /proc for processes whose parent is pid. It recurses into each child before killing
	''' it, so the deepest processes die first. Each child gets a plain kill, then kill -s SIGKILL
	''' if its /proc entry is still there.
	''' </summary>
	Private Sub KillSubProcesses(ByVal pid As Integer)
		If pid > 0 Then
			Dim folderPath As String = "/proc"
			Dim folder As New DirectoryInfo(folderPath)

			If Not folder Is Nothing Then
				Dim processFolder As DirectoryInfo
				Dim testFile As String
				Dim sw As StreamReader
				Dim fs As FileStream
				Dim textInFile As String
				Dim content As String

				' Each entry is guarded on its own, so a process vanishing mid-scan does not end
				' the scan.
				For Each processFolder In folder.GetDirectories
					Try
						If IsNumeric(processFolder.Name) Then
							If processFolder.Name <> pid.ToString AndAlso Left(processFolder.Name, 1) <> "." Then
								testFile = "/proc/" & processFolder.Name & "/stat"

								If File.Exists(testFile) Then
									fs = New FileStream(testFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
									sw = New StreamReader(fs, System.Text.Encoding.Default)
									content = String.Empty

									Dim found As Boolean = False

									Try
										' Reads every line of the stat file into content, in case
										' no "ppid:" line is found.
										Do
											textInFile = sw.ReadLine()
											content &= textInFile & Environment.NewLine

											If Not textInFile Is Nothing AndAlso Left(textInFile.ToLower, 5).Equals("ppid:") Then
												found = True
												Dim pidDetected As String = textInFile.Substring(textInFile.IndexOf("ppid:") + 1)
												If Not IsNumeric(pidDetected) OrElse pidDetected <> pid.ToString Then
													Exit Do
												End If
												Try
													LogManager.WriteDebug("Killing zombie process: {0} detected for controller: {1}.", Me.ServiceId, processFolder.Name)
													Me.KillSubProcesses(CInt(processFolder.Name))

													Dim par As New Process

													par.StartInfo.FileName = "/bin/kill"
													par.StartInfo.Arguments = processFolder.Name
													par.Start()
													par.WaitForExit()
													processFolder.Refresh()
													If processFolder.Exists Then
														LogManager.WriteDebug("Controller: {0} detected zombie process, {1}, is not a real zombie.", Me.ServiceId, processFolder.Name)
														par.StartInfo.Arguments = "-s SIGKILL " & processFolder.Name
														par.Start()
														par.WaitForExit()
														System.Threading.Thread.Sleep(500)
														processFolder.Refresh()
														If processFolder.Exists Then
															LogManager.WriteDebug("Controller: {0} the zombie folder {1} is still in place.", Me.ServiceId, processFolder.Name)
														Else
															LogManager.WriteDebug("Controller: {0} removed zombie folder {1} using a kill.", Me.ServiceId, processFolder.Name)
														End If
													Else
														LogManager.WriteDebug("Controller: {0} removed zombie folder {1}.", Me.ServiceId, processFolder.Name)
													End If
													Exit Do
												Catch
													Exit Do
												End Try
											End If
										Loop While Not textInFile Is Nothing

										If found = False Then
											' Example: "123 (srv) S 100 1 ..." gives "100" as the
											' parent id. LastIndexOf keeps command names that
											' contain ")" from breaking the parse.
											Dim ppid As String = content.Substring(content.LastIndexOf(")") + 3).Trim
											ppid = ppid.Substring(0, ppid.IndexOf(" "))
											ppid = ppid.Trim

											If IsNumeric(ppid) Then
												If ppid = pid.ToString Then
													'Zombie process found
													Try

														Me.KillSubProcesses(CInt(processFolder.Name))

														Dim par As New Process

														par.StartInfo.FileName = "/bin/kill"
														par.StartInfo.Arguments = processFolder.Name
														par.Start()
														par.WaitForExit()
														processFolder.Refresh()
														If processFolder.Exists Then
															par.StartInfo.Arguments = "-s SIGKILL " & processFolder.Name
															par.Start()
															par.WaitForExit()
														End If
													Catch
													End Try
												End If
											End If
										End If
									Catch readEx As Exception
										LogManager.WriteError(readEx)
									End Try

									' Closed after each entry so that a full /proc scan does not
									' hold open handles.
									fs.Close()
									sw.Close()
								End If
							End If
						End If
					Catch ex As Exception
						LogManager.WriteError(ex)
					End Try
				Next
			End If
		End If
	End Sub

	''' <summary>
	''' Returns the text read from /proc/&lt;pid&gt;/exe when present, otherwise the main module
	''' path, otherwise an empty string.
	''' </summary>
	Protected Overrides Function GetModuleSaveInfo(ByVal p As Process) As String
		If p Is Nothing Then
			Return String.Empty
		Else
			Dim filePath As String = String.Format("/proc/{0}/exe", p.Id)

			If File.Exists(filePath) Then
				Return Misc.FileSystem.ReadAllText(filePath)
			Else
				Try
					Return p.MainModule.FileName
				Catch
					Return String.Empty
				End Try
			End If
		End If
	End Function

	''' <summary>
	''' Tries to adopt a running process for this service. The first test that matches wins: the
	''' saved module or known host executables, a dotnet module, the cwd link or folder listing,
	''' then the exe contents. On a match, the process is attached, set Running, and its status
	''' returned.
	''' </summary>
	Public Overrides Function RecoverProcess() As ServiceStatusInfo
		Try
			Me.ReloadConfig()

			Dim pid As Integer = Me.ReadPID

			' A zero pid or a missing /proc entry triggers an IP and port lookup, unless Start's
			' marker file exists. A pid found that way is written back to the pid file.
			If pid = 0 OrElse Not Directory.Exists(String.Format("/proc/{0}", pid)) Then
				If Not File.Exists(String.Format("/tmp/.{0}.starting", Me.ServiceId)) Then
					pid = Me.GetProcessIdByIpAndPort()
					If pid > 0 Then
						Me.WritePID(pid)
						LogManager.WriteDebug("Found controller: {0} process id by ipAndPort: {1}", Me.ServiceId, pid)
					End If
				End If
			End If

			If pid > 0 Then
				Try
					LogManager.WriteDebug("Trying to recover controller: {0} running process with PID: {1}", Me.ServiceId, pid)
					Dim proc As Process = Nothing
					If Directory.Exists(String.Format("/proc/{0}", pid)) Then
						proc = Process.GetProcessById(pid)
					End If
					If Not proc Is Nothing Then
						Dim wasFound As Boolean = False
						Dim processModule As String = String.Empty

						Try
							processModule = proc.MainModule.FileName
						Catch
							' An access denied or other exception may occur is we don't own the process.
							' It is also possible if the process has died and been recycled by the system
							' which changes its owner.  We will handle this later if needed.
						End Try

						Try
							LogManager.WriteDebug("Detected controller: {0} running process with PID: {1} and module path is {2}", Me.ServiceId, pid, processModule)
							Dim savedModule As String = Me.ReadMainModule

							' Older versions of the product (before 4.2.3) may have saved the PPID to the database.. this will cause problems if we match
							' Another controller on the PPID, so let's map it out.
							If savedModule.IndexOf("ppid:") <> -1 Or savedModule.IndexOf("PPid:") <> -1 Then savedModule = String.Empty

							' If we can find a saved MainModule we will use it for comparison yet.. otherwise we need to fall-back on
							' using a heuristic to determine if its really our proccess
							If String.IsNullOrEmpty(savedModule) Then
								' Used when no module was saved. The process matches if its
								' executable equals the configured starter, the ROOT_PATH
								' variable, or one of the listed host paths, or ends in /hamachi.
								If processModule.Equals(CStr(Me.ServiceConfig.GetValue("ProcessStarter")), StringComparison.Ordinal) Or
									processModule.Equals(Environment.GetEnvironmentVariable("ROOT_PATH"), StringComparison.Ordinal) Or
									processModule.Equals("/admin/bin/mono", StringComparison.Ordinal) Or
									processModule.Equals("/usr/bin/time", StringComparison.Ordinal) Or
									processModule.Equals("/usr/bin/mono", StringComparison.Ordinal) Or
									processModule.EndsWith("/hamachi") Then
									LogManager.WriteDebug("Determined controller: {0} running process with module path: {1} is another controller.  Beginning recovery.", Me.ServiceId, processModule)
									wasFound = True
								End If
							ElseIf Me.MainModuleMatchesFile(proc) Then
								LogManager.WriteDebug("Determined controller: {0} running process with module path: {1} is mapped 1:1, likely this controller.  Beginning recovery.", Me.ServiceId, processModule)
								wasFound = True
							End If
						Catch
						End Try

						If Not wasFound Then
							' Any process whose module path ends in "dotnet" is accepted.
							If processModule.EndsWith("dotnet") Then
								LogManager.WriteDebug("Determined controller: {0} running process is dotnet.  Beginning recovery.", Me.ServiceId)
								wasFound = True
							End If
						End If

						If Not wasFound Then
							LogManager.WriteDebug("All other checks failed for controller: {0}, using symbolic links to verify if it is really our process.", Me.ServiceId)
							Dim servicePath As String = CType(Me.ServiceConfig.GetValue("ServicePath"), String)

							If String.IsNullOrEmpty(servicePath) Then
								servicePath = System.IO.Path.GetDirectoryName(CType(Me.ServiceConfig.GetValue("ProcessStarter"), String))
							End If

							' Trimming the trailing slash lets the prefix test run in both
							' directions. Example: "/srv/game/" becomes "/srv/game", and a cwd of
							' "/srv/game/bin" then matches.
							servicePath = servicePath.TrimEnd("/"c)
							Dim procFolder As String = String.Format("/proc/{0}/cwd", pid)

							If Directory.Exists(procFolder) Then
								Try
									Dim symLinkPath As String = Linux.GetSymLinkPath(procFolder).TrimEnd("/"c)
									LogManager.WriteDebug("Determined symbolic link for controller: {0} with process id: {1} is: {2}", Me.ServiceId, pid, symLinkPath)
									LogManager.WriteDebug("Checking if controller: {0} has current directory of: {1}", Me.ServiceId, servicePath)

									If symLinkPath.StartsWith(servicePath) Or servicePath.StartsWith(symLinkPath) Then
										LogManager.WriteDebug("Determined controller: {0} is running symbolic link is running from same path as process.  Beginning recovery.", Me.ServiceId)
										wasFound = True
									End If
								Catch exx As Exception
									' If the link cannot be read, the two folder listings are
									' compared by first file name, first file length and file
									' count.
									Dim processFiles() As FileInfo = New DirectoryInfo(procFolder).GetFiles
									Dim serviceFiles() As FileInfo = New DirectoryInfo(servicePath).GetFiles

									If processFiles.Length > 0 And serviceFiles.Length > 0 Then
										If processFiles(0).Name = serviceFiles(0).Name And processFiles(0).Length = serviceFiles(0).Length And processFiles.Length = serviceFiles.Length Then
											LogManager.WriteDebug("Determined controller: {0} is likely running from same path as process by checking file size and count.  Beginning recovery.", Me.ServiceId)
											wasFound = True
										End If
									End If
								End Try
							End If
						End If

						If Not wasFound Then
							' Last test: the exe text is searched for the service path, the
							' ChDirPath or the ProcessStarter.
							Dim inodeFilePath As String = String.Format("/proc/{0}/exe", pid)

							If File.Exists(inodeFilePath) Then
								LogManager.WriteDebug("Checking inode file of controller: {0}", Me.ServiceId)
								Dim inodeSaveModule As String = Misc.FileSystem.ReadAllText(inodeFilePath)
								Dim servicePath As String = CType(Me.ServiceConfig.GetValue("ServicePath"), String)
								Dim serverPath As String = CType(Me.ServiceConfig.GetValue("ChDirPath"), String)
								Dim pStarter As String = CType(Me.ServiceConfig.GetValue("ProcessStarter"), String)

								If Not inodeSaveModule.IndexOf(servicePath) = -1 OrElse
								 Not inodeSaveModule.IndexOf(serverPath) = -1 OrElse
								 Not inodeSaveModule.IndexOf(pStarter) = -1 Then
									LogManager.WriteDebug("Determined controller: {0} includes the module or process starter.  Beginning recovery.", Me.ServiceId)
									wasFound = True
								End If
							End If
						End If

						If wasFound Then
							' Adoption repeats what Start does after a launch: virtual server
							' registration, exit events, the saved run-as path and the affinity.
							Me.AddVirtualServerController()

							Me._process = proc
							Me._process.EnableRaisingEvents = True
							Me._status = ServiceStatus.Running
							Me._startError = Nothing

							Me.ReadProcessStarter()

							Me.ApplyVirtualServerValues(Me.Affinity)

							RecoverProcess = Me.GetStatus()

							Exit Function
						End If
					End If
				Catch exc As Exception
					LogManager.WriteError(exc)
				End Try
			End If

			' Nothing matched, so the status comes from GetStatus, which reflects the current
			' _status without a process.
			LogManager.WriteDebug("The controller: {0} does not appear to be running with process id: {1}", Me.ServiceId, pid)

			RecoverProcess = Me.GetStatus()

			Exit Function
		Catch exc As Exception
			LogManager.WriteError(exc)
			' On an unexpected failure, the current status is returned without a pid.
			RecoverProcess = New ServiceStatusInfo(Me.ServiceId, New DateTime(1900, 1, 1), Me._status, 0, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, 0, 0, 0)
		End Try
	End Function

	''' <summary>
	''' Reads the run-as path saved by WriteProcessStarter. A missing file yields an empty string.
	''' </summary>
	Private Sub ReadProcessStarter()
		Try
			Dim starterPath As String = Path.Combine(Me.ServicePath, ".starterPath")

			If File.Exists(starterPath) Then
				Using sr As New StreamReader(New FileStream(starterPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
					Me._processStarter = sr.ReadToEnd
					sr.Close()
				End Using
			Else
				Me._processStarter = String.Empty
			End If
		Catch exc As Exception
			LogManager.WriteError(exc)
		End Try
	End Sub

	Protected Sub WriteProcessStarter()
		Try
			Dim starterPath As String = Path.Combine(Me.ServicePath, ".starterPath")
			' FileMode.Create replaces any earlier content.
			Using sw As New StreamWriter(New FileStream(starterPath, FileMode.Create, FileAccess.Write, FileShare.ReadWrite))
				sw.Write(Me._processStarter)
				sw.Close()
			End Using
		Catch exc As Exception
			LogManager.WriteError(exc)
		End Try
	End Sub

	Private Sub _process_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles _process.Exited
		' Acts only when /proc confirms the exit. StopDelay is waited before the state is judged.
		If Me.HasExited Then
			If Me.StopDelay > 0 Then
				System.Threading.Thread.Sleep(Me.StopDelay * 1000)
			End If
			If Me._status <> ServiceStatus.Stopped Then
				' An exit during Stop is a normal stop. Any other exit counts as a crash, which
				' clears the pid and module and raises ProcessCrashed.
				If Me._status = ServiceStatus.Stopping Then
					Me._status = ServiceStatus.Stopped
					RaiseProcessStopped(Me, e)
				Else
					Me.WritePID(0)
					Me.WriteMainModule(Nothing)

					RaiseProcessCrashed(Me, e)

					' Example with limit 5 and a 300 s window: crashes at 0, 60, 120, 180 and 240
					' s are counts 1 to 5 and restart, a sixth at 270 s is count 6 and does not. A
					' crash 300 s or more after the window's first crash resets the count to 1.
					Me._restartsAfterExit += 1

					If Me._restartsAfterExit = 1 Then
						Me._firstRestart = Now.ToUniversalTime
					ElseIf DateDiff(DateInterval.Second, Me._firstRestart, Now.ToUniversalTime) >= Me._maxRestartTime Then
						LogManager.WriteDebug(String.Format("Controller {0} first restart was at {1}, current time {2}, {3} seconds have passed, resetting the restart count", New Object() {Me.ServiceId, Me._firstRestart, Now.ToUniversalTime, DateDiff(DateInterval.Second, Me._firstRestart, Now.ToUniversalTime)}), LogType.Warning)
						Me._firstRestart = Now.ToUniversalTime
						Me._restartsAfterExit = 1
					End If

					If Me._restartsAfterExit <= Me._maxRestartsAfterExit And Not Me._disableAutoRestart Then
						' Restarts only if the status was still Running. In any other state the
						' counter is advanced again instead.
						If Me._status = ServiceStatus.Running Then
							ServiceManagerProxy.WriteAccessLog(Me.ServiceId, "Process Restart", String.Format("The process has exited unexpectedly and is being restarted."), String.Empty, String.Empty)
							Me._status = ServiceStatus.Stopped
							LogManager.WriteDebug(String.Format("Controller {0} restarting, restart number {1}", Me.ServiceId, Me._restartsAfterExit), LogType.Warning)
							' Waits 10 seconds, then calls Start on the event's thread.
							System.Threading.Thread.Sleep(10000)
							Start()
						Else
							Me._restartsAfterExit += 1
						End If
						MyBase.HandleProcessExit()
					Else
						If Me._disableAutoRestart Then
							LogManager.WriteDebug(String.Format("Controller {0} has died but auto restart has been disabled", Me.ServiceId), LogType.Warning)
						Else
							LogManager.WriteDebug(String.Format("Controller {0} has died and has already reached the maximum restart count of {1}", Me.ServiceId, Me._maxRestartsAfterExit), LogType.Warning)
						End If
						MyBase.HandleProcessExit()
					End If
				End If
			End If
			Me.WritePID(0)
			Me.WriteMainModule(Nothing)
		End If
	End Sub

	Private Sub _process_ErrorDataReceived(ByVal sender As Object, ByVal e As System.Diagnostics.DataReceivedEventArgs) Handles _process.ErrorDataReceived
		' The line is echoed to the console only when the service interacts with the desktop and
		' ShowMainWindow was called.
		If File.Exists(Me._consoleLog) Then File.AppendAllText(Me._consoleLog, e.Data & Environment.NewLine)
		If Me.InteractWithDesktop And Me._visible Then Console.WriteLine(e.Data)
	End Sub

	Private Sub _process_OutputDataReceived(ByVal sender As Object, ByVal e As System.Diagnostics.DataReceivedEventArgs) Handles _process.OutputDataReceived
		If File.Exists(Me._consoleLog) Then File.AppendAllText(Me._consoleLog, e.Data & Environment.NewLine)
		If Me.InteractWithDesktop And Me._visible Then Console.WriteLine(e.Data)
	End Sub

	''' <summary>
	''' Decides by the presence of /proc/&lt;pid&gt;. A missing process or pid 0 counts as exited.
	''' </summary>
	Public Overrides Function HasExited() As Boolean
		If Me._process Is Nothing Then
			Return True
		ElseIf Me._process.Id = 0 Then
			Return True
		Else
			Return Not Directory.Exists(String.Format("/proc/{0}", Me._process.Id))
		End If
	End Function

	''' <summary>
	''' Sends the default signal, waits StopDelay seconds, then sends -9 and waits StopDelay plus
	''' half a second. Returns whether the process is gone.
	''' </summary>
	Private Function StopWithKill() As Boolean
		If Me.HasExited = False Then
			LogManager.WriteDebug("Stopping controller: {0} by kill -15 process: {1}.", Me.ServiceId, Me._process.Id)
			Process.Start("kill", Me._process.Id.ToString).WaitForExit()
			System.Threading.Thread.Sleep(Me.StopDelay * 1000)
		End If

		If Me.HasExited = False Then
			LogManager.WriteDebug("Stopping controller: {0} by kill -9 process: {1}.", Me.ServiceId, Me._process.Id)
			Process.Start("kill", String.Format("-9 {0}", Me._process.Id)).WaitForExit()
			System.Threading.Thread.Sleep(Me.StopDelay * 1000)
			System.Threading.Thread.Sleep(500)
			If System.IO.Directory.Exists(String.Format("/proc/{0}", Me._process.Id)) Then
				LogManager.WriteDebug("Controller: {0} , failed to kill the process: {1}.", Me.ServiceId, Me._process.Id)
			Else
				LogManager.WriteDebug("Controller: {0} , successfully killed process: {1}.", Me.ServiceId, Me._process.Id)
			End If
		Else
			LogManager.WriteDebug("Stopping controller: {0} HasExited on process: {1}.", Me.ServiceId, Me._process.Id)
		End If

		Return Me.HasExited
	End Function

	Private Function GetProcessIdByIpAndPort() As Integer
		Dim returnValue As Integer = 0

		If Me.ServiceConfig.HasValue("IP") And Me.ServiceConfig.HasValue("Port") Then
			returnValue = Linux.GetProcessIdByIpAndPort(CType(Me.ServiceConfig("IP"), String), CType(Me.ServiceConfig("Port"), Integer))
			If returnValue > 0 Then Return returnValue

			If Me.ServiceConfig.HasValue("AlsoCheckTCPAndUDP") AndAlso CType(Me.ServiceConfig("AlsoCheckTCPAndUDP"), Boolean) Then
				returnValue = Linux.GetProcessIdByIpAndPort("0.0.0.0", CType(Me.ServiceConfig("Port"), Integer))
			End If
		End If

		Return returnValue
	End Function

	Private Sub CheckForInstances()
		' Without a lock file, any process holding the configured IP and port is killed with -9.
		' Whether it survived is only logged.
		If Not System.IO.File.Exists(String.Format("/tmp/.{0}.locked", Me.ServiceId)) Then
			LogManager.WriteDebug("Checking IP and Port because there is no lock file for controller: {0} with IP: {1} and Port: {2}.", Me.ServiceId, Me.ServiceConfig("IP"), Me.ServiceConfig("Port"))
			Dim pid As Integer = GetProcessIdByIpAndPort()
			If pid > 0 Then
				Using par As New Process
					par.StartInfo.FileName = "/bin/kill"
					par.StartInfo.Arguments = String.Format("-9 {0}", pid)
					par.Start()
					par.WaitForExit()
					System.Threading.Thread.Sleep(500)
					If System.IO.Directory.Exists(String.Format("/proc/{0}", pid)) Then
						LogManager.WriteDebug("Controller: {0} found running process with ip/port and tried to kill it but it is still running, process id: {1}, on IP: {2}, and Port: {3}.", Me.ServiceId, pid, Me.ServiceConfig("IP"), Me.ServiceConfig("Port"))
						Return
					End If
					LogManager.WriteDebug("Controller: {0} found running process with ip/port and killed it, process id: {1}, on IP: {2}, and Port: {3}.", Me.ServiceId, pid, Me.ServiceConfig("IP"), Me.ServiceConfig("Port"))
				End Using
			End If
		End If
	End Sub

	''' <summary>
	''' Looks for console.log in the service folder first, then /tmp/&lt;starter&gt;-&lt;id&gt;.log,
	''' using "processStarter" when the starter is empty. Example: starter "game" and id 12 give
	''' /tmp/game-12.log. Returns Nothing if neither exists.
	''' </summary>
	Public Overrides Function GetConsoleLogFile() As String
		Dim consoleLog As String = IO.Path.Combine(Me.ServiceConfig("ServicePath").ToString, "console.log")

		If File.Exists(consoleLog) Then
			Return consoleLog
		Else
			Dim starterName As String = Me.ProcessStarter

			If String.IsNullOrEmpty(Me.ProcessStarter) Then
				starterName = "processStarter"
				consoleLog = Path.GetFullPath(String.Format("/tmp/{0}-{1}.log", starterName, Me.ServiceId))
			Else
				consoleLog = Path.GetFullPath(String.Format("/tmp/{0}-{1}.log", starterName, Me.ServiceId))
			End If

			If File.Exists(consoleLog) Then
				Return consoleLog
			Else
				Return Nothing
			End If
		End If
	End Function

	''' <summary>
	''' Returns the ids of the main process and its descendants, or an empty list when there is no
	''' live process.
	''' </summary>
	Public Overrides Function GetAllProcesses(ByVal forResourceUsage As Boolean) As List(Of Integer)
		Try
			If Me._process Is Nothing Then
				Return New List(Of Integer)
			ElseIf Me._process.HasExited Then
				Return New List(Of Integer)
			ElseIf Me._process.Id = 0 Then
				Return New List(Of Integer)
			End If

			Dim rnd As New System.Random
			' Resource queries reuse the cache until the interval passes. Example: built at
			' 10:00:00 with interval 70, it is reused until 10:01:10. Non-resource calls always
			' rebuild it.
			If Me._processesCache Is Nothing OrElse Not forResourceUsage OrElse (forResourceUsage And DateDiff(DateInterval.Second, Me._processesCacheDate, Now) >= Me._processesCacheRefreshIntervalSeconds) Then
				Me._processesCache = New List(Of Integer)
				Try
					' Prefers the tree from the Linux helper. An empty result or an error falls
					' back to the root id plus the recursive /proc scan.
					Dim treeProcess As New List(Of Integer)(Linux.GetProcessTree(Me._process.Id))

					If (Not treeProcess Is Nothing) AndAlso treeProcess.Count > 0 Then
						Me._processesCache = treeProcess
						Me._processesCacheRefreshIntervalSeconds = rnd.Next(50, 90)
						Me._processesCacheDate = Now
						Return Me._processesCache
					End If
				Catch
				End Try

				Me._processesCache.Add(Me._process.Id)

				GetSubProcessesRecursive(Me._process.Id, Me._processesCache)

				Me._processesCacheRefreshIntervalSeconds = rnd.Next(50, 90)
				Me._processesCacheDate = Now

				Return Me._processesCache
			Else
				Return Me._processesCache
			End If
		Catch
			Return New List(Of Integer)
		End Try
	End Function

	''' <summary>
	''' Appends every descendant of pid to the list in depth-first order, each child before its own
	''' children. Every found child costs another full /proc scan.
	''' </summary>
	Public Shared Sub GetSubProcessesRecursive(ByVal pid As Integer, ByRef subProcesses As List(Of Integer))
		Dim folderPath As String = "/proc"
		Dim folder As New DirectoryInfo(folderPath)

		If Not folder Is Nothing Then
			Dim processFolder As DirectoryInfo
			Dim testFile As String
			Dim sw As StreamReader
			Dim fs As FileStream
			Dim textInFile As String
			Dim content As String

			For Each processFolder In folder.GetDirectories
				Try
					If IsNumeric(processFolder.Name) Then
						If processFolder.Name <> pid.ToString AndAlso Left(processFolder.Name, 1) <> "." Then
							testFile = "/proc/" & processFolder.Name & "/stat"

							If File.Exists(testFile) Then
								fs = New FileStream(testFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
								sw = New StreamReader(fs, System.Text.Encoding.Default)
								content = String.Empty

								Dim found As Boolean = False

								Try
									Do
										textInFile = sw.ReadLine()
										content &= textInFile & Environment.NewLine

										If Not textInFile Is Nothing AndAlso Left(textInFile.ToLower, 5).Equals("ppid:") Then
											found = True
											Dim pidDetected As String = textInFile.Substring(textInFile.IndexOf("ppid:") + 1)
											If Not IsNumeric(pidDetected) OrElse pidDetected <> pid.ToString Then
												Exit Do
											End If
											' The child is added, then its own children are
											' searched, and reading this file stops.
											subProcesses.Add(CInt(processFolder.Name))
											GetSubProcessesRecursive(CInt(processFolder.Name), subProcesses)
											Exit Do
										End If
									Loop While Not textInFile Is Nothing

									If found = False Then
										' This runs when no "ppid:" line was found. The stat line
										' reads "pid (command) state ppid ...": the parent id is the
										' field after the one-letter state that follows the last ")".
										Dim ppid As String = content.Substring(content.LastIndexOf(")") + 3).Trim
										ppid = ppid.Substring(0, ppid.IndexOf(" "))
										ppid = ppid.Trim

										If IsNumeric(ppid) Then
											If ppid = pid.ToString Then
												subProcesses.Add(CInt(processFolder.Name))
												GetSubProcessesRecursive(CInt(processFolder.Name), subProcesses)
											End If
										End If
									End If
								Catch readFileNotFound As FileNotFoundException
								Catch readDirectoryNotFound As DirectoryNotFoundException
								Catch readIoX As IOException
								Catch readEx As Exception
									LogManager.WriteError(readEx)
								End Try

								' The streams are closed per entry so that handles do not pile up
								' over the scan.
								fs.Close()
								sw.Close()
							End If
						End If
					End If
				Catch exFileNotFound As FileNotFoundException
				Catch exDirectoryNotFound As DirectoryNotFoundException
				Catch ioX As IOException
				Catch ex As Exception
					LogManager.WriteError(ex)
				End Try
			Next
		End If
	End Sub

	''' <summary>
	''' Calls ps once for all pids at once. Example: pids 5, 9 give "-p 5,9". Returns {CPU percent
	''' divided by the processor count, resident memory in bytes}, or {0, 0} when /bin/ps is
	''' missing.
	''' </summary>
	Private Function GetResourceUsageOfProcessTree(ByVal allProcess As List(Of Integer)) As Double()
		Dim allpid As String = String.Empty
		For Each pid As Integer In allProcess
			If String.IsNullOrEmpty(allpid) Then
				allpid = CStr(pid)
			Else
				allpid = String.Format("{0},{1}", allpid, pid)
			End If
		Next

		Dim usedCpu As Double = 0
		Dim usedMemory As Long = 0

		Dim Files() As String

		Dim CurCul As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture

		Try
			' The invariant culture makes Double.Parse read "12.5" with a dot on any locale. The
			' caller's culture is restored in Finally.
			System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture
			If Not File.Exists("/bin/ps") Then Return New Double() {0, 0}
			Dim ProcessCount As Integer = Misc.Server.GetProcessorCount

			' A processor count of 0 is treated as 1 to avoid dividing by zero.
			If ProcessCount = 0 Then ProcessCount = 1

			Using proc As New Process
				proc.StartInfo.FileName = "/bin/ps"
				proc.StartInfo.Arguments = String.Format("-p {0} -o pcpu -o rss --no-headers --columns 2000", allpid)
				proc.StartInfo.UseShellExecute = False
				proc.StartInfo.RedirectStandardOutput = True
				proc.Start()

				proc.WaitForExit()

				Files = proc.StandardOutput.ReadToEnd.Split(New Char() {ChrW(10)})

				Dim x As Integer
				For x = 0 To Files.Length - 1

					Dim line As String = Files(x)

					'normalize the whitespace for split.
					line = line.Trim.Replace("  ", " ").Replace("  ", " ")

					If Not line.StartsWith("COMMAND") Then
						Dim pp() As String = line.Split(" "c)

						' Only lines with exactly two fields count, so the empty line after the
						' final newline is skipped. Example: "12.0 2048" and "4.0 1024" on 4
						' processors give CPU 3 + 1 = 4 and memory 3072 * 1024 = 3145728 bytes.
						If pp.Length = 2 Then
							pp(0) = pp(0).Trim

							If IsNumeric(pp(0)) Then usedCpu = usedCpu + (Double.Parse(pp(0)) / ProcessCount)

							If IsNumeric(pp(1)) Then usedMemory = usedMemory + (Long.Parse(pp(1)) * 1024)
						End If

					End If
				Next
			End Using
		Catch exc As Exception
			LogManager.WriteError(exc)
		Finally
			System.Threading.Thread.CurrentThread.CurrentCulture = CurCul
		End Try

		Return New Double() {usedCpu, usedMemory}
	End Function

	''' <summary>
	''' A process that died while Running, without the Exited event firing, is handed to the exit
	''' handler while restarts are still allowed. Otherwise the base class samples usage.
	''' </summary>
	Public Overrides Sub RefreshResourceUsage(ByVal processorCount As Integer, ByVal systemMemory As ULong, ByVal allProcesses() As Process)
		If Me._status = ServiceStatus.Running AndAlso Me.HasExited Then
			If Not Me._disableAutoRestart AndAlso Me._restartsAfterExit <= Me._maxRestartsAfterExit Then
				Me._process_Exited(Me, New EventArgs)
			End If
		Else
			MyBase.RefreshResourceUsage(processorCount, systemMemory, allProcesses)
		End If
	End Sub

	Protected Overrides ReadOnly Property CalculateCpuUsageWithTicks As Boolean
		Get
			Return True
		End Get
	End Property

	Protected Overrides ReadOnly Property DivideCpuUsageByNumberOfProcs() As Boolean
		Get
			Return False
		End Get
	End Property

	Protected Overrides Function GetTotalProcessorTimeMilliSeconds(p As Process) As Double
		' CPU time is read through the Linux helper by pid.
		Return Linux.GetTotalProcessorTimeMilliSeconds(p.Id)
	End Function

	Protected Overrides Function GetCurrentTicks() As Long
		Return Linux.GetCurrentTicks
	End Function

	''' <summary>
	''' When ExecuteLimit1ScriptsAsServiceUser is "true" and RunAsHourlyScripts is above 0, the
	''' AfterStart event first runs a batch script "sleep N" with the service user's credentials.
	''' Example: 30 gives "sleep 30" followed by a line feed.
	''' </summary>
	Protected Overrides Sub ExecuteScripts(ByVal pid As Integer, ByVal serviceEvent As ServiceManagerEvent, ByVal serviceLauncher As ServiceLauncherInterface.ServiceLauncher)
		Dim accountAsRoot As Boolean = False
		Dim accountAsRootAppSetting As String = Utility.AppSettings.Get("ExecuteLimit1ScriptsAsServiceUser")
		If Not String.IsNullOrEmpty(accountAsRootAppSetting) Then
			If accountAsRootAppSetting.ToLower = "true" Then
				accountAsRoot = True
			End If
		End If

		If accountAsRoot Then
			If serviceEvent = ServiceManagerEvent.AfterStart Then
				Dim runAsOneTime As Integer = CInt(Me.ServiceConfig.GetValue("RunAsHourlyScripts", 0))

				If runAsOneTime > 0 Then
					Dim t As Type = GetType(SolneZa.SDK.Scripting.Engines.BatchEngine)

					Dim script As New ServiceManagerScript
					script.ServiceEvent = ServiceManagerEvent.AfterStart
					script.Script = String.Format("sleep {0}" & vbLf, runAsOneTime)
					script.TypeName = t.FullName.ToString
					script.IgnoreErrors = True
					script.RunAsServiceUser = True

					Dim obj As SolneZa.SDK.Scripting.Engines.IScriptingEngine = CType(Activator.CreateInstance(t), SolneZa.SDK.Scripting.Engines.IScriptingEngine)

					obj.AddVariable("ServicePath", Me.ServiceConfig("ServicePath"))
					obj.AddVariable("DedicatedServerPID", pid)
					obj.SetScript(script.Script)

					obj.Execute(ServiceManager.GetRunAsCredentials(Me.ServiceId))
				End If
			End If
		End If

		' The configured scripts for the event always run afterwards through the base class.
		MyBase.ExecuteScripts(pid, serviceEvent, serviceLauncher)
	End Sub

#End Region

End Class
