' Serves as the program's entry point: with no arguments it opens either a window or a console
' interface, and with arguments it controls services through a remoting service-manager proxy.
' Main first makes the executable's folder the current directory and loads the remoting
' configuration, so the relative "{SolneZa}\services" paths and the proxy calls that follow
' resolve from there. With arguments, it parses named settings from the raw command line, checks
' them, and for each numeric service id loads that service's conf.config and runs stop, start,
' restart or written. The attach action instead sends a console control event to another process.
' Errors are printed in red to standard error and set exit code 1, and one service failing does
' not stop the rest.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Runtime.Remoting
Imports SolneZa.Helper.CommandLine
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Remote
Imports Console = System.Console

Friend Module ServiceCommandLine
    ''' <summary>
    ''' Win32 console and window functions called directly through P/Invoke; each reports failure
    ''' through its Boolean or handle result, with the error code kept for
    ''' Marshal.GetLastWin32Error.
    ''' </summary>
    <DllImport("Kernel32", EntryPoint:="GenerateConsoleCtrlEvent", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function GenerateConsoleCtrlEvent(ctrlEvent As Integer, processGroupId As Integer) As Boolean
    End Function

    <DllImport("kernel32", EntryPoint:="FreeConsole", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function FreeConsole() As Boolean
    End Function

    <DllImport("kernel32", EntryPoint:="AttachConsole", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function AttachConsole(processId As Integer) As Boolean
    End Function

    <DllImport("kernel32", EntryPoint:="GetConsoleWindow", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function GetConsoleWindow() As IntPtr
    End Function

    ''' <summary>
    ''' VBByRefStr passes the string as a modifiable character buffer, so the native side writes
    ''' into the same String variable.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="WriteConsole", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function WriteConsole(consoleOutput As IntPtr,
                                  <MarshalAs(UnmanagedType.VBByRefStr)> ByRef buffer As String,
                                  numberOfCharsToWrite As UInteger,
                                  ByRef numberOfCharsWritten As UInteger,
                                  reserved As IntPtr) As Boolean
    End Function

    <DllImport("kernel32", EntryPoint:="WriteConsoleInput", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function WriteConsoleInput(consoleInput As IntPtr,
                                       <MarshalAs(UnmanagedType.VBByRefStr)> ByRef buffer As String,
                                       length As UInteger,
                                       ByRef numberOfEventsWritten As UInteger) As Boolean
    End Function

    ''' <summary>
    ''' This overload takes an array of InputRecord values laid out below to match the native input
    ''' record layout, unlike the string-buffer overload above.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="WriteConsoleInput", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function WriteConsoleInput(consoleInput As IntPtr,
                                       buffer As InputRecord(),
                                       length As UInteger,
                                       ByRef numberOfEventsWritten As UInteger) As Boolean
    End Function

    <DllImport("kernel32", EntryPoint:="FlushConsoleInputBuffer", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function FlushConsoleInputBuffer(consoleInput As IntPtr) As Boolean
    End Function

    <DllImport("kernel32", EntryPoint:="GetStdHandle", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function GetStdHandle(stdHandle As Integer) As IntPtr
    End Function

    <DllImport("user32.dll", EntryPoint:="ShowWindow", CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Function ShowWindow(windowHandle As IntPtr, command As Integer) As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="FindWindow", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function FindWindow(className As String, windowName As String) As IntPtr
    End Function

    <DllImport("user32.dll", EntryPoint:="GetForegroundWindow", SetLastError:=True)>
    Private Function GetForegroundWindow() As IntPtr
    End Function

    ''' <summary>
    '''     The main entry point for the application.
    ''' </summary>
    <STAThread>
    Public Sub Main(args As String())
        ' The directory of the running assembly is used both to find the config file and as the
        ' working directory.
        Dim assemblyDir As String = (New FileInfo(Assembly.GetExecutingAssembly().Location)).DirectoryName
        ' The config file name is fixed, so it is found only if it sits beside the executable
        ' under exactly this name, whatever the executable is called.
        Dim configPath As String = $"{assemblyDir}\SolneZaServiceBrowser.exe.config"

        ' Relative paths used later, such as "{SolneZa}\services", resolve against this directory,
        ' so this must run before any of them are built.
        Directory.SetCurrentDirectory(assemblyDir)
        ' Loads remoting channel and type settings before ServiceManager.GetInstance is called
        ' further down.
        RemotingConfiguration.Configure(configPath, True)

        ' With no arguments, the program opens an interactive interface and returns without
        ' touching the exit code.
        If args.Length = 0 Then
            ' The window interface is chosen on Windows, or anywhere else when the "__xps_id__"
            ' environment variable is set to a non-empty value; otherwise the text console runs.
            If SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Windows OrElse
               Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("__xps_id__")) Then
                StartForm()
            Else
                StartConsole()
            End If

            Return
        End If

        Try
            Dim argsConsole As SplitArgs

            ' The arguments are cut from the raw command line, not taken from args. For
            ' "C:\x\Tool.exe" action=stop, the cut starts just after the quote that closes the
            ' program path. An unquoted path is parsed with the arguments, as a bare value.
            argsConsole =
                New SplitArgs(
                    Environment.CommandLine.Substring(If(Environment.CommandLine.StartsWith(""""), Environment.CommandLine.IndexOf("""", 1) + 1, 0)))

            ' Checked before any argument is read, so if the manager is down, even a malformed
            ' command line reports only this message, with exit code 1 from the outer Catch.
            If Not SolneZa.SDK.Utility.IsServiceManagerRunning() Then Throw New Exception("The SAM.Service doesn't seem to be running right now.")

            '' Arguments
            Dim servicesList As New List(Of String)()
            Dim instanceGUID As String = Nothing
            Dim action As String

            ' If "servicegiven" is absent, servicesList stays empty, the loop below does nothing,
            ' and the run ends with exit code 0.
            If argsConsole.IsDefined("servicegiven") Then
                Dim serviceGiven As String = argsConsole.GetValueAsString("servicegiven")

                ' "*all" takes every subdirectory whose name is numeric: with folders "3", "12"
                ' and "logs", the list becomes "3" and "12".
                If serviceGiven = "*all" Then
                    ' The braces here are literal text, so the path is "{SolneZa}\services" under
                    ' the current directory, the same path that the escaped {{SolneZa}} in the
                    ' interpolated strings below produces.
                    For Each serviceDir As DirectoryInfo In New DirectoryInfo(Path.GetFullPath("{SolneZa}\services")).GetDirectories()
                        If IsNumeric(serviceDir.Name) Then
                            servicesList.Add(serviceDir.Name)
                        End If
                    Next
                Else
                    ' A single id is checked here before it is added; ids found by "*all" are
                    ' checked only inside the action cases.
                    ShowArgInGiven(serviceGiven)

                    servicesList.Add(serviceGiven)
                End If
            End If

            If argsConsole.IsDefined("instanceguid") Then
                instanceGUID = argsConsole.GetValueAsString("instanceguid")
            End If

            action = Nothing
            If argsConsole.IsDefined("action") Then action = argsConsole.GetValueAsString("action")

            ' Both a missing and an empty action are rejected before any service is touched.
            If String.IsNullOrEmpty(action) Then Throw New Exception("Setting 'action' is required.")

            ' Stays True unless a service fails inside the loop; it decides whether the exit code
            ' is reset to 0 at the end.
            Dim isSuccess As Boolean = True

            Dim sm As IServiceManagerProxy = ServiceManager.GetInstance()

            ' This compare ignores case, like the Select below, which lowercases the action. Every
            ' casing of "attach" is handled here, so Case "attach" in the loop does nothing.
            If String.Equals(action, "attach", StringComparison.OrdinalIgnoreCase) Then
                ' The "instanceguid" value is used as a process id, so it must be numeric; CInt
                ' then throws if it exceeds the Integer range.
                CheckServiceInstanceGUID(instanceGUID)

                ' GetProcessById throws if no process has that id, and the outer Catch reports it.
                Dim prInstance As Process = Process.GetProcessById(CInt(instanceGUID))

                ' The process must detach from its own console before it can attach to the
                ' target's. Event 1 is CTRL_BREAK_EVENT, and group 0 sends it to every process
                ' sharing that console. After any failed step the console is freed again; on
                ' success the process stays attached to the target's console.
                If FreeConsole() Then
                    If AttachConsole(prInstance.Id) Then
                        If Not GenerateConsoleCtrlEvent(1, 0) Then
                            FreeConsole()
                        End If
                    Else
                        FreeConsole()
                    End If
                Else
                    FreeConsole()
                End If
            Else
                ' Each service gets its own Try, so an exception for one id is reported and the
                ' loop moves on to the next.
                For Each service As String In servicesList
                    Try
                        Dim serviceConfig As New XmlField()
                        ' The service's config is loaded before the action is matched, so an
                        ' unknown action still loads each config before Case Else throws.
                        serviceConfig.LoadFromFile(Path.GetFullPath($"{{SolneZa}}\services\{service}\conf.config"))

                        ' Lowercasing makes actions case-insensitive: "STOP" and "Stop" both
                        ' select Case "stop".
                        Select Case action.ToLower()
                            Case "stop"
                                ShowArgInGiven(service)

                                ' Stopping an already stopped service counts as a failure: the
                                ' exception sets exit code 1 through the inner Catch.
                                If sm.GetStatus(CInt(service)).ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Stopped Then
                                    Throw New Exception(
                                        $"The service #{service} {serviceConfig.GetValue("Name")} is already stopped.")
                                End If

                                Console.WriteLine("✔ Trying to stop the service #{0} {1}.", service,
                                                  serviceConfig.GetValue("Name"))
                                sm.Stop(CInt(service), "Stopped from SolneZaServiceBrowser", String.Empty, String.Empty)
                                Console.WriteLine("✔ Successfully stopped the service #{0} {1}.", service,
                                                  serviceConfig.GetValue("Name"))
                            Case "start"
                                ShowArgInGiven(service)

                                ' The same guard as for stop: starting a running service is
                                ' reported as an error, not ignored.
                                If sm.GetStatus(CInt(service)).ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                                    Throw New Exception(
                                        $"The service #{service} {serviceConfig.GetValue("Name")} is already running.")
                                End If

                                Console.WriteLine("✔ Trying to start the service #{0} {1}.", service,
                                                  serviceConfig.GetValue("Name"))
                                sm.Start(CInt(service), "Stopped from SolneZaServiceBrowser", String.Empty, String.Empty)
                                Console.WriteLine("✔ Successfully started the service #{0} {1}.", service,
                                                  serviceConfig.GetValue("Name"))
                            ' Restart has no status check, so it is passed to the manager whatever
                            ' the current state.
                            Case "restart"
                                ShowArgInGiven(service)

                                Console.WriteLine("✔ Trying to stop & start the service #{0} {1}.", service,
                                                  serviceConfig.GetValue("Name"))
                                sm.Restart(CInt(service), "Stopped from SolneZaServiceBrowser", String.Empty,
                                           String.Empty)
                                Console.WriteLine("✔ Successfully restarted the service #{0} {1}.", service,
                                                  serviceConfig.GetValue("Name"))
                            Case "attach"
                            Case "written"
                                ShowArgInGiven(service)
                                ' CheckArgsName throws when "written" was not given, so a write
                                ' without a command text fails for this service.
                                CheckArgsName(argsConsole, "written", True)

                                ' When the service is stopped, only a ✖ message is printed and no
                                ' exception is raised, so this case does not change isSuccess or
                                ' the exit code.
                                If sm.GetStatus(CInt(service)).ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                                    Console.WriteLine(
                                        $"✔ Writing a command ""{argsConsole.GetValueAsString("written")}"" to the service #{service} {serviceConfig.GetValue("Name")}.")
                                    sm.WriteConsoleCommand(CInt(service), argsConsole.GetValueAsString("written"))
                                    Console.WriteLine(
                                        $"✔ Successfully wrote a command ""{argsConsole.GetValueAsString("written")}"" to the service #{service} {serviceConfig.GetValue("Name")}.")
                                Else
                                    Console.WriteLine(
                                        $"✖ Can not write a command to the service #{service} {serviceConfig.GetValue("Name")}, because this one is stopped. Start it first.")
                                End If
                            ' An unknown action throws once per service, so with "*all" the same
                            ' message is printed for every service id.
                            Case Else
                                Throw New Exception($"Action ""{action}"" is undefined. (Available action : Stop, Start)")
                        End Select

                    Catch ex As Exception
                        ' Per-service failure: the message is printed in red, the color is reset,
                        ' and exit code 1 is set right away, so later successes cannot clear it.
                        CommandManager.SetConsoleForegroundColor(ConsoleColor.Red)
                        Console.Error.WriteLine(ex.Message)
                        CommandManager.ResetConsoleColor()
                        Environment.ExitCode = 1
                        ' Set return code in case of failure

                        isSuccess = False
                    End Try
                Next
            End If

            ' Exit code 0 is set only when no service failed; otherwise the 1 set in the inner
            ' Catch remains.
            If isSuccess Then
                Environment.ExitCode = 0
            End If
        Catch ex As Exception
            CommandManager.SetConsoleForegroundColor(ConsoleColor.Red)
            Console.Error.WriteLine(ex.Message)
            CommandManager.ResetConsoleColor()
            Environment.ExitCode = 1
        End Try
    End Sub

    ''' <summary>
    ''' The checks run in order: a null or empty id, then a non-numeric id, then a missing
    ''' conf.config under the services folder; the first one that fails throws.
    ''' </summary>
    Private Sub ShowArgInGiven(service As String)
        If String.IsNullOrEmpty(service) Then
            Throw New Exception("Argument ""servicegiven"" is required.")
        ElseIf Not IsNumeric(service) Then
            Throw New Exception($"Service ""{service}"" must be a numeric id.")
        ElseIf Not File.Exists(Path.GetFullPath($"{{SolneZa}}\services\{service}\conf.config")) Then
            Throw New Exception($"Service ""{service}"" doesn't seem to exist as a service in SolneZa.")
        End If
    End Sub

    ''' <summary>
    ''' Throws only when the argument is absent; isRequired only chooses which message text is used.
    ''' </summary>
    Private Sub CheckArgsName(args As SplitArgs, name As String, isRequired As Boolean)
        If Not args.IsDefined(name) Then
            If isRequired Then
                Throw New Exception($"Argument name ""{name}"" is required.")
            Else
                Throw New Exception($"Argument name ""{name}"" is not required.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks only presence and that the value is numeric; whether a process has that id is checked
    ''' later, by GetProcessById.
    ''' </summary>
    Private Sub CheckServiceInstanceGUID(instanceGUID As String)
        If String.IsNullOrEmpty(instanceGUID) Then
            Throw New Exception("Argument ""instanceguid"" is required.")
        ElseIf Not IsNumeric(instanceGUID) Then
            Throw New Exception($"Service instance ""{instanceGUID}"" must be an GUID as numeric.")
        End If
    End Sub

    Private Sub StartForm()
        ' A fresh GUID makes the console title unique, so FindWindow by title finds this process's
        ' own console window and no other.
        Console.Title = Guid.NewGuid().ToString()

        If SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Windows Then
            Dim windowHande As IntPtr = FindWindow(Nothing, Console.Title)
            If windowHande <> IntPtr.Zero Then
                ' Command 0 is SW_HIDE, so the console window is hidden while the form is shown.
                ShowWindow(windowHande, 0)
            End If
        End If

        ' Visual styles and the text-rendering default must be set before the first window is
        ' created; Application.Run then blocks until MainForm closes.
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Application.Run(New MainForm())
    End Sub

    Private Sub StartConsole()
        Dim program As New ServiceConsole()
        program.RunApplication()
    End Sub

    ''' <summary>
    ''' Wraps a pair of 16-bit values into a 4-byte value matching the native COORD, which is used
    ''' for the size field of InputRecord.
    ''' </summary>
    Public Structure Coordinate
        Public Pair As CoordinatePair

        Public Sub New(x As Short, y As Short)
            Pair = New CoordinatePair()
            Pair.X = x
            Pair.Y = y
        End Sub
    End Structure

    Public Structure CoordinatePair
        Public X As Short
        Public Y As Short
    End Structure

    Public Structure ButtonState
        Public Value As UInteger
    End Structure

    ''' <summary>
    ''' Matches the native INPUT_RECORD: a 16-bit event type at offset 0, then a union at offset 4
    ''' where every event structure overlaps, so only the member matching EventType holds meaningful
    ''' data.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)>
    Public Structure InputRecord
        <FieldOffset(0)>
        Public EventType As UShort
        <FieldOffset(4)>
        Public KeyEvent As KeyEventRecord
        <FieldOffset(4)>
        Public MouseEvent As MouseEventRecord
        <FieldOffset(4)>
        Public Size As Coordinate
        <FieldOffset(4)>
        Public Modifiers As ModifierState
        <FieldOffset(4)>
        Public Buttons As ButtonState
    End Structure

    ''' <summary>
    ''' Matches the native key event layout: a 4-byte BOOL at 0, three 16-bit fields at 4, 6 and 8,
    ''' a UTF-16 character at 10 and a 32-bit control-key mask at 12, 16 bytes in all.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit, CharSet:=CharSet.Unicode)>
    Public Structure KeyEventRecord
        <FieldOffset(0)>
        <MarshalAs(UnmanagedType.Bool)>
        Public KeyDown As Boolean
        <FieldOffset(4)>
        <MarshalAs(UnmanagedType.U2)>
        Public RepeatCount As UShort
        <FieldOffset(6)>
        <MarshalAs(UnmanagedType.U2)>
        Public VirtualKeyCode As UShort
        <FieldOffset(8)>
        <MarshalAs(UnmanagedType.U2)>
        Public VirtualScanCode As UShort
        <FieldOffset(10)>
        Public UnicodeChar As Char
        <FieldOffset(12)>
        <MarshalAs(UnmanagedType.U4)>
        Public ControlKeys As UInteger
    End Structure

    Public Structure ModifierState
        Public Value As UInteger
    End Structure

    ''' <summary>
    ''' Sequential layout: a 4-byte position followed by three 32-bit fields, matching the native
    ''' mouse event record.
    ''' </summary>
    Public Structure MouseEventRecord
        Public Position As CoordinatePair
        Public ButtonState As UInteger
        Public ControlKeyState As UInteger
        Public EventFlags As UInteger
    End Structure

End Module
