Imports System.Configuration
Imports System.Configuration.Install
Imports System.IO
Imports System.Reflection
Imports System.ServiceProcess
Imports System.Threading
Imports System.Timers
Imports Microsoft.Win32
Imports SolneZa.Helper
Imports SolneZa.MonitorLib
Imports SolneZa.SDK
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Remote

''' <summary>
''' Starts the server process and then keeps it responsive to files dropped into its install folder.
''' Main first applies CPU affinity, processor-group affinity and priority from the executable's
''' config. It then does one of three things: it starts a single named component, it installs or
''' uninstalls the service, or it records a PID file and runs the shared Monitor either as a Windows
''' service on its own thread or as an interactive console. A FileSystemWatcher, started before the
''' service-or-console choice, feeds OnCommandFileCreated. That handler turns new files into console
''' commands, server add/delete requests, or restart and upgrade hand-offs to generated scripts.
''' RunService sets runningAsService and the handler sets upgradeStarted, and both flags steer how
''' the process shuts down.
''' </summary>
Friend Module ServiceLauncher

    ''' <summary>
    ''' The one Monitor instance used by component start-up, the console thread and the file-command
    ''' handler, so a command that arrives from a file acts on the same running server as the
    ''' console.
    ''' </summary>
    Private serverMonitor As New SolneZa.MonitorLib.Monitor
    Private consoleThread As Thread
    ''' <summary>
    ''' Declared WithEvents so the Handles clause on OnCommandFileCreated is attached as soon as
    ''' StartWatcher assigns a new watcher to it.
    ''' </summary>
    Private WithEvents commandWatcher As FileSystemWatcher
    ''' <summary>
    ''' Declared WithEvents so OnMemoryTimerElapsed receives its Elapsed events; Main creates it
    ''' before any argument handling, so it runs in every mode.
    ''' </summary>
    Private WithEvents memoryTimer As Timers.Timer
    ''' <summary>
    ''' runningAsService is set only by RunService and picks the service-style restart script;
    ''' upgradeStarted is set by the command handler so RunConsole does not call Stop again after a
    ''' restart or upgrade has begun.
    ''' </summary>
    Private runningAsService, upgradeStarted As Boolean

    <MTAThread>
    Public Sub Main(ByVal args As String())
        ' Receives the configured affinity mask only in the Unix branch, where it is formatted
        ' into the external program's arguments.
        Dim last_cpu = 0L

        ' NOTE: This is the process's default domain; module domains hand their requests to it
        AppDomain.CurrentDomain.SetData("IsDefaultAppDomain", True)

        ' Resolves the folder of the running assembly; the config file, cleanup files, PID file,
        ' watched folder and generated scripts below are all addressed relative to it.
        Dim currentDirectory = New FileInfo(Assembly.GetExecutingAssembly().Location).DirectoryName
        ' Making that folder the working directory means relative paths resolve the same way
        ' whatever directory the process was launched from.
        Directory.SetCurrentDirectory(currentDirectory)
        ' Publishes the install folder under a looked-up variable name, so child processes started
        ' later inherit it.
        Environment.SetEnvironmentVariable(StringLookup.GetString(-504762165), currentDirectory)

        ' NOTE: Set our process affinity
        Dim c = ConfigurationManager.OpenExeConfiguration(StringLookup.GetString(-504762157))

        ' Affinity is only touched when the setting exists and is numeric; the value is read as a
        ' processor bitmask, so for example "3" selects logical processors 0 and 1.
        If c.AppSettings.Settings(StringLookup.GetString(-504762118)) IsNot Nothing AndAlso
           VBFunctions.IsNumeric(c.AppSettings.Settings(StringLookup.GetString(-504762118)).Value) Then
            Select Case Environment.OSVersion.Platform
                Case PlatformID.Win32NT
                    ' Any exception from assigning the mask, for example a mask with no usable
                    ' processor, is swallowed and the process keeps its default affinity.
                    Try
                        Process.GetCurrentProcess.ProcessorAffinity =
                            New IntPtr(CLng(c.AppSettings.Settings(StringLookup.GetString(-504762118)).Value))
                    Catch
                    End Try
                ' Unix has no managed affinity call here, so an external program is run against
                ' this process's ID instead.
                Case PlatformID.Unix
                    Dim taskset = StringLookup.GetString(-504762237)
                    ' The second candidate path is tried only when the first is absent; if neither
                    ' exists, affinity is silently left unchanged.
                    If Not File.Exists(taskset) Then taskset = StringLookup.GetString(-504762224)

                    If File.Exists(taskset) Then
                        last_cpu = CLng(c.AppSettings.Settings(StringLookup.GetString(-504762118)).Value)
                        ' Builds the arguments from a looked-up template, the mask formatted with
                        ' a looked-up format string, and this process's ID.
                        Dim cpu_args = String.Format(StringLookup.GetString(-504762183), last_cpu.ToString(StringLookup.GetString(-504762298)),
                                                     Process.GetCurrentProcess.Id)

                        ' A looked-up prefix is added only when Linux.TaskSetSupportsAllTasks
                        ' reports that the installed program supports it.
                        If Linux.TaskSetSupportsAllTasks Then cpu_args = StringLookup.GetString(-504762274) & cpu_args

                        ' Blocks until the external program exits, so the affinity is in place
                        ' before the timer and server threads are created below.
                        Process.Start(taskset, cpu_args).WaitForExit()
                    End If
            End Select
        End If

        ' NOTE: Set our thread group affinity
        If c.AppSettings.Settings(StringLookup.GetString(-504762284)) IsNot Nothing AndAlso
           VBFunctions.IsNumeric(c.AppSettings.Settings(StringLookup.GetString(-504762284)).Value) AndAlso
           Environment.OSVersion.Platform = PlatformID.Win32NT Then
            ' The group number is applied only on Windows and only when the setting is numeric.
            Dim processorGroup As Integer = CType(c.AppSettings.Settings(StringLookup.GetString(-504762284)).Value, Integer)
            ' A negative group number leaves the thread's group affinity untouched.
            If processorGroup >= 0 Then
                ' Receives the affinity that was in force before the call; the Reserved array is
                ' created with upper bound 2, giving the three reserved words the Win32 structure
                ' expects.
                Dim previousMask As New LogicalProcessorInformation._GROUP_AFFINITY
                previousMask.Reserved = New UShort(2) {}

                Dim groupMask As New LogicalProcessorInformation._GROUP_AFFINITY
                groupMask.Group = CUShort(processorGroup)
                ' A mask of 1 selects only logical processor 0 within the chosen group.
                groupMask.Mask = New UIntPtr(1UL)
                groupMask.Reserved = New UShort(2) {}

                ' Applies to the current thread only, not the whole process, and the call's result
                ' is not inspected.
                LogicalProcessorInformation.SetThreadGroupAffinity(LogicalProcessorInformation.GetCurrentThread(), _
                                                                   groupMask, previousMask)
            End If
        End If

        ' NOTE: Set the process priority
        Try
            ' A missing or empty priority setting leaves the priority class unchanged; an unknown
            ' enum name or a refused change falls into the empty Catch.
            If c.AppSettings.Settings(StringLookup.GetString(-504762243)) IsNot Nothing AndAlso
               Not String.IsNullOrEmpty(c.AppSettings.Settings(StringLookup.GetString(-504762243)).Value) Then
                ' Strings.StringToEnum maps the configured text to a ProcessPriorityClass member
                ' by name, and the result is then cast to the enum type.
                Dim priority As ProcessPriorityClass = CType(SolneZa.SDK.Misc.Strings.StringToEnum _
                    (c.AppSettings.Settings(StringLookup.GetString(-504762243)).Value, GetType(ProcessPriorityClass)), _
                                                             System.Diagnostics.ProcessPriorityClass)
                Process.GetCurrentProcess.PriorityClass = priority
            End If
        Catch
        End Try

        ' NOTE: Make sure that we have the ProductKey in the config file
        If c.AppSettings.Settings.Item(StringLookup.GetString(-504762362)) Is Nothing Then
            ' Adds the key with a looked-up default value only when it is missing, and saves at
            ' once so later runs and other readers of the file see it; an existing value is never
            ' overwritten.
            c.AppSettings.Settings.Add(StringLookup.GetString(-504762362), StringLookup.GetString(-504762323))
            c.Save()
        End If

        ' NOTE: Clean up old files
        If File.Exists(StringLookup.GetString(-504762308)) Then File.Delete(StringLookup.GetString(-504762308))
        ' This file name is the one the Windows restart and upgrade paths in OnCommandFileCreated
        ' write and launch, so any script left over from the previous hand-off is removed on the
        ' next start; the line before does the same for the script name used on Unix.
        If File.Exists(StringLookup.GetString(-504761916)) Then File.Delete(StringLookup.GetString(-504761916))

        memoryTimer = New Timers.Timer
        memoryTimer.Enabled = True
        ' 60000 ms, so Memory.FreeMemory runs about once a minute for the life of the process.
        memoryTimer.Interval = 60000
        memoryTimer.Start()

        ' Parses the raw arguments once; every mode check below queries this parsed object.
        Dim cmdLine = New CommandLine.SplitArgs(args)

        ' Both the component name and the ID must be present; this mode skips the install checks,
        ' the PID file and the watcher entirely, so it does not collide with a main server
        ' instance.
        If cmdLine.IsDefined(StringLookup.GetString(-504761877)) And cmdLine.IsDefined(StringLookup.GetString(-504761858)) Then
            ' NOTE: We've been passed an individual component to start up
            Dim componentName = cmdLine.GetValueAsString(StringLookup.GetString(-504761877))
            Dim componentID = cmdLine.GetValueAsInt(StringLookup.GetString(-504761858))
            ' Hands the name and ID to the shared Monitor; Main then returns without starting the
            ' watcher or a console.
            serverMonitor.StartComponent(componentName, componentID)
        Else
            Dim skip_update = False

            ' Install is triggered by either of two switches, or by a looked-up environment
            ' variable that equals a looked-up value ignoring case; AndAlso binds tighter than
            ' Or/OrElse, and the IsNullOrEmpty guard keeps Equals from being called on Nothing.
            If cmdLine.IsDefined(StringLookup.GetString(-504761970)) Or cmdLine.IsDefined(StringLookup.GetString(-504761984)) OrElse
               Not String.IsNullOrEmpty _
                       (Environment.GetEnvironmentVariable(StringLookup.GetString(-504761960)) _
                       ) AndAlso _
               Environment.GetEnvironmentVariable(StringLookup.GetString(-504761960)).Equals(StringLookup.GetString(-504761922), _
                                                                            StringComparison.InvariantCultureIgnoreCase) Then
                ' NOTE: Install the service
                If Environment.OSVersion.Platform = PlatformID.Unix Then
                    ' On Unix the platform-specific ServiceControl does the work, and a second
                    ' install is refused with a red error instead of overwriting the existing one.
                    Dim svcControl As ServiceControl = ServiceControlFactory.GetServiceControl()
                    If svcControl.IsInstalled() Then
                        CommandManager.SetConsoleForegroundColor(ConsoleColor.Red)
                        Console.Error.WriteLine _
                            (StringLookup.GetString(-504761933))
                        CommandManager.ResetConsoleColor()
                    Else
                        svcControl.Install()
                        CommandManager.SetConsoleForegroundColor(ConsoleColor.DarkGreen)
                        Console.WriteLine _
                            (StringLookup.GetString(-504761988))
                        CommandManager.ResetConsoleColor()
                    End If
                Else
                    ' On Windows the install is delegated to InstallService, which uses the .NET
                    ' installer helper.
                    InstallService()
                End If

                ' Install mode never starts the server, writes the PID file or starts the watcher.
                Exit Sub
            End If

            ' The uninstall check mirrors the install check above, using its own switches and
            ' environment variable name but the same comparison value.
            If cmdLine.IsDefined(StringLookup.GetString(-504762054)) Or cmdLine.IsDefined(StringLookup.GetString(-504761654)) OrElse
               Not String.IsNullOrEmpty _
                       (Environment.GetEnvironmentVariable(StringLookup.GetString(-504761662)) _
                       ) AndAlso _
               Environment.GetEnvironmentVariable(StringLookup.GetString(-504761662)).Equals(StringLookup.GetString(-504761922), _
                                                                            StringComparison.InvariantCultureIgnoreCase) Then
                ' NOTE: Uninstall the service
                If Environment.OSVersion.Platform = PlatformID.Unix Then
                    ' Unlike the Unix install branch, there is no IsInstalled check before
                    ' uninstalling.
                    ServiceControlFactory.GetServiceControl().Uninstall()
                    CommandManager.SetConsoleForegroundColor(ConsoleColor.DarkGreen)
                    Console.WriteLine _
                        (StringLookup.GetString(-504761626))
                    CommandManager.ResetConsoleColor()
                Else
                    ' On Windows the uninstall is delegated to UninstallService.
                    UninstallService()
                End If

                ' Uninstall mode likewise ends the process without running the server.
                Exit Sub
            End If

            ' NOTE: Make sure we've only got one instance of the server running
            Dim instanceFile = Path.Combine(Directory.GetCurrentDirectory, StringLookup.GetString(-504761694))

            ' Only a non-empty file is examined; an empty or non-numeric file is simply
            ' overwritten with this PID further down.
            If File.Exists(instanceFile) AndAlso New FileInfo(instanceFile).Length > 0 Then
                Dim fileText = File.ReadAllText(instanceFile)

                If VBFunctions.IsNumeric(fileText) Then
                    ' The text has already passed IsNumeric, so it is converted to a process ID.
                    Dim previousPID As Integer = CType(fileText, Integer)
                    Dim hasPreviousProcess As Boolean = False

                    ' A file holding this process's own ID is neither treated as a rival nor
                    ' deleted; it is rewritten below.
                    If previousPID <> Process.GetCurrentProcess.Id Then
                        If Environment.OSVersion.Platform = PlatformID.Unix Then
                            ' On Unix, liveness is judged by whether a path built from the PID
                            ' with a looked-up template exists.
                            hasPreviousProcess = File.Exists(String.Format(StringLookup.GetString(-504761784), previousPID))
                        Else
                            Try
                                ' GetProcessById throws for an ID that is no longer running, and
                                ' the Catch then leaves hasPreviousProcess False.
                                Dim p = Process.GetProcessById(previousPID)
                                ' hasPreviousProcess is set before MainModule is read, so if
                                ' reading the module throws (for example access is denied) it
                                ' stays True and this launch is refused.
                                hasPreviousProcess = (Not p Is Nothing)

                                If hasPreviousProcess Then
                                    ' Only file names are compared, so a recycled PID that now
                                    ' belongs to a different program counts as stale rather than
                                    ' as a second instance.
                                    If Not Path.GetFileName(p.MainModule.FileName) = _
                                        Path.GetFileName(Process.GetCurrentProcess.MainModule.FileName) Then
                                        hasPreviousProcess = False
                                    End If
                                End If
                            Catch
                            End Try
                        End If

                        If hasPreviousProcess Then
                            CommandManager.SetConsoleForegroundColor(ConsoleColor.Red)
                            Console.Error.WriteLine _
                                (StringLookup.GetString(-504761755), previousPID)
                            CommandManager.ResetConsoleColor()
                            ' Keeps the error message on screen for two seconds before the process
                            ' exits without touching the PID file.
                            Thread.Sleep(2000)

                            Exit Sub
                        End If

                        ' A stale record is removed; the current PID is written to the file just
                        ' below.
                        File.Delete(instanceFile)
                    End If
                End If
            End If

            ' WriteAllText replaces any content, so the file always holds just this process's ID
            ' as text.
            If Not skip_update Then File.WriteAllText _
                (instanceFile, CStr(Process.GetCurrentProcess.Id))

            ' The watcher starts before the service-or-console choice, so dropped command files
            ' are handled in both modes.
            StartWatcher()

            ' NOTE: We're running up as a server
            If cmdLine.IsDefined(StringLookup.GetString(-504761820)) Or
               Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable(StringLookup.GetString(-504761802))) AndAlso
               Environment.GetEnvironmentVariable(StringLookup.GetString(-504761802)).Equals(StringLookup.GetString(-504761922),
                                                                            StringComparison.InvariantCultureIgnoreCase) Then
                ' In service mode on Windows, a value under a writable HKLM subkey is pointed at
                ' the full path of the config-named file plus a looked-up suffix.
                If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                    Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey(StringLookup.GetString(-504761377), True)
                    ' GetFullPath resolves against the working directory set at startup, which is
                    ' the install folder.
                    Dim implLoc As String = Path.GetFullPath(StringLookup.GetString(-504762157))
                    implLoc = implLoc & StringLookup.GetString(-504761461)
                    regKey.SetValue(StringLookup.GetString(-504761445), implLoc)
                End If

                ' ServiceBase.Run blocks, so it runs on its own foreground thread; Main can return
                ' while that thread keeps the process alive.
                Dim serviceThread As New Thread(AddressOf RunService)
                serviceThread.Start()
            Else
                ' Console mode runs on the main thread and returns only after console command
                ' input ends.
                RunConsole()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts the monitor's console loop on a worker thread, waits for it, and then reads commands
    ''' on the calling thread.
    ''' </summary>
    Private Sub RunConsole()
        Console.Clear()
        ' StartConsole runs on its own thread so this thread can move on to reading commands.
        consoleThread = New Thread(AddressOf serverMonitor.StartConsole)
        consoleThread.Start()

        ' Polls every millisecond until the monitor reports Started, so AcceptConsoleCommands
        ' never runs against a monitor that is still starting.
        While Not serverMonitor.Started
            Thread.Sleep(1)
        End While

        ' When this returns, console input is over and the monitor is shut down unless a restart
        ' or upgrade has taken over.
        serverMonitor.AcceptConsoleCommands()

        ' Once a restart or upgrade file has been handled, OnCommandFileCreated decides whether
        ' and how the monitor stops, so it is not stopped a second time here.
        If Not upgradeStarted Then
            serverMonitor.Stop(False)
        End If
    End Sub

    ''' <summary>
    ''' Sets runningAsService first, so any restart file handled later writes the service-style
    ''' restart script.
    ''' </summary>
    Private Sub RunService()
        runningAsService = True
        ServiceBase.Run _
            (New ServiceBase() {New WindowsService})
    End Sub

    ''' <summary>
    ''' Uses the service name from app settings; reading Status succeeds only for an installed
    ''' service, so success means there is nothing to do.
    ''' </summary>
    Private Sub InstallService()
        Dim settings = ConfigurationManager.AppSettings
        Dim contr = New ServiceController _
            (settings.Get _
                (StringLookup.GetString(-504761429)))

        Try
            ' The value is not used; reading Status is only a probe, because it throws
            ' InvalidOperationException when the service does not exist.
            Dim t As ServiceControllerStatus = contr.Status
            Console.WriteLine _
                (StringLookup.GetString(-504761424) & contr.ServiceName & StringLookup.GetString(-504761512) & contr.DisplayName & StringLookup.GetString(-504761476))
            ' An already installed service is reported by name and display name, and the installer
            ' is not run.
            Exit Sub
        Catch ex1 As InvalidOperationException
            ' NOTE: Not installed
        End Try

        ' A looked-up file is removed before the installer runs.
        If File.Exists(StringLookup.GetString(-504761596)) Then File.Delete _
            (StringLookup.GetString(-504761596))
        Dim assemblyLocation As String = GetType(WindowsService).Assembly.Location

        ' The installer receives two looked-up options followed by the path of the assembly that
        ' defines WindowsService.
        Dim installArgs = {StringLookup.GetString(-504761557), StringLookup.GetString(-504761551),
                    assemblyLocation}
        Try
            ' ManagedInstallerClass.InstallHelper runs the installer classes in that assembly; any
            ' failure is printed along with the full exception text.
            ManagedInstallerClass.InstallHelper _
                (installArgs)

            Console.WriteLine _
                (StringLookup.GetString(-504761105))
        Catch ex2 As Exception
            Console.WriteLine _
                (StringLookup.GetString(-504761203) & ex2.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Reverse of InstallService: it probes the service status and, only when the service exists,
    ''' runs the installer helper with uninstall arguments.
    ''' </summary>
    Private Sub UninstallService()
        Dim settings = ConfigurationManager.AppSettings
        Dim contr = New ServiceController _
            (settings.Get _
                (StringLookup.GetString(-504761429)))

        Try
            ' A thrown InvalidOperationException means the service is not installed, so the
            ' handler prints both configured names and exits without running the helper.
            Dim t As ServiceControllerStatus = contr.Status
        Catch ex1 As InvalidOperationException
            Console.WriteLine _
                (StringLookup.GetString(-504761424) & settings.Get _
                                         (StringLookup.GetString(-504761429)) & StringLookup.GetString( _
                                                                     -504761512) & settings.Get _
                                                                                       (StringLookup.GetString(
                                                                                              -504761248)) &
                 StringLookup.GetString(-504761342))
            Exit Sub
        End Try

        ' A looked-up file is removed before the uninstall runs.
        If File.Exists(StringLookup.GetString(-504761303)) Then File.Delete _
            (StringLookup.GetString(-504761303))
        Dim assemblyLocation As String = GetType(WindowsService).Assembly.Location

        ' Uses four arguments, with the assembly path last, just as InstallService passes its own
        ' options before the same path.
        Dim uninstallArgs = {StringLookup.GetString(-504761557),
                    StringLookup.GetString(-504760882),
                    StringLookup.GetString(-504760854), assemblyLocation}
        Try
            ManagedInstallerClass.InstallHelper _
                (uninstallArgs)

            Console.WriteLine _
                (StringLookup.GetString(-504760863))
        Catch ex2 As Exception
            Console.WriteLine _
                (StringLookup.GetString(-504760931) & ex2.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Watches only the install folder, not its subfolders, for names matching a looked-up filter;
    ''' because the field is WithEvents, assigning it connects the Created handler.
    ''' </summary>
    Private Sub StartWatcher()
        commandWatcher = New FileSystemWatcher(Directory.GetCurrentDirectory)
        commandWatcher.Filter = StringLookup.GetString(-504761076)
        commandWatcher.IncludeSubdirectories = False
        ' Events are enabled only after the filter is set, so no file created in the meantime
        ' slips past the filter.
        commandWatcher.EnableRaisingEvents = True
    End Sub

    ''' <summary>
    ''' Runs on a watcher callback thread for each new matching file and dispatches on the bare file
    ''' name; any exception is printed and the triggering file is deleted so it is not left behind.
    ''' </summary>
    Private Sub OnCommandFileCreated(ByVal sender As Object, _
                ByVal e As FileSystemEventArgs) Handles commandWatcher.Created
        Try
            ' Only the name is kept; later relative opens of filePath work because the watched
            ' folder is the working directory.
            Dim filePath As String = Path.GetFileName(e.FullPath)
            Console.WriteLine _
                (StringLookup.GetString(-504761087), Path.GetFileNameWithoutExtension(filePath))

            Select Case filePath
                ' Plain command file: its trimmed text is run as a console command on the shared
                ' monitor, and the file is then deleted.
                Case StringLookup.GetString(-504761051)
                    ' NOTE: Run the command in the file
                    Dim runDelay As Integer = 100

                    ' Created fires as soon as the file appears, so the short wait gives the
                    ' writer time to finish before the file is read.
                    System.Threading.Thread.Sleep _
                        (runDelay)
                    serverMonitor.ExecuteConsoleCommand _
                        (File.ReadAllText(e.FullPath).Trim)

                    File.Delete(e.FullPath)
                ' Same as the plain command file, except a looked-up prefix is put in front of the
                ' file's text before it is run.
                Case StringLookup.GetString(-504761036)
                    ' NOTE: Run the command in the file
                    Dim runDelay As Integer = 100

                    System.Threading.Thread.Sleep _
                        (runDelay)
                    serverMonitor.ExecuteConsoleCommand _
                        (StringLookup.GetString(-504760681) & File.ReadAllText(e.FullPath).Trim)

                    File.Delete(e.FullPath)
                ' Four file names start a restart; the last of them also marks an upgrade, and the
                ' third reads an upgrade folder from the file itself.
                Case StringLookup.GetString(-504760609),
                     StringLookup.GetString(-504760600),
                     StringLookup.GetString(-504760585),
                     StringLookup.GetString(-504760698)
                    ' True only for the fourth name; it chooses the registry suffix on Windows,
                    ' the script template, and the flag text on Unix.
                    Dim _
                        startedUpgrade As Boolean = (filePath = StringLookup.GetString(-504760698))
                    ' Set before any shutdown begins, so RunConsole will not stop the monitor
                    ' again once its input loop ends.
                    upgradeStarted = True

                    ' A fixed pause before any files are moved or the monitor is stopped.
                    Thread.Sleep(2000)

                    Select Case Environment.OSVersion.Platform
                        Case PlatformID.Win32NT
                            ' NOTE: Check if we should restart as a Windows service
                            If startedUpgrade Then
                                ' For an upgrade, the same registry value Main writes in service
                                ' mode is set again, this time with a different looked-up suffix.
                                Dim regKey As RegistryKey =
                                        Registry.LocalMachine.OpenSubKey(StringLookup.GetString(-504761377), True)
                                Dim oldInstallLocation As String = Path.GetFullPath(StringLookup.GetString(-504762157))
                                oldInstallLocation = oldInstallLocation & StringLookup.GetString(-504760668)
                                regKey.SetValue(StringLookup.GetString(-504761445), oldInstallLocation)
                            End If

                            ' Stays empty except on the upgrade-from-folder path, and it is
                            ' substituted into whichever restart script is written.
                            Dim switchToNewVersionErr2 As String = String.Empty

                            ' Upgrade-from-folder request: the folder path is read from this same
                            ' trigger file, the new executable is moved in, the service manager is
                            ' stopped, and a one-off script is launched.
                            If filePath.Equals(StringLookup.GetString(-504760585), StringComparison.InvariantCultureIgnoreCase) Then
                                ' NOTE: Process any upgrade from file
                                Thread.Sleep(1000)

                                Dim strUpgradeFolder As String

                                ' Opened by its bare name, which resolves to the install folder
                                ' because that is the working directory.
                                Using rdrUpgradeFolder As StreamReader = File.OpenText(StringLookup.GetString(-504760585))
                                    strUpgradeFolder = rdrUpgradeFolder.ReadToEnd()

                                    ' NOTE: Need to close the stream object
                                    rdrUpgradeFolder.Close()
                                End Using

                                ' The new executable sits in a looked-up subfolder of the upgrade
                                ' folder.
                                Dim upgradeFromExecutable As String =
                                        Path.Combine(Path.Combine(strUpgradeFolder, StringLookup.GetString(-504760755)), StringLookup.GetString _
                                            (-504760737))

                                ' Any existing copy in the install folder is deleted first,
                                ' because File.Move will not overwrite an existing file.
                                If File.Exists(upgradeFromExecutable) Then
                                    Dim currentDirUpgradeFrom As String =
                                            Path.Combine(Directory.GetCurrentDirectory, StringLookup.GetString(-504760737))

                                    If File.Exists(currentDirUpgradeFrom) Then
                                        File.Delete(currentDirUpgradeFrom)
                                    End If

                                    File.Move(upgradeFromExecutable, currentDirUpgradeFrom)
                                End If

                                ' NOTE: Call Stop
                                If Utility.IsServiceManagerRunning Then
                                    ' The service manager's own service name is read from a second
                                    ' executable's config, using the same app-setting key this
                                    ' process uses for its own name.
                                    Dim serviceManServiceName As String =
                                            ConfigurationManager.OpenExeConfiguration _
                                                                    (StringLookup.GetString(-504760733)).AppSettings.Settings _
                                                                    (StringLookup.GetString(-504761429)).Value

                                    ' A running service manager is stopped and waited on with no
                                    ' timeout; any failure, such as the service not existing, is
                                    ' ignored.
                                    Try
                                        Dim serviceManController As New ServiceController(serviceManServiceName)

                                        If serviceManController.Status = ServiceControllerStatus.Running Then

                                            serviceManController.Stop()

                                            serviceManController.WaitForStatus(ServiceControllerStatus.Stopped)
                                        End If
                                    Catch
                                    End Try
                                End If

                                Try
                                    If Utility.IsServiceManagerRunning Then
                                        ' Prepares the service manager to stop, then kills the
                                        ' process whose ID is stored in a looked-up file in the
                                        ' install folder.
                                        ServiceManager.GetInstance.PrepareServiceManStop()

                                        Dim restartProcessIdFilePath =
                                                Path.Combine(Directory.GetCurrentDirectory,
                                                             StringLookup.GetString _
                                                                 (-504760829))

                                        If File.Exists _
                                            (restartProcessIdFilePath) Then
                                            Dim fileText As Integer

                                            Using rd As TextReader =
                                            File.OpenText(restartProcessIdFilePath)
                                                ' A non-numeric ID makes CInt throw, and
                                                ' GetProcessById throws for a process that has
                                                ' already exited; both end up in the empty Catch.
                                                fileText = CInt(rd.ReadToEnd())
                                                rd.Close()
                                            End Using

                                            Dim p = Process.GetProcessById(fileText)

                                            If Not p Is Nothing Then
                                                p.Kill()
                                            End If
                                        End If
                                    End If
                                Catch
                                End Try

                                switchToNewVersionErr2 = StringLookup.GetString(-504760798)
                                ' The trigger file is deleted before the monitor stops, so it
                                ' cannot fire again on the next start.
                                File.Delete(e.FullPath)
                                Dim rmFile As String =
                                        Path.Combine(Directory.GetCurrentDirectory, StringLookup.GetString _
                                            (-504761916))
                                ' The monitor is stopped with True on this path only; every other
                                ' path passes False.
                                serverMonitor.Stop _
                                    (True)

                                ' The script uses the same name (-504761916) that Main deletes at
                                ' startup, and it is filled from a template with the newline and
                                ' the message.
                                Dim rmw = File.CreateText _
                                    (rmFile)
                                rmw.Write _
                                    (String.Format _
                                        (StringLookup.GetString(-504760361), Environment.NewLine, switchToNewVersionErr2))
                                rmw.Close()

                                ' The script is launched by its path, and this handler's work ends
                                ' there.
                                Process.Start _
                                    (rmFile)
                                ' Leaves the Windows case so the generic restart script below is
                                ' not written as well.
                                Exit Select
                            End If

                            ' The other three names share this path: the trigger file is removed
                            ' and the restart script is written to the same name Main cleans up.
                            File.Delete(e.FullPath)
                            Dim m_pfile As String = Path.Combine _
                                (Directory.GetCurrentDirectory, StringLookup.GetString(-504761916))

                            ' Under the service host, the script template is filled with the
                            ' configured service name rather than with this process's ID.
                            If runningAsService Then
                                ' NOTE: We're running as a service
                                Dim _
                                    notRestartingSelf As Boolean =
                                        _
                                        ' For the first of the four names the monitor is left
                                        ' running and only the script is launched; the other two
                                        ' names stop it first.
                                        filePath.Equals( _
                                                        StringLookup.GetString(-504760609),
                                                        StringComparison _
                                                            .InvariantCultureIgnoreCase)
                                If Not notRestartingSelf Then serverMonitor.Stop _
                                    (False)
                                Dim settings = ConfigurationManager.AppSettings

                                ' The script content is a looked-up template chosen by that name,
                                ' filled with the service name, a newline and the (here empty)
                                ' message.
                                Dim wr = File.CreateText _
                                    (m_pfile)
                                If notRestartingSelf Then
                                    wr.Write _
                                        (StringLookup.GetString(-504760351), settings.Get _
                                                                (StringLookup.GetString(-504761429)), Environment.NewLine,
                                         switchToNewVersionErr2)
                                Else
                                    wr.Write _
                                        (StringLookup.GetString(-504760466), settings.Get _
                                                                (StringLookup.GetString(-504761429)), Environment.NewLine,
                                         switchToNewVersionErr2)
                                End If
                                wr.Close()

                                Process.Start(m_pfile)
                            Else
                                ' In console mode the same rule applies: only the first name
                                ' leaves the monitor running.
                                If Not filePath.Equals( _
                                                       StringLookup.GetString(-504760609),
                                                       StringComparison _
                                                           .InvariantCultureIgnoreCase) Then
                                    serverMonitor.Stop(False)
                                End If

                                ' NOTE: Create a batch file to restart with the proper command-line option
                                Dim kwrite = File.CreateText(m_pfile)
                                ' The upgrade name picks a different template; both templates
                                ' receive this PID, the install folder, the path separator, a
                                ' newline and the message.
                                If startedUpgrade Then
                                    kwrite.Write(String.Format(StringLookup.GetString(-504760081),
                                                 Process.GetCurrentProcess.Id,
                                                 Directory.GetCurrentDirectory, Path.DirectorySeparatorChar,
                                                 Environment.NewLine, switchToNewVersionErr2))
                                Else
                                    kwrite.Write(String.Format(StringLookup.GetString(-504760205),
                                                 Process.GetCurrentProcess.Id,
                                                 Directory.GetCurrentDirectory, Path.DirectorySeparatorChar,
                                                 Environment.NewLine, switchToNewVersionErr2))
                                End If
                                kwrite.Close()

                                ' The script is started by its path, and this process continues
                                ' until it is stopped by other means.
                                Process.Start(m_pfile)
                            End If

                        ' Unix path: the restart is done by a generated shell script, optionally
                        ' run through a located runtime, with a looked-up image name that the
                        ' upgrade branch replaces.
                        Case PlatformID.Unix
                            Dim imageBase As String = StringLookup.GetString( _
                                                            -504759906)

                            Dim switchToNewVersionErr2 As String = String.Empty
                            If filePath = StringLookup.GetString(-504760585) Then
                                ' NOTE: Process any upgrade from file
                                imageBase = StringLookup.GetString(-504759920)
                                Thread.Sleep(100)

                                Dim strUpgradeFolder As String

                                Using rdr As StreamReader = File.OpenText(StringLookup.GetString(-504760585))
                                    strUpgradeFolder = rdr.ReadToEnd
                                    rdr.Close()
                                End Using

                                ' Two looked-up files inside the upgrade subfolder are removed, if
                                ' present, before the executables are moved out of it.
                                If File.Exists(Path.Combine(Path.Combine _
                                                                (strUpgradeFolder, StringLookup.GetString(-504760755)), StringLookup.GetString(-504759899))) _
                                    Then
                                    File.Delete(Path.Combine(Path.Combine _
                                                                 (strUpgradeFolder, StringLookup.GetString(-504760755)), StringLookup.GetString(-504759899)))
                                End If

                                If File.Exists(Path.Combine(Path.Combine _
                                                                (strUpgradeFolder, StringLookup.GetString(-504760755)), StringLookup.GetString(-504759888))) _
                                    Then
                                    File.Delete(Path.Combine(Path.Combine _
                                                                 (strUpgradeFolder, StringLookup.GetString(-504760755)), StringLookup.GetString(-504759888)))
                                End If

                                ' The first executable is moved into the install folder, replacing
                                ' any existing copy, because File.Move does not overwrite.
                                Dim fICommandExecutable As String = Path.Combine(Path.Combine _
                                                                                     (strUpgradeFolder,
                                                                                      StringLookup.GetString(-504760755)), StringLookup.GetString(-504760737))
                                If File.Exists(fICommandExecutable) = True Then
                                    Dim strUpgradeToMove As String =
                                            Path.Combine(Directory.GetCurrentDirectory, StringLookup.GetString(-504760737))

                                    If File.Exists(strUpgradeToMove) = True Then
                                        File.Delete(strUpgradeToMove)
                                    End If
                                    File.Move(fICommandExecutable, strUpgradeToMove)
                                End If

                                ' A second file is moved the same way and then marked executable
                                ' with Linux.MakeExecutable.
                                fICommandExecutable =
                                    Path.Combine(Path.Combine(strUpgradeFolder, StringLookup.GetString(-504760755)), StringLookup.GetString(-504759970))
                                If File.Exists(fICommandExecutable) = True Then
                                    Dim strUpgradeToMove As String =
                                            Path.Combine(Directory.GetCurrentDirectory, StringLookup.GetString(-504759970))

                                    If File.Exists(strUpgradeToMove) = True Then
                                        File.Delete(strUpgradeToMove)
                                    End If
                                    File.Move(fICommandExecutable, strUpgradeToMove)
                                    Linux.MakeExecutable(strUpgradeToMove)
                                End If

                                ' NOTE: Update ServiceMan
                                If Utility.IsServiceManagerRunning Then
                                    ' After preparing the service manager to stop, a looked-up
                                    ' program is run in the install folder and waited on before
                                    ' the script is written.
                                    ServiceManager.GetInstance.PrepareServiceManStop()
                                    Using spChangePermissions As New Process
                                        spChangePermissions.StartInfo.FileName = StringLookup.GetString(-504759955)
                                        spChangePermissions.StartInfo.Arguments = StringLookup.GetString(-504759920)
                                        spChangePermissions.StartInfo.WorkingDirectory =
                                            Directory.GetCurrentDirectory
                                        spChangePermissions.Start()
                                        spChangePermissions.WaitForExit()
                                    End Using
                                End If

                                switchToNewVersionErr2 = StringLookup.GetString(-504759948)
                                ' The trigger file is deleted before the restart script is
                                ' started.
                                File.Delete(e.FullPath)

                                ' The runtime location comes from a looked-up environment
                                ' variable, otherwise from the first of two fixed paths that
                                ' exists; it may remain empty.
                                Dim _
                                    monoLocation As String = Environment.GetEnvironmentVariable(StringLookup.GetString(-504760014))
                                If String.IsNullOrEmpty(monoLocation) Then
                                    If File.Exists(StringLookup.GetString(-504759610)) Then
                                        monoLocation = StringLookup.GetString(-504759610)
                                    ElseIf File.Exists(StringLookup.GetString(-504759594)) Then
                                        monoLocation = StringLookup.GetString(-504759594)
                                    End If
                                End If

                                ' NOTE: Create a batch file to restart with the proper command-line option
                                Dim instFile As String = Path.Combine(Directory.GetCurrentDirectory, StringLookup.GetString(-504762308))
                                ' The script goes to the same name Main deletes at startup; a
                                ' first line naming the runtime is written only when one was
                                ' found.
                                Dim kwrite = File.CreateText(instFile)
                                If Not String.IsNullOrEmpty(monoLocation) Then _
                                    kwrite.WriteLine(StringLookup.GetString(-504759576), monoLocation)
                                kwrite.Write(StringLookup.GetString(-504759556), Directory.GetCurrentDirectory(), switchToNewVersionErr2)
                                kwrite.Close()
                                ' The script must be marked executable so it can be started
                                ' directly when no runtime was found.
                                Linux.MakeExecutable(instFile)

                                ' With a runtime, the runtime is started with the script as its
                                ' argument; otherwise the script itself is started; disposing the
                                ' Process object does not end the child process.
                                Using st = New Process()
                                    If String.IsNullOrEmpty(monoLocation) Then
                                        st.StartInfo.FileName = instFile
                                    Else
                                        st.StartInfo.FileName = monoLocation
                                        st.StartInfo.Arguments = instFile
                                    End If
                                    st.Start()
                                End Using
                            Else
                                ' Plain restart on Unix: unlike on Windows, the monitor is stopped
                                ' for every one of these names, not just two of them.
                                File.Delete(e.FullPath)

                                Dim _
                                    monoLocation As String = Environment.GetEnvironmentVariable(StringLookup.GetString(-504760014))
                                If String.IsNullOrEmpty(monoLocation) Then
                                    If File.Exists(StringLookup.GetString(-504759610)) Then
                                        monoLocation = StringLookup.GetString(-504759610)
                                    ElseIf File.Exists(StringLookup.GetString(-504759594)) Then
                                        monoLocation = StringLookup.GetString(-504759594)
                                    End If
                                End If

                                serverMonitor.Stop(False)

                                ' NOTE: Create a batch file to restart with the proper command-line option
                                Dim instFile As String = Path.Combine(Directory.GetCurrentDirectory, StringLookup.GetString(-504762308))
                                Dim kwrite = File.CreateText(instFile)
                                If Not String.IsNullOrEmpty(monoLocation) Then _
                                    kwrite.WriteLine(StringLookup.GetString(-504759576), monoLocation)
                                ' The template receives the install folder, the image name, the
                                ' message and startedUpgrade as "true" or "false".
                                kwrite.Write(StringLookup.GetString(-504759669), Directory.GetCurrentDirectory(), imageBase,
                                             switchToNewVersionErr2, startedUpgrade.ToString.ToLower)
                                kwrite.Close()
                                Linux.MakeExecutable(instFile)

                                Using st = New Process()
                                    If String.IsNullOrEmpty(monoLocation) Then
                                        st.StartInfo.FileName = instFile
                                    Else
                                        st.StartInfo.FileName = monoLocation
                                        st.StartInfo.Arguments = instFile
                                    End If
                                    st.Start()
                                End Using
                            End If
                        ' Any other platform throws; the outer Catch prints the exception and
                        ' deletes the trigger file.
                        Case Else
                            Throw New NotImplementedException _
                                (String.Format(StringLookup.GetString(-504759631), Environment.OSVersion.Platform.ToString))
                    End Select
                Case Else
                    ' Server add/delete requests, recognised by two looked-up name prefixes; any
                    ' other name matched by the filter is ignored.
                    If filePath.StartsWith(StringLookup.GetString(-504759727)) Or filePath.StartsWith(StringLookup.GetString(-504759712)) Then
                        ' A short wait before reading, so the creating process has time to finish
                        ' writing the request.
                        Thread.Sleep(200)

                        ' NOTE: Process any commands from file
                        Dim svcid = filePath.Split("."c)(1)

                        Dim svxml As String

                        Using rdr As StreamReader = File.OpenText(filePath)
                            svxml = rdr.ReadToEnd()
                            rdr.Close()
                        End Using

                        ' The request file is removed before processing, so the response is
                        ' written even though its source is gone.
                        File.Delete(filePath)

                        If filePath.StartsWith(StringLookup.GetString(-504759727)) Then
                            ' AddServer receives the file's XML, and its result is written to a
                            ' response file whose name is built from the request ID.
                            File.WriteAllText(String.Format(StringLookup.GetString(-504759796), svcid), serverMonitor.AddServer(svxml))
                        ElseIf filePath.StartsWith(StringLookup.GetString(-504759712)) Then
                            ' DeleteServer's result is written to a different response name built
                            ' from the same ID.
                            File.WriteAllText(String.Format(StringLookup.GetString(-504759763), svcid), serverMonitor.DeleteServer(svxml))
                        End If
                    End If
            End Select
        Catch ex As Exception
            ' NOTE: Report the error
            Console.WriteLine _
                (ex.ToString)

            ' NOTE: Try to delete the offending file
            If File.Exists(e.FullPath) Then File.Delete _
                (e.FullPath)
        End Try
    End Sub

    ''' <summary>
    ''' Calls Memory.FreeMemory on each timer tick.
    ''' </summary>
    Private Sub OnMemoryTimerElapsed(ByVal sender As Object, _
                ByVal e As ElapsedEventArgs) Handles memoryTimer.Elapsed
        ' Elapsed runs on pool threads and can overlap, so the timer is paused while FreeMemory
        ' runs and restarted afterwards.
        memoryTimer.Enabled = False

        Memory.FreeMemory()

        memoryTimer.Enabled = True
    End Sub
End Module
