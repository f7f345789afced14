' Manages the Windows process behind one configured service. It starts the process through a
' launcher proxy, finds and adopts an instance that is already running, applies CPU, priority and
' memory limits, stops the process with progressively harsher methods, and restarts it after
' unexpected exits. Start and RecoverThread both go through PrivateStartProcessInternal, which
' calls RecoverProcess first so a running instance is adopted instead of launched twice. The
' Exited event handler drives the automatic restart path. Limits for virtual servers go to a
' separate job object manager process, reached over .NET Remoting at a URI that
' EnsureJobApplication finds or creates and keeps in a shared field. Process trees are cached per
' instance for about one to two minutes, and a shared parent map for 30 seconds behind a shared
' lock.
Imports System.IO
Imports System.Management
Imports System.Runtime.Remoting
Imports System.ServiceProcess
Imports System.Threading
Imports SolneZa.Interfaces.Logging
Imports SolneZa.Interfaces.Server
Imports SolneZa.JobManagerInterface
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Utility
Imports SolneZa.ServiceLauncherInterface

''' <summary>
''' Each instance holds its own service state: the attached Process, the status, the caches and the
''' restart counters. The Shared fields hold state common to every controller in the application
''' domain: the job manager URI and the parent-PID map with its process snapshot. _status is set
''' from the caller's thread, from the Exited handler and from background restart threads, so code
''' that reads it twice may see two different values.
''' </summary>
<Serializable>
Public Class WindowsProcessController
    Inherits ProcessController

    ''' <summary>
    ''' Only used to pick each new process cache lifetime. Next(60, 120) yields 60 to 119 seconds,
    ''' so instances rebuilt at the same moment spread out their later rebuilds.
    ''' </summary>
    Private _random As New Random
    ''' <summary>
    ''' Declared WithEvents so the handlers below attach automatically whenever a new Process is
    ''' assigned. Exited fires only because each assignment in this class also sets
    ''' EnableRaisingEvents to True.
    ''' </summary>
    Private WithEvents _process As Process
    ''' <summary>
    ''' Internal lifecycle state. GetStatus reports it together with what the live process shows,
    ''' and the Starting and Stopping values guard against overlapping start calls.
    ''' </summary>
    Private _status As ServiceStatus = ServiceStatus.Unknown
    ''' <summary>
    ''' Parsed UserConfig.xml from the service folder, or Nothing when that file is absent. Its
    ''' AsUser1 value selects the launcher account used for start, stop and scripts.
    ''' </summary>
    Private _userConfig As XmlField
    Private _userConfigPath As String
    ''' <summary>
    ''' Main window handle captured after start and on recovery, and persisted with WriteHandle.
    ''' Zero means no window was found.
    ''' </summary>
    Private _mainWindowHandle As IntPtr
    ''' <summary>
    ''' Set False just before the hide thread starts and True by ShowMainWindow. Once True,
    ''' PrivateHideMainWindowAfterStart stops hiding a window the user asked to see.
    ''' </summary>
    Private _cancelHideMainWindowAfterStart As Boolean = False
    ''' <summary>
    ''' PIDs of the main process followed by its descendants, built by GetAllProcesses. A date of
    ''' 1/1/1900 in _processesCacheDate marks the list as stale, so the next lookup rebuilds it.
    ''' </summary>
    Private _processesCache As List(Of Integer)
    Private _processesCacheDate As DateTime = New DateTime(1900, 1, 1)
    ''' <summary>
    ''' Lifetime of the cached process list when it is requested for resource usage. It starts at 60
    ''' and is picked again on every rebuild.
    ''' </summary>
    Private _processesCacheRefreshIntervalSeconds As Integer = 60
    ''' <summary>
    ''' Virtual server values read by ReloadConfig from Data\XML\VirtualServer.{id}.xml. They keep
    ''' their previous values, zero at first, while that file is missing.
    ''' </summary>
    Private _virtualServerAffinity As IntPtr
    Private _virtualServerNumaNode As Integer
    Private _virtualServerMemory As ULong
    ''' <summary>
    ''' Crash-restart budget. _restartsAfterExit counts restarts since _firstRestart, and once that
    ''' window reaches _maxRestartTime seconds the count starts over. With the defaults, at most 5
    ''' restarts happen in one 300-second window. Stop resets both the counter and the window start.
    ''' </summary>
    Private _restartsAfterExit As Integer = 0
    Private _maxRestartsAfterExit As Integer = 5
    Private _maxRestartTime As Integer = 300
    Private _firstRestart As DateTime = New DateTime(1900, 1, 1)
    ''' <summary>
    ''' Read from the DisableAutoRestartOnCrash app setting. When True, an unexpected exit only
    ''' removes port maps, raises the crash event and clears the stored PID, handle and module.
    ''' </summary>
    Private _disableAutoRestart As Boolean = False
    ''' <summary>
    ''' Background thread running RecoverThread after an unexpected exit. Start aborts it so that a
    ''' manual start and an automatic restart do not run together.
    ''' </summary>
    Private _autoRestartThread As Thread

    ''' <summary>
    ''' Shared map from child PID to parent PID, built from one wmic listing and reused by every
    ''' instance for up to 30 seconds. Nothing forces a rebuild. Reads and writes go through
    ''' _processChildrenCacheLock.
    ''' </summary>
    Private Shared _processChildrenCache As Dictionary(Of Integer, Integer)
    ''' <summary>
    ''' Snapshot of the running processes, taken together with the parent map and used only to
    ''' compare start times. The previous snapshot's objects are disposed on each rebuild.
    ''' </summary>
    Private Shared _currentProcessInfoList As Process()
    ''' <summary>
    ''' tcp remoting address of the job object manager, built from the port text in
    ''' ServerData\JobObject\Port.txt. While it is empty, EnsureJobApplication looks for the manager
    ''' or starts it.
    ''' </summary>
    Private Shared _jobObjectRemotingUri As String = Nothing
    ''' <summary>
    ''' Serialises the sequence that checks for the job object manager and starts it.
    ''' </summary>
    Private Shared _jobObjectLock As Object = New Object()
    Private Shared _processChildrenCacheLock As Object = New Object()
    ''' <summary>
    ''' Age of the shared parent map. UpdateServiceLimits and UpdateProcessJobObject set it back to
    ''' 1/1/1900 so that their next walk sees newly spawned processes.
    ''' </summary>
    Private Shared _processChildrenCacheDate As DateTime = New DateTime(1900, 1, 1)

    ''' <summary>
    ''' Reads the per-service user settings and three restart settings from AppSettings. A missing,
    ''' empty or non-numeric value leaves the field at its default, so MaxRestartsAfterExit set to
    ''' "abc" keeps 5. ReloadConfig reads the user config again later.
    ''' </summary>
    Public Sub New(servicePath As String)
        MyBase.New(servicePath)

        _userConfigPath = Path.Combine(servicePath, "UserConfig.xml")
        Dim userConfigInfo As New FileInfo(_userConfigPath)
        If userConfigInfo.Exists Then
            _userConfig = New XmlField
            _userConfig.LoadFromFile(userConfigInfo.FullName)
        End If

        Dim tempStr As String = AppSettings.Get("DisableAutoRestartOnCrash")
        ' The value is lowercased before the comparison, so "TRUE" and "True" also disable auto
        ' restart. Any other value leaves it enabled.
        If Not String.IsNullOrEmpty(tempStr) AndAlso tempStr.ToLower = "true" Then
            _disableAutoRestart = True
        End If

        tempStr = AppSettings.Get("MaxRestartsAfterExit")
        If Not String.IsNullOrEmpty(tempStr) AndAlso IsNumeric(tempStr) Then
            _maxRestartsAfterExit = CInt(tempStr)
        End If

        tempStr = AppSettings.Get("MaxRestartTime")
        If Not String.IsNullOrEmpty(tempStr) AndAlso IsNumeric(tempStr) Then
            _maxRestartTime = CInt(tempStr)
        End If
    End Sub

    Public Overrides ReadOnly Property Affinity As IntPtr
        Get
            ' An explicit affinity in the service config wins. Only a zero mask on a service that
            ' belongs to a virtual server falls back to the virtual server's JobAffinity. For
            ' example, base 0 with VirtualServer 3 returns the mask read from VirtualServer.3.xml.
            ' Base 0 with VirtualServer 0 returns 0, which callers treat as all processors.
            If (MyBase.Affinity.ToInt64() = 0L And Me.VirtualServer > 0) Then
                Return Me._virtualServerAffinity
            Else
                Return MyBase.Affinity
            End If
        End Get
    End Property

    Public ReadOnly Property NumaNode As Integer
        Get
            ' Members of a virtual server take their node from the virtual server file. Other
            ' services read NumaNode from the service config, with -1 as the default when it is
            ' not set.
            If (Me.VirtualServer > 0) Then
                Return Me._virtualServerNumaNode
            Else
                Return CInt(Me.ServiceConfig.GetValue("NumaNode", -1))
            End If
        End Get
    End Property

    ''' <summary>
    ''' Public entry point for starting. The ManualOverrideService-{id} marker file in the current
    ''' directory is created here and deleted by Stop. If the attempt leaves the service in
    ''' StartError, the method waits two seconds and runs RecoverProcess, so a process that came up
    ''' anyway is adopted. The value returned is still the start attempt's own result.
    ''' </summary>
    Public Overrides Function Start() As Boolean
        ' create manual override file
        File.Create(String.Format("ManualOverrideService-{0}", Me.ServiceId)).Close()

        ' If a recovery attempt is running then abort the thread and start all over again.
        If (Me._autoRestartThread IsNot Nothing AndAlso Me._autoRestartThread.IsAlive) Then
            Me._autoRestartThread.Abort()
            Me._autoRestartThread = Nothing
        End If

        ' begin the start process
        Dim result As Boolean = Me.PrivateStartProcessInternal()

        ' Recover the process
        If (Me.GetStatus().ServiceStatus = ServiceStatus.StartError) Then
            Thread.Sleep(2000)
            Me.RecoverProcess()
        End If

        Return result
    End Function

    ''' <summary>
    ''' Performs the start and returns True when a process is running for the service afterwards,
    ''' whether it was already there, was recovered or was newly launched. didDeleteServerCache
    ''' decides how failures surface. An exception between fetching the launcher and the end of the
    ''' BeforeStart scripts sets the status to Stopped and is rethrown. An exception anywhere else
    ''' is stored in _startError, the status becomes StartError and the method returns False.
    ''' </summary>
    Private Function PrivateStartProcessInternal() As Boolean
        Dim didDeleteServerCache As Boolean = False
        Try
            ' Reload the config
            Me.ReloadConfig()

            ' if configured as standby only mode, then do not start the server
            If (Me.Startup = ServiceStartup.StandbyAdmin) Then
                Me._status = ServiceStatus.Disabled
                LogManager.WriteDebug("The service `{0}` is set in standby mode and only administrators can access it.", Me.ServiceId)
                Return False
            End If

            Try
                ' An attached Process that is still alive is kept, and its PID, port maps and
                ' status are refreshed. Reading Id on a Process with no associated process throws
                ' InvalidOperationException; that lands in the Catch and drops the reference.
                If (Me._process IsNot Nothing) Then
                    ' Check if the process is running and close it if it isn't.
                    If (Me._process.Id > 0 AndAlso Not Me._process.HasExited) Then
                        Me._status = ServiceStatus.Running
                        Me.WritePID(Me._process.Id)
                        Me._startError = Nothing
                        Me.CreatePortMaps()
                        LogManager.WriteDebug("The service `{0}` is marked as already started with PID: {1}", Me.ServiceId, Me._process.Id)
                        Return True
                    End If

                    Me._process.Dispose()
                    Me._process = Nothing
                End If
            Catch
                Me._process = Nothing
            End Try

            ' Already started and running
            If (Me._status = ServiceStatus.Running AndAlso Me._process IsNot Nothing AndAlso Not Me._process.HasExited) Then
                LogManager.WriteDebug("The service `{0}` has an invalid status of `Started` but there is no process running on the machine. Attempting to start the server again in case the tcmanager process was otherwise shut down.", Me.ServiceId)
                Return True
            End If

            ' if currently starting or stopping, return because that process is currently underway
            If (Me._status = ServiceStatus.Starting Or Me._status = ServiceStatus.Stopping) Then
                LogManager.WriteDebug("The service `{0}` is already in the process of starting or stopping, exiting before we proceed...", Me.ServiceId, Me._status.ToString().ToLower())
                Return False
            End If

            Me._status = ServiceStatus.Starting

            ' Check if already started
            Me.RecoverProcess()
            If (Me._status = ServiceStatus.Running) Then
                Me.CreatePortMaps()
                LogManager.WriteDebug("The service `{0}` is already begun to be started with PID: {1}", Me.ServiceId, Me._process.Id)
                Return True
            End If

            ' Clear process cache and read the user token
            Me._processesCacheDate = New DateTime(1900, 1, 1)
            Me._processesCache = Nothing
            Dim tokenName As String = String.Empty

            ' tokenName is the launcher account from AsUser1, or an empty string when there is no
            ' user config. The same name is written to ProcessStarter and used for every launcher
            ' proxy below.
            If Me._userConfig IsNot Nothing Then
                tokenName = CStr(Me._userConfig.GetValue("AsUser1"))
                If File.Exists(String.Format("Tokens\{0}.xml", tokenName)) Then
                    Dim config As New XmlField
                    config.LoadFromFile(String.Format("Tokens\{0}.xml", tokenName))

                    Dim tokenPass As String = Encryption.DecryptString128Bit(CStr(config.GetValue("Pass")))
                ElseIf Not String.IsNullOrEmpty(CStr(Me._userConfig.GetValue("AsUser1Password"))) Then
                    Dim tokenPass As String = Encryption.DecryptString128Bit(CStr(Me._userConfig.GetValue("AsUser1Password")))
                End If
            End If

            ' Get the current process launcher
            Dim launcher As ServiceLauncher = ServiceManager.GetServiceLauncherProxy(Me, tokenName, Me.ServiceId, True)

            didDeleteServerCache = True
            Me.ServiceConfig("ProcessStarter") = tokenName

            ' Arguments.txt in the service folder holds a PID. If that process is alive and is
            ' robocopy, the start is refused because the files are still being copied. In every
            ' other case the file is deleted and the start continues. Non-numeric content makes
            ' CInt throw inside the rethrow window, so the caller gets the exception and the
            ' status becomes Stopped.
            Dim argFile As String = Path.Combine(Me.ServiceConfig("ServicePath").ToString(), "Arguments.txt")

            If (File.Exists(argFile)) Then
                Dim lockedProcess As Process = Nothing
                Dim processId As Integer = CInt(File.ReadAllText(argFile))

                Try
                    lockedProcess = Process.GetProcessById(processId)
                Catch
                    'ignore
                End Try

                If (lockedProcess Is Nothing) Then
                    File.Delete(argFile)
                Else
                    ' MainModule is read only on NT platforms. A process that cannot be opened
                    ' throws here, which also reaches the outer Catch.
                    If (Environment.OSVersion.Platform = PlatformID.Win32NT) Then
                        Dim mainModule As ProcessModule = lockedProcess.MainModule

                        If (mainModule.ModuleName.Equals("robocopy.exe", StringComparison.InvariantCultureIgnoreCase)) Then
                            Throw New Exception("The server is already being copied. Automatic startup process will not begin until the files have been completed copying.")
                        End If
                    End If

                    File.Delete(argFile)
                End If
            End If

            ' Execute starting scripts
            Me.ExecuteScripts(0, ServiceManagerEvent.BeforeStart, ServiceManager.GetServiceLauncherProxy(Me, tokenName, Me.ServiceId, False))
            ' From here on, a failure is recorded as a start error instead of being rethrown.
            didDeleteServerCache = False

            ' Get the current process launcher again in case it didn't exist before.
            launcher = ServiceManager.GetServiceLauncherProxy(Me, tokenName, Me.ServiceId, True)

            ' Check if the executable exists
            If (Not File.Exists(CStr(Me.ServiceConfig.GetValue("ExecutableFile")))) Then
                Throw New FileNotFoundException(String.Format("The start up executable `{0}` cannot be found.", Me.ServiceConfig.GetValue("ExecutableFile")))
            End If

            ' Create or fetch the job object and add the current service id to it
            If (Me.VirtualServer > 0 And Not ControllerManager.IsClustered) Then
                Try
                    EnsureJobApplication()
                    Dim jobManager As JobManager = CType(Activator.GetObject(GetType(MarshalByRefObject), _jobObjectRemotingUri), JobManager)

                    If jobManager Is Nothing Then
                        Throw New Exception("Error connecting to job manager.")
                    End If

                    If jobManager.CreateJob(Me.VirtualServer) Then
                        Dim affinity As IntPtr = Me.Affinity

                        ' Set the memory and cpu allocation for the current virtual server
                        Try
                            jobManager.SetJobLimits(Me.VirtualServer, Me._virtualServerMemory, affinity)
                        Catch
                            ' ignored
                        End Try

                        ' Assign the current service id to the job
                        jobManager.AssignServiceId(Me.VirtualServer, Me.ServiceId)

                        ' Assign a process that is still running for this virtual server to the job
                        Dim crashedPidFile As String = String.Format("ServerData\Running\{0}.txt", Me.VirtualServer)
                        If (File.Exists(crashedPidFile)) Then
                            Dim errPid As Integer = CInt(Misc.FileSystem.ReadAllText(crashedPidFile))

                            jobManager.AssignProcess(Me.VirtualServer, errPid)
                        End If
                    Else
                        Throw New Exception(String.Format("Error creating job object for virtual server with Id: {0}", Me.VirtualServer))
                    End If
                Catch ex As Exception
                    LogManager.WriteError(New Exception(String.Format("Error created a job object for service `{0}`", Me.ServiceId), ex))
                End Try
            End If

            ' processInfo is serialised to XML text and passed to the launcher's StartService. The
            ' launcher answers with XML whose StartingPID element is the new process id, and a
            ' value of zero or less is treated as a failed start.
            Dim processInfo As New XmlField

            processInfo("ExecuteFile") = Me.ServiceConfig.GetValue("ExecutableFile")

            ' With Ctf38923 0, ExecutableFile runs in WorkingDirectory. With 1 or 2, a copy
            ' from MtaCache placed next to ExecutableFile runs in WorkingDirectory with
            ' CommandLineArgs and ExecutableFile as -t and -c, and 1 uses the 64-bit file
            ' names. Any other value leaves CommandLine and StartingDir unset.
            Select Case CInt(Me.ServiceConfig.GetValue("Ctf38923", 0))
                Case 0
                    processInfo("CommandLine") = CStr(Me.ServiceConfig.GetValue("ExecutableFile"))
                    processInfo("StartingDir") = CStr(Me.ServiceConfig.GetValue("WorkingDirectory"))
                Case 1, 2
                    ' The helper files come from the MtaCache folder under the current directory.
                    ' The archive is downloaded and unpacked only when that folder does not exist
                    ' yet, and decompression errors are thrown. Copying next to ExecutableFile
                    ' overwrites older copies. A failed copy is ignored, so whatever file is
                    ' already there is used.
                    Dim folderName As String = "MtaCache"

                    If Not Directory.Exists(folderName) Then
                        Dim downloader As New Misc.WebClient
                        downloader.DownloadFile("https://downloads.example/mta-cache.zip", "RESCACHE.res")

                        Dim cmp As New Misc.CompressionTools
                        cmp.ThrowException = True
                        cmp.Decompress("RESCACHE.res", folderName)
                    End If

                    ' Worked case: with Ctf38923 = 2 and ExecutableFile C:\srv\s1\run.exe, the
                    ' non-64 helper is copied into C:\srv\s1. CommandLine then becomes that
                    ' helper's quoted path, followed by -t with the quoted CommandLineArgs and -c
                    ' "C:\srv\s1\run.exe".
                    Dim newFileLocation As String = Path.GetDirectoryName(CStr(Me.ServiceConfig.GetValue("ExecutableFile")))
                    Dim exeName As String = CStr(IIf(CInt(Me.ServiceConfig.GetValue("Ctf38923", 0)) = 1, "mta-server64.exe", "mta-server.exe"))
                    Dim iniName As String = CStr(IIf(CInt(Me.ServiceConfig.GetValue("Ctf38923", 0)) = 1, "mtaurl64.ini", "mtaurl.ini"))

                    Try
                        File.Copy(Path.Combine("MtaCache\", exeName), Path.Combine(newFileLocation, exeName), True)
                    Catch
                        ' ignored
                    End Try

                    Try
                        File.Copy(Path.Combine("MtaCache\", iniName), Path.Combine(newFileLocation, iniName), True)
                    Catch
                        ' ignored
                    End Try

                    processInfo("CommandLine") = String.Format("""{0}"" -t ""{1}"" -c ""{2}""", Path.Combine(newFileLocation, exeName), Me.ServiceConfig.GetValue("CommandLineArgs"), Me.ServiceConfig.GetValue("ExecutableFile"))
                    processInfo("StartingDir") = CStr(Me.ServiceConfig.GetValue("WorkingDirectory"))
            End Select

            processInfo("SecondaryExecuteFile") = CStr(Me.ServiceConfig.GetValue("SecondaryExecuteFile"))
            processInfo("ProcessPriority") = Me.InteractWithDesktop
            processInfo("ArgumentsViaStdIn") = CBool(Me.ServiceConfig.GetValue("ArgumentsViaStdIn"))
            processInfo("HideMainWin") = CBool(Me.ServiceConfig.GetValue("HideMainWin"))

            ' Let the launcher know, assign node
            If (Misc.Server.GetMaxNumaNode() > 0) Then
                processInfo("Numa") = Me.NumaNode
            End If

            processInfo("VirtualServerId") = Me.ServiceId

            ' Start the process
            Dim retPID As Integer = CInt((New XmlField(launcher.StartService(Me.ServiceId, processInfo.ToString())))("StartingPID"))

            ' Success path: the new process is attached by PID so the Exited handler can watch it.
            ' If the process cannot be opened, for example because it already ended, the error is
            ' logged. The method still raises ProcessStarted, creates port maps, runs the
            ' AfterStart scripts and returns True.
            If (retPID > 0) Then
                Me._status = ServiceStatus.Running
                Me._processStarter = tokenName

                Try
                    Me._process = Process.GetProcessById(retPID)
                    Me._process.EnableRaisingEvents = True

                    Try
                        ' There are three ways of applying limits. StartOnCPU0 pins the process to
                        ' CPU 0 now and applies the configured limits after a delay. Standalone
                        ' and clustered services get service limits now, plus a priority and
                        ' affinity pass one second later. Members of a virtual server are first
                        ' put in the job object and then get the delayed priority pass, which sets
                        ' no per-process affinity for them.
                        If (Me.StartOnCPU0) Then
                            Me.UpdateServiceLimits()
                            Me.SetProcessorAffinity()
                        ElseIf (Me.VirtualServer = 0 Or ControllerManager.IsClustered) Then
                            Me.UpdateServiceLimits()
                            Dim thread As New Thread(AddressOf Me.SetPriorityClassThread)
                            thread.Start()
                        Else
                            Me.UpdateProcessJobObject()
                            Me.UpdateServiceLimits()
                            Dim thread As New Thread(AddressOf Me.SetPriorityClassThread)
                            thread.Start()
                        End If

                        ' PID and Handle
                        Me.WritePID(Me._process.Id)
                        Me.WriteMainModule(Me.GetModuleSaveInfo(Me._process))

                        ' clear the last error
                        Me._startError = Nothing

                        ' Waits for the main window. Elapsed.Seconds is the whole-seconds part, so
                        ' the loop polls every 10 ms until about 6 seconds have passed, the
                        ' process exits or a window appears. Refresh is needed because Process
                        ' caches MainWindowHandle after the first read.
                        Dim watch As New Stopwatch
                        watch.Start()

                        ' Wait for the main window
                        Do While watch.Elapsed.Seconds <= 5 AndAlso (Not Me._process.HasExited AndAlso Me._process.MainWindowHandle = IntPtr.Zero)
                            Thread.Sleep(10)
                            Me._process.Refresh()
                        Loop
                        watch.Stop()

                        If (Not Me._process.HasExited) Then
                            Me._mainWindowHandle = Me._process.MainWindowHandle
                        Else
                            Me._mainWindowHandle = IntPtr.Zero
                        End If

                        Me.WriteHandle(Me._mainWindowHandle)

                        ' HideMainWindowAfterStart
                        Me._cancelHideMainWindowAfterStart = False

                        ' PrivateHideMainWindowAfterStart keeps hiding the window for about 10
                        ' seconds on its own thread, so a window that appears late is still
                        ' hidden.
                        Dim newThread As New Thread(AddressOf Me.PrivateHideMainWindowAfterStart)
                        newThread.Start()
                    Catch ex As Exception
                        LogManager.WriteError(ex)
                    End Try
                Catch ex As Exception
                    LogManager.WriteError(ex)
                End Try

                ' trigger event
                Me.RaiseProcessStarted(Me, New EventArgs)

                ' Create portmaps
                Me.CreatePortMaps()

                Me.ServiceConfig("ProcessStarter") = tokenName

                ' execute post start scripts
                Me.ExecuteScripts(retPID, ServiceManagerEvent.AfterStart, ServiceManager.GetServiceLauncherProxy(Me, tokenName, Me.ServiceId, False))

                ' When a web control wrapper id is recorded, the console command C;{id};0 is sent
                ' for the service after the start.
                If (Me.LastWebControlWrapperId > 0) Then
                    Dim proxy As New ServiceManagerProxy
                    proxy.WriteConsoleCommand(Me.ServiceId, String.Format("C;{0};{1}", Me.LastWebControlWrapperId, 0))
                End If

                Return True
            Else
                ' process start failed
                Throw New Exception("Process start failed.")
            End If
        Catch ex As Exception
            ' didDeleteServerCache is True only for failures between fetching the launcher and the
            ' end of the BeforeStart scripts. Those set the status back to Stopped and propagate.
            ' Later failures become a StartError that GetStatus reports.
            LogManager.WriteError(ex)

            If (didDeleteServerCache) Then
                Me._status = ServiceStatus.Stopped

                Throw ex
            Else
                Me._startError = ex
                Me._status = ServiceStatus.StartError
            End If
        Finally
            ' The shared parent map is dropped after every start attempt, whether it succeeded or
            ' not. The next process walk by any instance then runs wmic again and sees the new
            ' tree.
            SyncLock _processChildrenCacheLock
                _processChildrenCache = Nothing
            End SyncLock
        End Try
        ' Reached only when a failure was recorded as a start error.
        Return False
    End Function

    ''' <summary>
    ''' Mask 1 restricts the process to processor 0 immediately. The thread started next replaces it
    ''' with the configured limits after ProcessorAffinityDelay. Failures here are ignored and the
    ''' start continues.
    ''' </summary>
    Private Sub SetProcessorAffinity()
        Try
            Me.SetProcessAffinity(Me._process, 1L)

            Dim thrd As New Thread(AddressOf Me.SetProcessorAffinityThread)
            thrd.Start()
        Catch
            ' ignored
        End Try
    End Sub

    ''' <summary>
    ''' The delay is the ProcessorAffinityDelay app setting in seconds, or 10 when it is missing or
    ''' non-numeric; "3" gives 3000 ms. If the process has exited by then, nothing changes.
    ''' Otherwise standalone and clustered services get per-process affinity and priority, and
    ''' members of a virtual server are put into the job object again.
    ''' </summary>
    Private Sub SetProcessorAffinityThread()
        Try
            Dim delay As String = AppSettings.Get("ProcessorAffinityDelay")
            If (String.IsNullOrEmpty(delay) OrElse Not IsNumeric(delay)) Then
                Thread.Sleep(10000)
            Else
                Thread.Sleep(CInt(delay) * 1000)
            End If

            ' Set the affinity
            If (Me._process Is Nothing OrElse Me._process.HasExited) Then
                Return
            End If

            If (Me.VirtualServer = 0 Or ControllerManager.IsClustered) Then
                Me.SetThreadLimits()
                Me.UpdateServiceLimits()
            Else
                Me.UpdateProcessJobObject()
                Me.UpdateServiceLimits()
            End If

        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on its own thread and delays the priority and affinity pass by one second, so the start
    ''' call does not wait for it.
    ''' </summary>
    Private Sub SetPriorityClassThread()
        Thread.Sleep(1000)

        Me.SetThreadLimits()
    End Sub

    ''' <summary>
    ''' Applies the service's priority class to the main process and every descendant, and also its
    ''' affinity mask when the service is standalone or clustered. A mask of 0 means all processors.
    ''' The per-instance list is marked stale first, so GetAllProcesses(True) rebuilds it, although
    ''' the shared parent map may be up to 30 seconds old. Every Process object from GetProcesses is
    ''' disposed in the Finally.
    ''' </summary>
    Private Sub SetThreadLimits()
        Dim processes() As Process = Nothing
        Try
            Dim affinity As Long = Me.Affinity.ToInt64()
            If (affinity = 0L) Then
                affinity = ProcessController.GetAffinityOfAllProcessors()
            End If

            If (Me._process IsNot Nothing AndAlso Not Me._process.HasExited) Then
                processes = Process.GetProcesses()
                Me._processesCacheDate = New DateTime(1900, 1, 1)

                Dim serviceProcesses As List(Of Integer) = Me.GetAllProcesses(True)
                For Each p As Process In processes
                    If (serviceProcesses.Contains(p.Id)) Then
                        If (Me.VirtualServer = 0 Or ControllerManager.IsClustered) Then
                            Me.SetProcessAffinity(p, affinity)
                        End If

                        p.PriorityClass = Me.Priority
                    End If
                Next
            End If
        Catch ex As Exception
            LogManager.WriteError(ex)
        Finally
            If (processes IsNot Nothing) Then
                For i As Integer = processes.Length - 1 To 0 Step -1
                    processes(i).Dispose()
                Next
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sends a virtual server's JobAffinity and MaxMemoryUsage from
    ''' Data\XML\VirtualServer.{jobId}.xml to the job object manager. A jobId of 0 or less, or a
    ''' missing file, does nothing. SetJobLimits errors are swallowed and other errors are logged.
    ''' </summary>
    Public Shared Sub UpdateJobLimits(jobId As Integer)
        Try
            If (jobId > 0) Then
                Dim filePath As String = String.Format("Data\XML\{0}", String.Format("VirtualServer.{0}.xml", jobId))

                If (File.Exists(filePath)) Then
                    Dim reader As New XmlField
                    reader.LoadFromFile(filePath)

                    EnsureJobApplication()
                    Dim jobObjectManager As JobManager = CType(Activator.GetObject(GetType(MarshalByRefObject), _jobObjectRemotingUri), JobManager)
                    Dim affinity As Long = CLng(reader.GetValue("JobAffinity"))
                    Dim memory As ULong = CULng(reader.GetValue("MaxMemoryUsage"))

                    Try
                        jobObjectManager.SetJobLimits(jobId, memory, New IntPtr(affinity))
                    Catch
                        ' ignored
                    End Try
                End If
            End If
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' In Files monitor mode the answer comes from the in-process controllers whose VirtualServer
    ''' equals jobId. Otherwise the job object manager is asked. Clustered hosts, a jobId of 0 or
    ''' less, and any exception all return an empty array.
    ''' </summary>
    Public Shared Function GetJobServiceIds(jobId As Integer) As Integer()
        Try
            If (MonitorConfiguration.MonitorMode = MonitorMode.Files) Then
                Dim serviceIds As New List(Of Integer)

                For Each item In ServiceManager.ProcessControllerManager.Controllers
                    If item.Value.VirtualServer = jobId Then
                        serviceIds.Add(item.Value.ServiceId)
                    End If
                Next

                Return serviceIds.ToArray()
            Else
                If ControllerManager.IsClustered Then
                    Return New Integer() {}
                End If

                If (jobId > 0) Then
                    EnsureJobApplication()

                    Dim jobObjectManager As JobManager = CType(Activator.GetObject(GetType(MarshalByRefObject), _jobObjectRemotingUri), JobManager)
                    Return jobObjectManager.GetJobServiceIds(jobId)
                End If
            End If
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try

        Return New Integer() {}
    End Function

    ''' <summary>
    ''' Finds or starts the job object manager process and keeps its remoting URI. Under
    ''' _jobObjectLock it first copies the executable, its interface DLL and its config into
    ''' ServerData\JobObject when that folder is new. The manager counts as running only if PID.txt
    ''' names a live SolneZa.JobObject.exe that connects within about 5 seconds. Otherwise Port.txt
    ''' is deleted, the files are copied again and the manager is launched with the argument
    ''' trycache. The method then polls every 50 ms, for up to 30 seconds, until Port.txt exists,
    ''' and throws to the caller if it never appears.
    ''' </summary>
    Private Shared Sub EnsureJobApplication()
        ' If remoting has not been setup yet, do it
        If (Not ControllerManager.IsClustered AndAlso String.IsNullOrEmpty(_jobObjectRemotingUri)) Then
            Dim executableFolder As String = Path.GetFullPath("ServerData\JobObject\")
            Dim portFilePath As String = Path.Combine(executableFolder, "Port.txt")

            SyncLock _jobObjectLock
                Dim isRunning As Boolean = False

                ' The files are copied here only when the folder is first created. They are copied
                ' again below only when the manager is found not running, so a running manager's
                ' files are left in place.
                If Not Directory.Exists(executableFolder) Then
                    Directory.CreateDirectory(executableFolder)
                    File.Copy(Path.Combine(Directory.GetCurrentDirectory(), "SolneZa.JobObject.exe"), Path.Combine(executableFolder, "SolneZa.JobObject.exe"), True)
                    File.Copy(Path.Combine(Directory.GetCurrentDirectory(), "SolneZa.JobManagerInterface.dll"), Path.Combine(executableFolder, "SolneZa.JobManagerInterface.dll"), True)
                    File.Copy(Path.Combine(Directory.GetCurrentDirectory(), "SolneZa.JobObject.exe.config"), Path.Combine(executableFolder, "SolneZa.JobObject.exe.config"), True)
                End If

                ' Check if the job object manager is still running
                Dim pidFilePath As String = Path.Combine(executableFolder, "PID.txt")
                ' A PID file with non-numeric text is deleted. A numeric PID whose process is
                ' gone, or whose process cannot be read, leaves isRunning False through the
                ' swallowed exception.
                If File.Exists(pidFilePath) Then
                    LogManager.WriteDebug("Found the job object manager PID file.", LogType.Debug)
                    Dim pidText As String = Misc.FileSystem.ReadAllText(pidFilePath)

                    If IsNumeric(pidText) Then
                        Dim jobPid As Integer = CInt(pidText)
                        Try
                            Using jobProcess As Process = Process.GetProcessById(jobPid)
                                ' The PID alone is not enough, since it may now belong to
                                ' another program. Only a process whose main module is
                                ' SolneZa.JobObject.exe counts as running, and a process that
                                ' cannot be opened leaves isRunning False.
                                If jobProcess.MainModule.FileName.EndsWith("SolneZa.JobObject.exe", StringComparison.InvariantCultureIgnoreCase) Then
                                    isRunning = True
                                Else
                                    isRunning = False
                                End If
                            End Using
                        Catch
                            ' ignored
                        End Try
                    Else
                        LogManager.WriteDebug("The job object manager PID file is invalid. Deleting it.", LogType.Debug)
                        File.Delete(pidFilePath)
                        isRunning = False
                    End If
                End If

                If isRunning Then
                    LogManager.WriteDebug("The job object manager is running. Connecting to it.", LogType.Debug)
                    ' The URI is built before the test so the tester thread can use it. If the
                    ' test fails, the manager is restarted and the URI is rebuilt at the end from
                    ' the new Port.txt.
                    _jobObjectRemotingUri = String.Format("tcp://127.0.0.1:{0}/JobManager", Misc.FileSystem.ReadAllText(portFilePath))

                    ' The connection attempt runs on a separate thread so the wait can be bounded.
                    ' The loop polls every 50 ms, gives up after 5 seconds and then aborts the
                    ' thread.
                    Dim tester As New JobManagerConnectionTester
                    Dim testThread As New Thread(AddressOf tester.TryConnect)
                    testThread.Start(New Object() {_jobObjectRemotingUri})

                    Dim connectWatch As New Stopwatch
                    connectWatch.Start()

                    Do
                        Thread.Sleep(50)
                    Loop Until tester.Connected Or connectWatch.Elapsed.TotalSeconds > 5

                    connectWatch.Stop()

                    If tester.Connected Then
                        LogManager.WriteDebug("Connected to the job object manager.", LogType.Debug)
                    Else
                        isRunning = False
                        testThread.Abort()
                    End If
                Else
                    LogManager.WriteDebug("The job object manager is not running. Starting it.", LogType.Debug)
                End If

                If Not isRunning Then
                    ' Port.txt is removed first, so that its reappearance shows the newly started
                    ' manager is ready.
                    If File.Exists(portFilePath) Then
                        File.Delete(portFilePath)
                    End If

                    Try
                        File.Copy(Path.Combine(Directory.GetCurrentDirectory(), "SolneZa.JobObject.exe"), Path.Combine(executableFolder, "SolneZa.JobObject.exe"), True)
                        File.Copy(Path.Combine(Directory.GetCurrentDirectory(), "SolneZa.JobManagerInterface.dll"), Path.Combine(executableFolder, "SolneZa.JobManagerInterface.dll"), True)
                        File.Copy(Path.Combine(Directory.GetCurrentDirectory(), "SolneZa.JobObject.exe.config"), Path.Combine(executableFolder, "SolneZa.JobObject.exe.config"), True)
                    Catch ex As Exception
                        LogManager.WriteError(ex)
                    End Try

                    ' Start the job object manager
                    Dim newRemoteFunc As Action = Sub()
                                                      Dim u As New Process
                                                      Try
                                                          u.StartInfo.FileName = Path.Combine(executableFolder, "SolneZa.JobObject.exe")
                                                          u.StartInfo.Arguments = "trycache"
                                                          u.StartInfo.WorkingDirectory = executableFolder

                                                          If Not Utility.IsDebugEnabled() Then
                                                              u.StartInfo.CreateNoWindow = True
                                                              u.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                                                          End If

                                                          u.Start()
                                                      Finally
                                                          u.Dispose()
                                                      End Try
                                                  End Sub

                    Task.Run(newRemoteFunc)

                    Dim startWatch As New Stopwatch
                    startWatch.Start()

                    ' Example: if Port.txt appears after 1.2 seconds, the loop exits on about the
                    ' 24th poll. If it never appears, the loop stops after 30 seconds and the
                    ' check below throws.
                    Do
                        Thread.Sleep(50)

                        Dim portExists As Boolean = File.Exists(portFilePath)
                        If (portExists Or startWatch.Elapsed.TotalSeconds > 30) Then
                            Exit Do
                        End If
                    Loop

                    startWatch.Stop()
                    If Not File.Exists(portFilePath) Then
                        Throw New Exception("Job object manager could not start. Was unable to create PID file.")
                    End If
                End If
            End SyncLock

            ' Built from the port text after the lock is released, so both the running case and
            ' the freshly started case end with a localhost tcp URI that ends in /JobManager.
            _jobObjectRemotingUri = String.Format("tcp://127.0.0.1:{0}/JobManager", Misc.FileSystem.ReadAllText(portFilePath))
        End If
    End Sub

    ''' <summary>
    ''' Sends per-process memory and CPU limits for this service to the job object manager;
    ''' clustered hosts skip it. The number of allowed processors is the count of set bits in the
    ''' affinity mask. A mask of zero or a negative mask counts every CPU.
    ''' </summary>
    Public Overrides Sub UpdateServiceLimits()
        If (Not ControllerManager.IsClustered) Then
            Dim affinity As Long = Me.Affinity.ToInt64()
            Dim cpuCount As Integer = Misc.Server.GetProcessorCount()

            Dim newProcessors As Integer = 0
            If (affinity > 0) Then
                Dim i As Long = 1

                ' Counts bits by doubling. For affinity 10 (binary 1010) the loop tests 1, 2, 4
                ' and 8, finds 2 and 8 set and stops at 16, giving newProcessors = 2.
                Do While i <= affinity
                    If Misc.Flags.ContainsFlag(affinity, i) Then
                        newProcessors += 1
                    End If

                    i *= 2
                Loop
            Else
                newProcessors = cpuCount
            End If

            LogManager.WriteDebug(String.Format("Updating service {0} with {1} of {2} total processors available.", Me.ServiceId, cpuCount, newProcessors), LogType.Debug)
            EnsureJobApplication()
            Dim jobObjectManager As JobManager = CType(Activator.GetObject(GetType(MarshalByRefObject), _jobObjectRemotingUri), JobManager)

            If (jobObjectManager IsNot Nothing AndAlso Me._process IsNot Nothing) Then
                Try
                    ' Limits are sent only when CreateServiceJob succeeds. Both process caches are
                    ' marked stale so the PID list below includes processes spawned since the last
                    ' walk.
                    If (jobObjectManager.CreateServiceJob(Me.ServiceId)) Then
                        _processChildrenCacheDate = New DateTime(1900, 1, 1)
                        Me._processesCacheDate = New DateTime(1900, 1, 1)

                        Dim memoryLimit As ULong = CULng(Me.ServiceConfig.GetValue("MaximumMemory", 0))
                        Dim procMemLimit As ULong = CULng(Me.ServiceConfig.GetValue("ProcessMemoryLimit", 0))
                        Dim cpuLimit As Integer = CInt(Me.ServiceConfig.GetValue("MaximumCpu", 0))

                        ' MaximumCpu is a share of the whole machine, scaled down to the allowed
                        ' processors. With 8 CPUs, 2 allowed and MaximumCpu 80, the result is
                        ' (100/8 × 2 × 80) / 100 = 20. Math.Round uses banker's rounding, so 12.5
                        ' becomes 12. A limit of 0 passes through unchanged.
                        If (cpuLimit > 0 And newProcessors > 0 And newProcessors < cpuCount) Then
                            cpuLimit = CInt(Math.Round((((100 / cpuCount) * newProcessors) * cpuLimit) / 100, 0))
                        End If

                        ' When the service has no MaximumMemory of its own, a member of a virtual
                        ' server takes MaxMemoryUsage from the virtual server file. If that file
                        ' is missing, the limit stays 0.
                        If (memoryLimit = 0 And Me.VirtualServer > 0) Then
                            Dim filePath As String = String.Format("Data\XML\{0}", String.Format("VirtualServer.{0}.xml", Me.VirtualServer))

                            If (File.Exists(filePath)) Then
                                Dim reader As New XmlField
                                reader.LoadFromFile(filePath)
                                memoryLimit = CULng(reader.GetValue("MaxMemoryUsage"))
                            End If
                        End If

                        ' GetAllProcesses(False) always rebuilds the list, so every current
                        ' descendant gets the same limits.
                        For Each pid As Integer In Me.GetAllProcesses(False)
                            jobObjectManager.SetServiceLimits(Me.ServiceId, pid, memoryLimit, procMemLimit, cpuLimit)
                        Next
                    End If
                Catch rEx As RemotingException
                    LogManager.WriteError(New Exception("Error connecting to job manager service.", rEx))
                Catch ex As Exception
                    LogManager.WriteError(ex)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' This method does not check VirtualServer, so a standalone service sends its id with job 0.
    ''' Stop calls it from its Finally whenever the final status is Stopped.
    ''' </summary>
    Public Sub RemoveServiceIdFromJob()
        If (Not ControllerManager.IsClustered) Then
            EnsureJobApplication()

            Dim jobManager As JobManager = CType(Activator.GetObject(GetType(MarshalByRefObject), _jobObjectRemotingUri), JobManager)
            jobManager.RemoveServiceId(Me.VirtualServer, Me.ServiceId)
        End If
    End Sub

    ''' <summary>
    ''' Puts the running process and all its descendants into the virtual server's job object.
    ''' Standalone processes, clustered hosts and processes that have already exited are left alone.
    ''' Any failure is logged and starts StopThread, so a member that could not be placed in the job
    ''' is stopped about 5 seconds later.
    ''' </summary>
    Private Sub UpdateProcessJobObject()
        If (Me._process Is Nothing) Then
            Return
        End If

        If (Me.VirtualServer = 0) Then
            Return
        End If

        If (ControllerManager.IsClustered) Then
            Return
        End If

        ' If the process has already exited, ignore it
        If (Me._process.HasExited) Then
            Return
        End If

        Try
            EnsureJobApplication()

            ' Second check
            If (Me._process Is Nothing OrElse Me._process.HasExited) Then
                Return
            End If

            Dim jobObjectManager As JobManager = CType(Activator.GetObject(GetType(MarshalByRefObject), _jobObjectRemotingUri), JobManager)

            If (jobObjectManager Is Nothing) Then
                Throw New Exception("Error connecting to job manager.")
            End If

            If (jobObjectManager.CreateJob(Me.VirtualServer)) Then
                Dim affinity As IntPtr = Me.Affinity

                ' Set the memory and cpu allocation for the current virtual server
                Try
                    jobObjectManager.SetJobLimits(Me.VirtualServer, Me._virtualServerMemory, affinity)
                Catch
                    ' ignored
                End Try

                ' Assign the current service id to the job
                jobObjectManager.AssignServiceId(Me.VirtualServer, Me.ServiceId)

                ' Reload all processes and then assign them to the job.
                _processChildrenCacheDate = New DateTime(1900, 1, 1)
                Me._processesCacheDate = New DateTime(1900, 1, 1)

                For Each pid As Integer In Me.GetAllProcesses(False)
                    jobObjectManager.AssignProcess(Me.VirtualServer, pid)
                Next
            Else
                Throw New Exception(String.Format("Error creating job object for virtual server with Id: {0}", Me.VirtualServer))
            End If
        Catch ex As Exception
            LogManager.WriteError(New Exception("Error creating a job object for the service process.", ex))

            Dim t2 As New Thread(AddressOf Me.StopThread)
            t2.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Waits 5 seconds, stops the service, then calls KillEmptyLaunchers for the service's
    ''' ProcessStarter account. Any error is swallowed.
    ''' </summary>
    Private Sub StopThread()
        Try
            Thread.Sleep(5000)
            Me.Stop()

            ServiceManager.KillEmptyLaunchers(Me.ProcessStarter)
        Catch
            ' ignored
        End Try
    End Sub

    Private Sub _process_ErrorDataReceived(sender As Object, e As DataReceivedEventArgs) Handles _process.ErrorDataReceived
        Console.WriteLine("[PROCESS-ERR]: " & e.Data)
    End Sub

    ''' <summary>
    ''' Runs on a pool thread when the attached process ends, after waiting StopDelay seconds.
    ''' Nothing happens if the status is already Stopped. During a Stop, with the status Stopping,
    ''' the exit is a normal stop: the status becomes Stopped, ProcessStopped is raised and the
    ''' stored PID, handle and module are cleared. Any other status counts as a crash. With auto
    ''' restart enabled, a RecoverThread starts unless one is still alive. With it disabled, port
    ''' maps are removed and ProcessCrashed is raised.
    ''' </summary>
    Private Sub _process_Exited(sender As Object, e As EventArgs) Handles _process.Exited
        If Me.StopDelay > 0 Then
            Thread.Sleep(Me.StopDelay * 1000)
        End If

        If (Me._status <> ServiceStatus.Stopped) Then
            If (Me._status = ServiceStatus.Stopping) Then
                Me._status = ServiceStatus.Stopped
                Me.RaiseProcessStopped(Me, e)
                Me.WritePID(0)
                Me.WriteHandle(IntPtr.Zero)
                Me.WriteMainModule(Nothing)
            ElseIf (Me._disableAutoRestart = False) Then
                If (Me._autoRestartThread Is Nothing OrElse Not Me._autoRestartThread.IsAlive) Then
                    ' Create the new restart thread.
                    Me._autoRestartThread = New Thread(AddressOf Me.RecoverThread)
                    ' A background thread, so a pending restart does not keep the host process
                    ' alive at shutdown.
                    Me._autoRestartThread.IsBackground = True
                    Me._autoRestartThread.Start()
                End If
            Else
                MyBase.DeletePortMaps()

                Me.RaiseProcessCrashed(Me, e)
                Me.WritePID(0)
                Me.WriteHandle(IntPtr.Zero)
                Me.WriteMainModule(Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles one unexpected exit. If RecoverProcess finds a matching process again, nothing else
    ''' happens. Otherwise the crash is announced and counted in the restart window. A restart
    ''' through PrivateStartProcessInternal follows after a 10-second pause, but only while the
    ''' budget lasts and the status still says Running.
    ''' </summary>
    Private Sub RecoverThread()
        Try
            ' Check if the service can be recovered.
            If (Me.RecoverProcess().ProcessId > 0) Then
                Return
            End If

            ' Clear pid and main module handle
            Me.WritePID(0)
            Me.WriteHandle(IntPtr.Zero)
            Me.WriteMainModule(Nothing)

            ' The process was not found, trigger the crash event
            Me.RaiseProcessCrashed(Me, New EventArgs)

            ' Window example with the defaults: crashes at 0 s, 40 s, 90 s, 150 s, 200 s and 250 s
            ' give counts 1 to 6. The sixth count exceeds 5, so no restart happens. A crash at 310
            ' s comes 310 seconds after the first, so the window starts over with count 1 and a
            ' restart follows. Both timestamps are in UTC.
            Me._restartsAfterExit += 1

            If Me._restartsAfterExit = 1 Then
                Me._firstRestart = Now.ToUniversalTime()
            ElseIf DateDiff(DateInterval.Second, Me._firstRestart, Now.ToUniversalTime()) >= Me._maxRestartTime Then
                ' Reset restart count and first restart time.
                Me._firstRestart = Now.ToUniversalTime()
                Me._restartsAfterExit = 1
            End If

            If (Me._restartsAfterExit <= Me._maxRestartsAfterExit) Then
                ' Only a Running status leads to a restart, so a concurrent Stop, which sets
                ' Stopping, suppresses it. Setting Stopped first lets the start pass its
                ' Starting/Stopping guard.
                If (Me._status = ServiceStatus.Running) Then
                    Me._status = ServiceStatus.Stopped

                    LogManager.WriteDebug(String.Format("Recovery: The service `{0}` had crashed, the crash restart `{1}` will begin now.", Me.ServiceId, Me._restartsAfterExit), LogType.Debug)

                    ServiceManagerProxy.TicketCreate(Me.ServiceId, "Automatic Crash Restart", String.Format("The system attempted to automatically recover the server due to a crash but did not succeed. The system will automatically attempt to restart the server again. If the server continues to crash, the system will no longer attempt to restart it."), String.Empty, String.Empty)

                    ' Sleep 10 seconds to give extra time for everything to close out
                    Thread.Sleep(10000)

                    ' Attempt to start again
                    Me.PrivateStartProcessInternal()
                End If
            Else
                LogManager.WriteDebug(String.Format("Recovery: The service `{0}` had crashed `{1}` time and will not be restarted as it has exceeded the restart limit.", Me.ServiceId, Me._maxRestartsAfterExit), LogType.Debug)
            End If

            MyBase.DeletePortMaps()
        Catch
            ' ignored
        End Try
    End Sub

    Private Sub _process_OutputDataReceived(sender As Object, e As DataReceivedEventArgs) Handles _process.OutputDataReceived
        Console.WriteLine("[PROCESS-OUT]: " & e.Data)
    End Sub

    ''' <summary>
    ''' Treats a missing Process, a zero Id, or a Process whose Id cannot be read as exited.
    ''' </summary>
    Public Overrides Function HasExited() As Boolean
        If (Me._process Is Nothing) Then
            Return True
        End If

        Try
            If (Me._process.Id = 0) Then
                Return True
            End If
        Catch ex As InvalidOperationException
            Return True
        End Try

        Return Me._process.HasExited
    End Function

    ''' <summary>
    ''' Removes the service from its virtual server's job. Standalone services and clustered hosts
    ''' skip the call.
    ''' </summary>
    Private Sub RemoveFromJobObject()
        If (Me.VirtualServer <> 0) Then
            If (Not ControllerManager.IsClustered) Then
                EnsureJobApplication()

                Dim jobManager As JobManager = CType(Activator.GetObject(GetType(MarshalByRefObject), _jobObjectRemotingUri), JobManager)
                jobManager.RemoveServiceId(Me.VirtualServer, Me.ServiceId)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stops the service with escalating methods and returns True once no live process is left. The
    ''' ManualOverrideService marker from Start is removed and the restart budget is reset. With a
    ''' live process, the status becomes Stopping so the Exited handler treats the exit as a normal
    ''' stop, and the BeforeStop scripts run. Then come console-command injection, the launcher's
    ''' #STOP SIGNAL#, closing the main window and finally killing the tree. A successful stop
    ''' removes port maps and job membership.
    ''' </summary>
    Public Overrides Function [Stop]() As Boolean
        If (File.Exists(String.Format("ManualOverrideService-{0}", Me.ServiceId))) Then
            File.Delete(String.Format("ManualOverrideService-{0}", Me.ServiceId))
        End If

        Dim didRestartProcess As Boolean = False

        Try
            Me._processesCacheDate = New DateTime(1900, 1, 1)
            Me._processesCache = Nothing

            Me._restartsAfterExit = 0
            Me._firstRestart = New DateTime(1900, 1, 1)

            If (Me._process IsNot Nothing AndAlso Not Me._process.HasExited) Then
                Me._status = ServiceStatus.Stopping
                Dim pid As Integer = Me.ReadPID()

                ' didRestartProcess is True only while the BeforeStop scripts run. An exception
                ' there sets the status back to Running and is rethrown, and the process is left
                ' untouched.
                didRestartProcess = True

                Dim tokenName As String = String.Empty
                If (Me._userConfig IsNot Nothing) Then
                    tokenName = CStr(Me._userConfig.GetValue("AsUser1"))
                    If File.Exists(String.Format("Tokens\{0}.xml", tokenName)) Then
                        Dim config As New XmlField
                        config.LoadFromFile(String.Format("Tokens\{0}.xml", tokenName))

                        Dim tokenPass As String = Encryption.DecryptString128Bit(CStr(config.GetValue("Pass")))
                    ElseIf Not String.IsNullOrEmpty(CStr(Me._userConfig.GetValue("AsUser1Password"))) Then
                        Dim tokenPass As String = Encryption.DecryptString128Bit(CStr(Me._userConfig.GetValue("AsUser1Password")))
                    End If
                End If

                Dim launcher As ServiceLauncher = ServiceManager.GetServiceLauncherProxy(Me, tokenName, Me.ServiceId, False)
                Me.ServiceConfig("ProcessStarter") = tokenName
                Me.ExecuteScripts(pid, ServiceManagerEvent.BeforeStop, launcher)

                didRestartProcess = False

                ' Try to stop the server with console commands
                Dim stopByMenuInjection As Boolean = (Me.InteractWithDesktop And Not String.IsNullOrEmpty(CStr(Me.ServiceConfig("StopByConsoleCommand"))))

                If stopByMenuInjection Then
                    Try
                        LogManager.WriteDebug("Stopping: Attempting to stop `{0}` by CTRL+C injection.", Me.ServiceId)
                        Dim ctrlCInjectionThread As New Thread(AddressOf Me.StopWithConsoleCommands)
                        ctrlCInjectionThread.IsBackground = True
                        ctrlCInjectionThread.Start()

                        Dim delaySettings As Integer = CInt(Me.ServiceConfig("StopByConsoleCommandDelay"))

                        If (delaySettings = 0) Then
                            delaySettings = 1
                        End If

                        If Me._process.WaitForExit(delaySettings * 1000) Then
                            LogManager.WriteDebug("Stopping: Succeeded stopping `{0}` by CTRL+C injection.", Me.ServiceId)

                            Me._status = ServiceStatus.Stopped
                            ' From here the service has no attached process, so GetStatus reports
                            ' Stopped from _status.
                            Me._process = Nothing

                            ' The pause after stopping is StopDelay seconds, or one second less
                            ' for interactive services with a nonzero delay. StopDelay 5 gives 4 s
                            ' when InteractWithDesktop is set and 5 s otherwise.
                            Thread.Sleep(CInt(IIf((Me.StopDelay = 0 Or Me.InteractWithDesktop = False), Me.StopDelay, (Me.StopDelay - 1))) * 1000)

                            Me.DeletePortMaps()
                            Me.RemoveFromJobObject()
                            Me.RemoveJobProcesses()
                            Me.ServiceConfig("ProcessStarter") = tokenName
                            Me.ExecuteScripts(pid, ServiceManagerEvent.AfterStop, launcher)

                            Return True
                        Else
                            Try
                                ctrlCInjectionThread.Abort()
                            Catch
                                ' ignored
                            End Try

                            LogManager.WriteDebug("Stopping: CTRL+C injection failed to stop `{0}`. Trying alternate methods.", Me.ServiceId)
                        End If
                    Catch
                        ' ignored.
                    End Try
                End If

                ' Interactive services also get the launcher's stop command and 1.5 seconds to
                ' exit. The result only affects logging, because the following steps check
                ' HasExited themselves.
                If (Me.InteractWithDesktop) Then
                    LogManager.WriteDebug("Stopping: Sending Stop signal to `{0}`.", Me.ServiceId)

                    Try
                        launcher.WriteCommand(Me.ServiceId, "#STOP SIGNAL#")
                    Catch ex As Exception
                        LogManager.WriteError(ex)
                    End Try

                    If Me._process.WaitForExit(1500) Then
                        LogManager.WriteDebug("Stopping: Succeeded stopping `{0}` by #STOP# signal.", Me.ServiceId)
                    Else
                        LogManager.WriteDebug("Stopping: Failed stopping `{0}` by #STOP# signal.", Me.ServiceId)
                    End If
                End If

                ' CloseMainWindow sends a close message to the main window, and the process gets
                ' 20 seconds to exit before the harsher steps.
                If Me._process IsNot Nothing AndAlso Me._process.MainWindowHandle <> IntPtr.Zero AndAlso Not Me._process.HasExited Then
                    LogManager.WriteDebug("Stopping: Attempting to stop `{0}` by closing main window.", Me.ServiceId)

                    If Me._process.CloseMainWindow Then
                        If Me._process.WaitForExit(20000) Then
                            LogManager.WriteDebug("Stopping: Succeeded stopping `{0}` by closing main window.", Me.ServiceId)

                            Me._status = ServiceStatus.Stopped

                            Thread.Sleep(CInt(IIf((Me.StopDelay = 0 Or Me.InteractWithDesktop = False), Me.StopDelay, (Me.StopDelay - 1))) * 1000)

                            Me.DeletePortMaps()
                            Me.RemoveFromJobObject()
                            Me.RemoveJobProcesses()
                            Me.ExecuteScripts(pid, ServiceManagerEvent.AfterStop, launcher)

                            Return True
                        Else
                            LogManager.WriteDebug("Stopping: Closing main window of `{0}` did not succeed after 20 seconds.", Me.ServiceId)
                        End If
                    Else
                        LogManager.WriteDebug("Stopping: Failed to close main window of `{0}`.", Me.ServiceId)
                    End If
                End If

                ' KillProcessTree is called whatever the earlier steps achieved. If the main
                ' process is still alive after it, Kill ends it and WaitForExit waits without a
                ' timeout.
                Me.KillProcessTree()

                If Me._process IsNot Nothing AndAlso Not Me._process.HasExited Then
                    LogManager.WriteDebug("Stopping: Killing `{0}`.", Me.ServiceId)

                    Me._process.Kill()
                    Me._process.WaitForExit()

                    LogManager.WriteDebug("Stopping: Successfully killed `{0}`.", Me.ServiceId)
                End If

                Thread.Sleep(CInt(IIf((Me.StopDelay = 0 Or Me.InteractWithDesktop = False), Me.StopDelay, (Me.StopDelay - 1))) * 1000)

                ' A process that survives every step keeps the status Running, and the call
                ' returns False.
                If Me._process IsNot Nothing AndAlso Not Me._process.HasExited Then
                    Me._status = ServiceStatus.Running
                    Return False
                Else
                    Me._status = ServiceStatus.Stopped

                    Me.DeletePortMaps()
                    Me.RemoveFromJobObject()
                    Me.RemoveJobProcesses()
                    Me.ExecuteScripts(pid, ServiceManagerEvent.AfterStop, launcher)

                    Return True
                End If
            Else
                ' Without a live process, the service is marked Stopped at once and no stop
                ' scripts run.
                Me._status = ServiceStatus.Stopped
                Me._process = Nothing

                Me.DeletePortMaps()
                Me.RemoveFromJobObject()
                Me.RemoveJobProcesses()
                Return True
            End If
        Catch ex As Exception
            ' Other failures leave StartError, or Running if the process is still alive. The
            ' Finally removes the service from the job whenever GetStatus ends up reporting
            ' Stopped, including after the early returns.
            LogManager.WriteError(ex)

            If didRestartProcess Then
                Me._status = ServiceStatus.Running
                Throw ex
            Else
                Me._status = ServiceStatus.StartError

                If Me._process IsNot Nothing AndAlso Not Me._process.HasExited Then
                    Me._status = ServiceStatus.Running
                End If
            End If
        Finally
            If Me.GetStatus().ServiceStatus = ServiceStatus.Stopped Then
                Me.RemoveServiceIdFromJob()
            End If
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Shows the main window. On success it runs WMITrayFix.exe from the current directory with
    ''' -pid:{PID}, gives that helper one second and then kills it if it is still running. Every
    ''' error is swallowed.
    ''' </summary>
    Private Sub PrivateShowMainWindowAfterStart()
        Dim success As Boolean = False

        Try
            success = Me.ShowMainWindow()
        Catch
            ' Ignore any exceptions, just continue on.
        End Try

        Try
            If success And Me._process IsNot Nothing Then
                LogManager.WriteDebug("HideMainWindow: Creating SW_HIDE process for `{0}`.", Me.ServiceId)
                Dim mwProcess As New Process()

                Try
                    mwProcess.StartInfo.WorkingDirectory = Directory.GetCurrentDirectory()
                    mwProcess.StartInfo.FileName = "WMITrayFix.exe"
                    mwProcess.StartInfo.Arguments = String.Format("-pid:{0}", Me._process.Id)
                    mwProcess.Start()

                    mwProcess.WaitForExit(1000)

                    If Not mwProcess.HasExited Then
                        mwProcess.Kill()
                    End If
                Finally
                    mwProcess.Dispose()
                End Try
            End If

        Catch
            ' Ignore error -- not much that can be done :(
        End Try
    End Sub

    ''' <summary>
    ''' On Windows major version 6 or higher, taskkill /t /f ends the process and its descendants.
    ''' It runs through the command interpreter named in ComSpec, or cmd.exe when that is unset, and
    ''' is awaited without a timeout. Older systems use the WMI-based walk in EndChildrenProcesses.
    ''' </summary>
    Protected Overrides Sub KillProcessTree()
        If (Me._process Is Nothing OrElse Me._process.Id <= 0) Then
            Return
        End If

        If (Environment.OSVersion.Platform = PlatformID.Win32NT And Environment.OSVersion.Version.Major >= 6) Then
            ' Use taskkill
            Dim endTask As New Process()

            Try
                endTask.StartInfo.FileName = Environment.GetEnvironmentVariable("ComSpec")

                If (String.IsNullOrEmpty(endTask.StartInfo.FileName)) Then
                    endTask.StartInfo.FileName = "cmd.exe"
                End If

                endTask.StartInfo.Arguments = String.Format("/C taskkill /PID {0} /t /f", Me._process.Id)
                endTask.StartInfo.UseShellExecute = False
                endTask.Start()
                endTask.WaitForExit()
            Finally
                endTask.Dispose()
            End Try
        Else
            ' fallback code for older servers
            Me.EndChildrenProcesses(Me._process.Id)
        End If
    End Sub

    ''' <summary>
    ''' Kills the descendants of pid depth first, found through the WMI ParentProcessID; pid itself
    ''' is not killed. Each child's own children are ended before the child. Children whose
    ''' executable path contains bash.exe are skipped along with their subtrees. Processes started
    ''' before the target are also skipped, because a parent PID can point to a newer process that
    ''' reused the number.
    ''' </summary>
    Private Sub EndChildrenProcesses(pid As Integer)
        If (pid > 0) Then
            Try
                Using query As New ManagementObjectSearcher(String.Format("SELECT * FROM Win32_Process Where ParentProcessID={0}", pid))
                    Using item As ManagementObjectCollection = query.Get()
                        Using targetProcess As Process = Process.GetProcessById(pid)
                            For Each childObject In item
                                Using childProcess As ManagementObject = CType(childObject, ManagementObject)
                                    Dim processPID As Integer = Integer.Parse(childProcess("ProcessID").ToString().Trim())

                                    Try
                                        Using proc As Process = Process.GetProcessById(processPID)
                                            Dim main As String = proc.MainModule.FileName

                                            ' prevent killing bash processes because they could be
                                            ' other scripts that are supposed to run the game server.
                                            If main.IndexOf("bash.exe") = -1 AndAlso proc.StartTime >= targetProcess.StartTime Then
                                                Me.EndChildrenProcesses(processPID)
                                                proc.Kill()
                                            End If
                                        End Using
                                    Catch
                                        ' not vital
                                    End Try
                                End Using
                            Next
                        End Using
                    End Using
                End Using
            Catch
                ' ignored
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds the status snapshot reported for the service. A StandbyAdmin service is reported as
    ''' Disabled. Without an attached process, a Running status is reported as StartError; no stored
    ''' error and no StartError status give Stopped; anything else gives StartError. An exited
    ''' process reports _status with zero usage. A live process reports its start time, PID and
    ''' usage, adjusted below.
    ''' </summary>
    Public Overrides Function GetStatus() As ServiceStatusInfo
        Me.ReloadConfigIfChanged()

        If Me.Startup = ServiceStartup.StandbyAdmin Then
            Return New ServiceStatusInfo(Me.ServiceId, New DateTime(1900, 1, 1), ServiceStatus.Disabled, 0, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, 0.0, 0, 0.0)
        End If

        Try
            If (Me._process Is Nothing) Then
                If (Me._status = ServiceStatus.Running) Then
                    Return New ServiceStatusInfo(Me.ServiceId, New DateTime(1900, 1, 1), ServiceStatus.StartError, 0, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, 0.0, 0, 0.0)
                ElseIf (Me._startError Is Nothing And Me._status <> ServiceStatus.StartError) Then
                    Return New ServiceStatusInfo(Me.ServiceId, New DateTime(1900, 1, 1), ServiceStatus.Stopped, 0, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, 0.0, 0, 0.0)
                Else
                    Return New ServiceStatusInfo(Me.ServiceId, New DateTime(1900, 1, 1), ServiceStatus.StartError, 0, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, 0.0, 0, 0.0)
                End If
            ElseIf (Me._process.HasExited) Then
                Return New ServiceStatusInfo(Me.ServiceId, New DateTime(1900, 1, 1), Me._status, 0, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, 0.0, 0, 0.0)
            ElseIf (Me._process.Id = 0) Then
                Return New ServiceStatusInfo(Me.ServiceId, New DateTime(1900, 1, 1), ServiceStatus.Stopped, 0, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, 0.0, 0, 0.0)
            Else
                Dim startDate As DateTime = Me._process.StartTime.ToUniversalTime()
                Dim statusInfo As New ServiceStatusInfo(Me.ServiceId, startDate, Me._status, Me._process.Id, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, Me._currentCpu, Me._currentMemory, Me._currentMemoryPercentage)
                Dim currentProcessors As Integer
                Dim currentProcessor As Long
                Dim tAffinity As Long
                Dim affinityByThread As Boolean = (Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("TcManagerSetCpuAffinityByThread")) AndAlso Environment.GetEnvironmentVariable("TcManagerSetCpuAffinityByThread").ToLower() = "true")

                ' For members of a virtual server, the memory percentage is taken against the
                ' virtual server's memory. CPU is rescaled from the whole machine to the allowed
                ' processors and capped at 100. With 8 CPUs, affinity 3 (two CPUs) and 20%, the
                ' result is 20 × 8 / 2 = 80.
                If Me.VirtualServer > 0 Then
                    If Me._virtualServerMemory > 0UL Then
                        statusInfo.MemoryPercentageLastSecond = Math.Round(CDbl(statusInfo.MemoryLastSecond) / CDbl(Me._virtualServerMemory) * 100.0, 2)
                    End If

                    tAffinity = Me.Affinity.ToInt64()

                    If tAffinity > 0 Then
                        currentProcessors = 0
                        currentProcessor = 1

                        Do While currentProcessor <= tAffinity
                            If Misc.Flags.ContainsFlag(tAffinity, currentProcessor) Then
                                currentProcessors += 1
                            End If

                            currentProcessor *= 2
                        Loop

                        If currentProcessors > 0 Then
                            statusInfo.CpuLastSecond = Math.Round((statusInfo.CpuLastSecond * Misc.Server.GetProcessorCount()) / currentProcessors, 2)

                            If statusInfo.CpuLastSecond > 100.0 Then
                                statusInfo.CpuLastSecond = 100.0
                            End If
                        End If
                    End If
                ElseIf affinityByThread Then
                    statusInfo.CpuLastSecond = Math.Round(statusInfo.CpuLastSecond * Misc.Server.GetProcessorCount(), 2)
                End If

                ' A NaN or infinite value from the division is reported as 0.
                If Double.IsInfinity(statusInfo.MemoryLastSecond) Or Double.IsNaN(statusInfo.MemoryLastSecond) Then
                    statusInfo.MemoryLastSecond = 0
                End If

                If Double.IsInfinity(statusInfo.CpuLastSecond) Or Double.IsNaN(statusInfo.CpuLastSecond) Then
                    statusInfo.CpuLastSecond = 0
                End If

                Return statusInfo
            End If
        Catch ex As InvalidOperationException
            ' InvalidOperationException, for example from reading StartTime after the process has
            ' ended, falls back to a zero-usage snapshot with the current status.
            Return New ServiceStatusInfo(Me.ServiceId, New DateTime(1900, 1, 1), Me._status, 0, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, 0.0, 0, 0.0)
        End Try
    End Function

    ''' <summary>
    ''' Reloads the base config, then reads the user config again or clears it. It also refreshes
    ''' the virtual server's affinity, NUMA node and memory; when the virtual server file is
    ''' missing, the previous values are kept.
    ''' </summary>
    Public Overrides Sub ReloadConfig()
        MyBase.ReloadConfig()
        Dim userConfigInfo As New FileInfo(Me._userConfigPath)

        If userConfigInfo.Exists Then
            Me._userConfig = New XmlField
            Me._userConfig.LoadFromFile(userConfigInfo.FullName)
        Else
            Me._userConfig = Nothing
        End If

        If Me.VirtualServer > 0 Then
            Dim d_reader As New XmlField
            Dim jobAffinityFile As String = String.Format("Data\XML\{0}", String.Format("VirtualServer.{0}.xml", Me.VirtualServer))

            If File.Exists(jobAffinityFile) Then
                d_reader.LoadFromFile(jobAffinityFile)
                Me._virtualServerAffinity = New IntPtr(CLng(d_reader.GetValue("JobAffinity")))
                Me._virtualServerNumaNode = CInt(d_reader.GetValue("NumaNode", -1))
                Me._virtualServerMemory = CULng(d_reader.GetValue("MaxMemoryUsage"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks for a running instance of the service and adopts it, in three steps. It tries the PID
    ''' from the PID file, then a WMI search of command lines containing ExecutableFile, then
    ''' processes named after the executable whose full path matches. The first two candidates must
    ''' pass a main-module check. An adopted process gets Running status, window hiding for
    ''' interactive services, its owner recorded and limits applied. Returns GetStatus, or a
    ''' zero-usage snapshot if anything throws.
    ''' </summary>
    Public Overrides Function RecoverProcess() As ServiceStatusInfo
        Try
            Me.ReloadConfig()

            Dim pid As Integer = Me.ReadPID()

            ' first, does the process from the PID file still exist?
            Dim foundProcess As Process = Nothing

            If pid > 0 Then
                Try
                    foundProcess = Process.GetProcessById(pid)
                Catch
                    foundProcess = Nothing
                End Try

                If foundProcess Is Nothing Then
                    pid = 0
                End If
            End If

            ' if we've failed to get the process, then try via WMI
            If pid <= 0 Then
                Try
                    ' The WQL LIKE pattern has its backslashes doubled for WQL string escaping, so
                    ' C:\srv\run.exe becomes %C:\\srv\\run.exe%. Each match rewrites PID.txt and
                    ' replaces the candidate, so with several matches the last one listed is
                    ' checked. The PID file is written before that check.
                    Using q As New ManagementObjectSearcher(String.Format("Select * from Win32_Process where commandline LIKE ""%{0}%""", Me.ServiceConfig.GetValue("ExecutableFile").ToString().Replace("\", "\\")))
                        Using item As ManagementObjectCollection = q.Get()
                            For Each p As ManagementObject In item
                                Using processObject As ManagementObject = p
                                    pid = Integer.Parse(p.GetPropertyValue("ProcessID").ToString())

                                    ' Write PID File
                                    Dim pidFile As String = Path.Combine(Me.ServicePath, "PID.txt")

                                    Using pidWriter As New StreamWriter(New FileStream(pidFile, FileMode.Create, FileAccess.Write, FileShare.ReadWrite))
                                        pidWriter.Write(pid)
                                        pidWriter.Close()
                                    End Using

                                    foundProcess = Process.GetProcessById(pid)
                                End Using
                            Next
                        End Using
                    End Using
                Catch
                    'ignore
                End Try
            End If

            ' Check that the process has the right executable before it is used
            Try
                If foundProcess IsNot Nothing Then

                    Dim pidIsGood As Boolean = False

                    ' With no stored main module, the path must equal ExecutableFile, except that
                    ' a cmd.exe process is accepted for one specific ExecutableFile name. With a
                    ' stored module, MainModuleMatchesFile makes the comparison.
                    If String.IsNullOrEmpty(Me.ReadMainModule()) Then
                        If foundProcess.MainModule.FileName.Equals(CStr(Me.ServiceConfig.GetValue("ExecutableFile")), StringComparison.OrdinalIgnoreCase) OrElse (foundProcess.MainModule.FileName.EndsWith("\cmd.exe", StringComparison.OrdinalIgnoreCase) And CStr(Me.ServiceConfig.GetValue("ExecutableFile")).EndsWith("\cs2brcon.exe", StringComparison.OrdinalIgnoreCase)) Then
                            pidIsGood = True
                        End If
                    ElseIf Me.MainModuleMatchesFile(foundProcess) Then
                        pidIsGood = True
                    End If

                    If pidIsGood Then
                        Me._process = foundProcess
                        Me._process.EnableRaisingEvents = True
                        Me._status = ServiceStatus.Running
                        Me._startError = Nothing

                        If Me.InteractWithDesktop Then
                            Me._mainWindowHandle = Me._process.MainWindowHandle
                            Me.HideMainWindow()
                        End If

                        Me.UpdateProcessStarter(Me._process.Id)

                        Me.SetThreadLimits()

                        Return Me.GetStatus()

                    End If
                End If

            Catch
                ' ignored
            End Try

            ' then check for other processes with the same executable
            For Each p As Process In Process.GetProcessesByName(Path.GetFileNameWithoutExtension(CStr(Me.ServiceConfig.GetValue("ExecutableFile"))))
                ' MainModule throws for processes this account cannot open. Such an exception
                ' leaves the loop and returns the zero-usage snapshot from the outer Catch.
                ' Non-matching Process objects are disposed.
                If p.MainModule.FileName.Equals(CStr(Me.ServiceConfig.GetValue("ExecutableFile")), StringComparison.OrdinalIgnoreCase) Then
                    Me._process = p
                    Me._process.EnableRaisingEvents = True
                    Me._status = ServiceStatus.Running
                    Me._startError = Nothing

                    If Me.InteractWithDesktop Then
                        Me._mainWindowHandle = Me._process.MainWindowHandle

                        ' Hide main window
                        Me.HideMainWindow()
                    End If

                    Me.WritePID(Me._process.Id)
                    Me.WriteMainModule(Me.GetModuleSaveInfo(Me._process))

                    If Me._process.MainWindowHandle <> IntPtr.Zero Then
                        Me.WriteHandle(Me._process.MainWindowHandle)
                    End If

                    Me.UpdateProcessStarter(Me._process.Id)
                    Me.SetThreadLimits()

                    Return Me.GetStatus()
                Else
                    p.Dispose()
                End If
            Next p

            Return Me.GetStatus()
        Catch
            Return New ServiceStatusInfo(Me.ServiceId, New DateTime(1900, 1, 1), Me._status, 0, Me.Owner, Me.FriendlyName, Me.Description, Me.InteractWithDesktop, 0.0, 0, 0.0)
        End Try
    End Function

    Private Sub UpdateProcessStarter(pid As Integer)
        Try
            Dim currentProcessStarter As String = System.Security.Principal.WindowsIdentity.GetCurrent().Name.Split(New Char() {"\"c})(1)

            Using wmiProcess As New ManagementObject(String.Format("Win32_Process.Handle='{0}'", pid))
                wmiProcess.Get()

                Dim rMethods As Object() = New Object(1) {}
                wmiProcess.InvokeMethod("GetOwner", rMethods)
                ' Get the owner name.
                _processStarter = CStr(rMethods(0))

                If _processStarter = "SYSTEM" Then
                    _processStarter = String.Empty
                End If

                If _processStarter = currentProcessStarter Then
                    _processStarter = String.Empty
                End If
            End Using
        Catch ex As Exception
            LogManager.Write(ex.ToString(), LogType.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the window at once and then once a second for 10 seconds, updating _mainWindowHandle
    ''' whenever a window is found. The loop ends early as soon as ShowMainWindow sets the cancel
    ''' flag.
    ''' </summary>
    Private Sub PrivateHideMainWindowAfterStart()
        Try
            If Not Me._cancelHideMainWindowAfterStart Then
                Me.HideMainWindow()
            End If

            For counter As Integer = 1 To 10
                Thread.Sleep(1000)

                If Me._process IsNot Nothing AndAlso Not Me._process.HasExited Then
                    ' Do we have a main window
                    If Me._process.MainWindowHandle <> IntPtr.Zero Then
                        Me._mainWindowHandle = Me._process.MainWindowHandle
                    End If

                    If Me._cancelHideMainWindowAfterStart = False Then
                        Me.HideMainWindow()
                    End If
                End If

                If Me._cancelHideMainWindowAfterStart Then
                    Exit For
                End If
            Next counter

        Catch
            ' Outer loop ignore.
        End Try
    End Sub

    ''' <summary>
    ''' Hiding is handed to the launcher that runs under the ProcessStarter account. No attached
    ''' process, no launcher, or an error all return False.
    ''' </summary>
    Public Overrides Function HideMainWindow() As Boolean
        Try
            If Me._process Is Nothing Then
                Return False
            End If

            Dim launcher As ServiceLauncher = ServiceManager.GetServiceLauncherProxy(Me, Me.ProcessStarter, Me.ServiceId, False)

            If launcher IsNot Nothing Then
                Return launcher.HideMainWindow(Me.ServiceId)
            End If
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Stops the Interactive Services Detection service, waiting up to 5 seconds, before asking the
    ''' launcher to show the window. The Finally starts that service again if it is stopped, and it
    ''' also runs after the Return. The cancel flag set here ends any pending hide loop.
    ''' </summary>
    Public Overrides Function ShowMainWindow() As Boolean
        If Me._process Is Nothing Then
            Return False
        End If

        Try
            ' If the interactive services detection service is running, stop it.
            If Environment.OSVersion.Version.Major >= 6 Then
                Dim service As New ServiceController("Interactive Services Detection")

                If service.Status = ServiceControllerStatus.Running Then
                    LogManager.WriteDebug("ShowMainWindow: Stopping Interactive Service Detection service for `{0}`.", Me.ServiceId)
                    service.Stop()
                    service.WaitForStatus(ServiceControllerStatus.Stopped, New TimeSpan(0, 0, 5))
                    LogManager.WriteDebug("ShowMainWindow: Stopped Interactive Service Detection service for `{0}`.", Me.ServiceId)
                End If
            End If

            Me._cancelHideMainWindowAfterStart = True
            LogManager.WriteDebug("ShowMainWindow: Showing main window of `{0}`.", Me.ServiceId)
            Dim result As Boolean = ServiceManager.GetServiceLauncherProxy(Me, Me.ProcessStarter, Me.ServiceId, True).ShowMainWindow(Me.ServiceId)
            LogManager.WriteDebug("ShowMainWindow: Returned {1} when showing main window of `{0}`.", Me.ServiceId, result)
            Return result
        Catch
            ' Ignore
        Finally
            Try
                ' If the interactive services detection service is not running, start it.
                If Environment.OSVersion.Version.Major >= 6 Then
                    Dim service As New ServiceController("Interactive Services Detection")

                    If service.Status = ServiceControllerStatus.Stopped Then
                        service.Start()
                        service.WaitForStatus(ServiceControllerStatus.Running, New TimeSpan(0, 0, 5))
                        LogManager.WriteDebug("ShowMainWindow: Restarted Interactive Service Detection service for `{0}`.", Me.ServiceId)
                    End If
                End If
            Catch
                ' Ignore
            End Try
        End Try

        Return False
    End Function

    ''' <summary>
    ''' The console log is Tokens\{ProcessStarter}_ConsoleOutcome_{ServiceId}.log under the current
    ''' directory. The method returns Nothing when there is no starter account or the file does not
    ''' exist.
    ''' </summary>
    Public Overrides Function GetConsoleLogFile() As String
        If Not String.IsNullOrEmpty(Me.ProcessStarter) Then
            Dim tokenFileName As String = Path.GetFullPath(String.Format("Tokens\{0}_ConsoleOutcome_{1}.log", Me.ProcessStarter, Me.ServiceId))

            If File.Exists(tokenFileName) Then
                Return tokenFileName
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the main PID followed by its descendants. forResourceUsage = False always rebuilds
    ''' the list. True reuses the cached list until its lifetime passes; for example, a rebuild at
    ''' 12:00:00 with lifetime 75 is reused until 12:01:15. The cached list object itself is
    ''' returned. An exited process is disposed and detached, which gives an empty list.
    ''' </summary>
    Public Overrides Function GetAllProcesses(forResourceUsage As Boolean) As List(Of Integer)
        Try
            If (Me._process Is Nothing) Then
                Return New List(Of Integer)
            ElseIf (Me._process.HasExited) Then
                Try
                    Me._process.Dispose()
                Catch
                    ' ignored
                End Try

                Me._process = Nothing
                Return New List(Of Integer)
            ElseIf (Me._process.Id = 0) Then
                Return New List(Of Integer)
            ElseIf (Me._processesCache Is Nothing OrElse Not forResourceUsage OrElse forResourceUsage And DateDiff(DateInterval.Second, Me._processesCacheDate, Now) >= Me._processesCacheRefreshIntervalSeconds) Then
                ' Rebuild the cache.
                Me._processesCache = New List(Of Integer)
                Me._processesCache.Add(Me._process.Id)

                Me.GetAllSpawnedProcesses(Me._process.Id, Me._processesCache)
                Me._processesCacheRefreshIntervalSeconds = Me._random.Next(60, 120)
                Me._processesCacheDate = Now
                Return Me._processesCache
            Else
                Return Me._processesCache
            End If
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
            Return New List(Of Integer)
        End Try
    End Function

    ''' <summary>
    ''' Adds every descendant of pid to processes, depth first. Under the shared lock, it rebuilds
    ''' the child-to-parent map from wmic output, with a fresh process snapshot, when the map is
    ''' missing or at least 30 seconds old. SyncLock is re-entrant for the same thread, so the
    ''' recursive calls do not block.
    ''' </summary>
    Private Sub GetAllSpawnedProcesses(pid As Integer, ByRef processes As List(Of Integer))
        SyncLock _processChildrenCacheLock
            If _processChildrenCache Is Nothing OrElse DateDiff(DateInterval.Second, _processChildrenCacheDate, Now()) >= 30 Then
                ' process cache
                Using p As New Process
                    p.StartInfo.FileName = "wmic.exe"
                    p.StartInfo.Arguments = "process get parentprocessid,processid"
                    p.StartInfo.RedirectStandardOutput = True
                    p.StartInfo.UseShellExecute = False
                    p.Start()

                    Dim res As String = p.StandardOutput.ReadToEnd
                    p.WaitForExit()

                    ' Create new process cache
                    _processChildrenCache = New Dictionary(Of Integer, Integer)

                    ' Matches two numbers separated by spaces, so the header line and blank
                    ' lines are skipped. A repeated second number overwrites the earlier entry.
                    Dim r As New System.Text.RegularExpressions.Regex("(?<1>[0-9]+)[ ]*(?<2>[0-9]+)")

                    ' Output lines end in CR LF; splitting on LF leaves a trailing CR that the
                    ' pattern ignores. The first column is the parent id and the second the
                    ' process id, so the map is keyed by child.
                    For Each v As String In res.Split(New Char() {ControlChars.Lf})
                        Dim i As System.Text.RegularExpressions.Match = r.Match(v)

                        If i.Success Then
                            ' Add to cache
                            _processChildrenCache.Item(CInt(i.Groups("2").Value)) = CInt(i.Groups("1").Value)
                        End If
                    Next
                End Using

                ' Clear the previous process list
                If _currentProcessInfoList IsNot Nothing Then
                    For i As Integer = 0 To _currentProcessInfoList.Length - 1
                        _currentProcessInfoList(i).Dispose()
                    Next
                End If

                _currentProcessInfoList = Process.GetProcesses()

                _processChildrenCacheDate = Now()
            End If

            For Each child In _processChildrenCache

                If child.Value = pid Then
                    Dim childProcessId As Integer = child.Key

                    If Not processes.Contains(childProcessId) Then
                        Try
                            ' A child counts only if it started no earlier than the parent, which
                            ' rules out a process whose recorded parent PID now belongs to a newer
                            ' process. Example: with parent 100 started at 10:00, entries 200→100
                            ' started at 10:05 and 300→100 started at 09:50 add only 200. If the
                            ' parent is not in the snapshot, the 1900 default lets every child
                            ' through. An error reading StartTime skips that child.
                            Dim oldestDate As New DateTime(1900, 1, 1)

                            ' Find the start time of the parent
                            For Each prop As Process In _currentProcessInfoList
                                If prop.Id = pid Then
                                    oldestDate = prop.StartTime
                                    Exit For
                                End If
                            Next

                            For Each prop As Process In _currentProcessInfoList
                                If prop.Id = childProcessId AndAlso prop.StartTime >= oldestDate Then
                                    ' Add process
                                    processes.Add(childProcessId)

                                    ' Add next
                                    Me.GetAllSpawnedProcesses(childProcessId, processes)
                                    Exit For
                                End If
                            Next

                        Catch
                            ' ignore errors
                        End Try
                    End If
                End If
            Next
        End SyncLock
    End Sub

    ''' <summary>
    ''' Kills at most one leftover job process of the service after a stop. It is skipped when
    ''' ServerData\Running\{ServiceId}.txt exists or the service lacks CommandLineArgs or
    ''' ServicePass. The wmic CSV listing is scanned for a line containing
    ''' ProcessStarterArgument={CommandLineArgs}&amp;ServicePassArgument={ServicePass}. The first
    ''' such PID that is not named in Pid.txt or PidTemp.txt is killed, and the scan then stops.
    ''' </summary>
    Private Sub RemoveJobProcesses()
        Try
            If File.Exists(String.Format("ServerData\Running\{0}.txt", Me.ServiceId)) Then
                Return
            End If

            If Me.ServiceConfig.HasValue("CommandLineArgs") And Me.ServiceConfig.HasValue("ServicePass") Then
                LogManager.WriteDebug("Stopping: Cleaning up job processes for `{0}` started by `{1}` with pass `{2}`.", Me.ServiceId, Me.ServiceConfig("CommandLineArgs"), "********")
                Dim result As String
                Dim wmicProcess As New Process

                Try
                    wmicProcess.StartInfo.FileName = "wmic.exe"
                    wmicProcess.StartInfo.Arguments = "process get Caption,CommandLine,ProcessId /format:csv"
                    wmicProcess.StartInfo.UseShellExecute = False
                    wmicProcess.StartInfo.RedirectStandardOutput = True

                    ' Start
                    wmicProcess.Start()
                    result = wmicProcess.StandardOutput.ReadToEnd()
                    wmicProcess.WaitForExit(5000)
                Finally
                    wmicProcess.Dispose()
                End Try

                If Not String.IsNullOrEmpty(result) Then
                    Dim match As String = String.Format("ProcessStarterArgument={0}&ServicePassArgument={1}", Me.ServiceConfig("CommandLineArgs"), Me.ServiceConfig("ServicePass"))
                    Dim expected As Integer = 0
                    Dim actual As Integer = 0

                    ' Pid.txt and PidTemp.txt name processes to spare. A missing file leaves 0,
                    ' which never matches because the pid must be above 0. Non-numeric content
                    ' throws and is logged by the outer Catch.
                    If File.Exists("ServerData\Running\Pid.txt") Then
                        expected = CInt(File.ReadAllText("ServerData\Running\Pid.txt"))
                    End If

                    If File.Exists("ServerData\Running\PidTemp.txt") Then
                        actual = CInt(File.ReadAllText("ServerData\Running\PidTemp.txt"))
                    End If

                    Using stReader As New StringReader(result)
                        Dim BreakingPoint As Boolean = False
                        Dim line As String
                        Dim arr As String()
                        Dim pid As Integer

                        Do
                            line = stReader.ReadLine()

                            ' Line found
                            If Not String.IsNullOrEmpty(line) AndAlso line.IndexOf(match) <> -1 Then
                                arr = line.Trim().Split(New Char() {","c})

                                ' The PID is the last comma-separated field, and lines where
                                ' it is not numeric are skipped.
                                If arr.Length > 0 AndAlso IsNumeric(arr(arr.Length - 1)) Then
                                    pid = CInt(arr(arr.Length - 1))

                                    If pid > 0 And (pid <> expected) And (pid <> actual) Then
                                        Try
                                            Process.GetProcessById(pid).Kill()
                                        Catch
                                            ' Ignore error
                                        End Try

                                        BreakingPoint = True
                                        Exit Do
                                    End If
                                End If
                            End If

                        Loop While line IsNot Nothing

                        If BreakingPoint Then
                            LogManager.WriteDebug("Stopping: Finished cleaning job processes for `{0}` started by `{1}` with pass `{2}`.", Me.ServiceId, pid, Me.ServiceConfig("CommandLineArgs"), "********")
                        End If

                    End Using
                End If
            End If
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Used by EnsureJobApplication. TryConnect runs on its own thread and sets Connected once a
    ''' JobManager proxy for the URI is obtained, while the caller polls Connected for up to 5
    ''' seconds.
    ''' </summary>
    Private NotInheritable Class JobManagerConnectionTester
        Private _connected As Boolean

        Public Property Connected As Boolean
            Get
                Return _connected
            End Get
            Set(value As Boolean)
                _connected = value
            End Set
        End Property

        ''' <summary>
        ''' state is the object array passed to Thread.Start, and its first element is the URI. Any
        ''' error leaves Connected False.
        ''' </summary>
        Public Sub TryConnect(state As Object)
            Try
                Dim uri As String = CStr(CType(state, Object())(0))
                If CType(Activator.GetObject(GetType(MarshalByRefObject), uri), JobManager) IsNot Nothing Then
                    Me.Connected = True
                End If
            Catch
                ' ignored
            End Try
        End Sub
    End Class
End Class
