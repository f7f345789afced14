' Runs a script as a temporary batch, PowerShell or shell file in a child process, and passes
' values to it through environment variables. The constructor seeds the child environment with
' SOLNEZAPATH and then the host environment. AddVariable adds more entries, and SetScript stores
' the script text. Execute writes the file, picks the interpreter and either starts it directly or
' hands it to the service manager to run under given credentials, then waits with an optional
' timeout. Output reaches OutputReceived from redirected streams or from tailing an output file.
' Variables and script must be set before Execute, because all of them live in the single shared
' _process.StartInfo.
Imports System.Security.AccessControl
Imports SolneZa.Interfaces.Logging
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Security
Namespace Scripting.Engines
    ''' <summary>
    ''' One Process instance is kept for the engine's lifetime, and its
    ''' StartInfo.EnvironmentVariables serves as the variable store. Values added by AddVariable
    ''' therefore accumulate and are read back by GetVariable and Execute.
    ''' </summary>
    Public Class BatchEngine
        Implements IScriptingEngine
        Implements IDisposable

#Region " Fields "

        ''' <summary>
        ''' Starts empty, so an Execute without SetScript writes a file holding only the psexport_
        ''' lines.
        ''' </summary>
        Private _script As String = String.Empty
        ''' <summary>
        ''' Holds the exit code of the last direct run, or -1 when that process failed to start, and
        ''' is exposed through GetVariable("ExitCode").
        ''' </summary>
        Private _exitCode As Integer = 0
        ''' <summary>
        ''' WithEvents lets the Handles clause below wire the stream events to this instance.
        ''' </summary>
        Private WithEvents _process As New Process
        Private disposed As Boolean = False
#End Region

#Region " Constructors "

        Public Sub New()
            ' ShellExecute must stay off for StartInfo.EnvironmentVariables and stream redirection
            ' to take effect.
            _process.StartInfo.UseShellExecute = False

            'Set environment variables (legacy reasons)
            AddVariable("SOLNEZAPATH", IO.Path.GetFullPath(IO.Path.Combine(IO.Path.Combine(Utility.GetSharedPath(), "bin"), "bin")))
            ' Any failure while copying is swallowed, so the engine is still built, possibly with
            ' only part of the host environment copied.
            Try
                'Copy over current envrionment variables
                For Each key As DictionaryEntry In Environment.GetEnvironmentVariables
                    ' Entries already present, such as SOLNEZAPATH set just above, are kept rather
                    ' than replaced by the host environment.
                    If Not _process.StartInfo.EnvironmentVariables.ContainsKey(key.Key.ToString) Then
                        _process.StartInfo.EnvironmentVariables(key.Key.ToString) = key.Value.ToString
                    End If
                Next
            Catch
            End Try
        End Sub

#End Region

#Region " Events "

        ''' <summary>
        ''' Raised once per line when streams are redirected, or once per new chunk of the output
        ''' file when a run goes through credentials.
        ''' </summary>
        Public Event OutputReceived(data As String) Implements IScriptingEngine.OutputReceived
        ''' <summary>
        ''' Output handler to receive the data from the process
        ''' </summary>
        ''' <param name="sender">The sender object</param>
        ''' <param name="e">The event arguments</param>
        Private Sub _process_DataReceived(sender As Object, e As DataReceivedEventArgs) Handles _process.ErrorDataReceived, _process.OutputDataReceived
            ' .NET raises these events a final time with Data set to Nothing when a stream closes,
            ' so subscribers can receive Nothing.
            LogManager.Write(e.Data, LogType.Debug)
            RaiseEvent OutputReceived(e.Data)
        End Sub

#End Region

        ''' <summary>
        ''' Stores a value as environment variables under a sanitised name: colons and dots become
        ''' underscores, so "Job:Item.Name" is stored as "Job_Item_Name". A Nothing value is
        ''' ignored. Scripting objects are expanded into one string variable per entry, and
        ''' ObjectBase values load their own properties into the environment. Any other value is
        ''' stored through ToString.
        ''' </summary>
        Public Sub AddVariable(name As String, value As Object) Implements IScriptingEngine.AddVariable
            ' Colons are replaced first, so both the existence check and the stored key below
            ' already use the underscored form.
            name = name.Replace(":"c, "_"c)
            If value IsNot Nothing Then
                ' Each entry is added through a recursive call, so entry keys get the same
                ' sanitising. The value itself still falls through to the checks below.
                If GetType(IScriptingObject).IsAssignableFrom(value.GetType) Then
                    Dim objects As DictionaryEntry() = DirectCast(value, IScriptingObject).GetVariables(name)
                    For Each obj As DictionaryEntry In objects
                        If obj.Value IsNot Nothing Then
                            Me.AddVariable(CStr(obj.Key), obj.Value.ToString)
                        End If
                    Next
                End If
                ' ObjectBase writes its properties straight into the environment dictionary,
                ' prefixed with name. No plain entry is added for the object itself.
                If GetType(Objects.ObjectBase).IsAssignableFrom(value.GetType) Then
                    DirectCast(value, Objects.ObjectBase).LoadPropertyValues(name, _process.StartInfo.EnvironmentVariables, "")
                ElseIf _process.StartInfo.EnvironmentVariables.ContainsKey(name) Or _process.StartInfo.EnvironmentVariables.ContainsKey(name.Replace("."c, "_"c)) Then
                    If name = "SOLNEZAPATH" Then
                        _process.StartInfo.EnvironmentVariables(name) = value.ToString
                    Else
                        _process.StartInfo.EnvironmentVariables(name.Replace("."c, "_"c)) = value.ToString
                    End If
                Else
                    If name = "SOLNEZAPATH" Then
                        _process.StartInfo.EnvironmentVariables.Add(name, value.ToString)
                    Else
                        ' Add would throw on an existing key. That case is prevented here because
                        ' existing names take the branch above.
                        _process.StartInfo.EnvironmentVariables.Add(name.Replace("."c, "_"c), value.ToString)
                    End If
                End If
            End If
        End Sub

#Region " Dispose "

        ''' <summary>
        ''' The disposing flag is not consulted, and the process is released either way. A second
        ''' call finds disposed set and does nothing.
        ''' </summary>
        Protected Overridable Sub Dispose(disposing As Boolean)
            If Not disposed Then
                If _process IsNot Nothing Then
                    _process.Dispose()
                    _process = Nothing
                End If
            End If
            disposed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub

#End Region

#Region " Execute "

        ''' <summary>
        ''' Writes the script to a GUID-named temp file and runs it. The run happens either as a
        ''' direct child process or, when credentials carry a user, through the service manager as
        ''' that user. The direct branch throws on a nonzero exit code.
        ''' </summary>
        Public Function Execute(credentials As Credentials) As Integer Implements IScriptingEngine.Execute
            ' The markers are matched only at the very start of the text. "#!legacy" makes
            ' non-Windows hosts execute the file itself instead of PowerShell.
            Dim legacyscript As Boolean = _script.StartsWith("#!legacy")
            Dim scriptGuid As String = System.Guid.NewGuid.ToString()
            ' "#!pwsh" selects PowerShell only on Windows. On other hosts pwsh is chosen further
            ' down, regardless of this marker.
            Dim isWindowsPS As Boolean = _script.StartsWith("#!pwsh") And Environment.OSVersion.Platform = PlatformID.Win32NT
            ' Windows with "#!pwsh" gives "<guid>.ps1" and other Windows scripts give
            ' "<guid>.bat". Every other host gives "<guid>.sh".
            Dim file As New IO.FileInfo(IO.Path.Combine(Utility.GetTempPath, String.Format("{0}.{1}", scriptGuid, IIf(Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Windows, IIf(isWindowsPS, "ps1", "bat"), "sh"))))
            ' AppendText creates the file. The fresh GUID makes sure nothing is appended to an
            ' earlier script.
            Dim objStreamWriter As IO.StreamWriter = file.AppendText()
            Try
                If Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows Then
                    Dim powershellExports As String = String.Empty
                    Dim powershellExportVars As List(Of String) = New List(Of String)()
                    ' Each psexport_ variable is turned into an assignment line at the top of the
                    ' script and taken out of the child environment. For example, psexport_A with
                    ' value a&b becomes "set psexport_A=a^&b" in batch, and PowerShell doubles
                    ' single quotes so it's becomes 'it''s'. Values containing a line feed get no
                    ' line but are still removed.
                    For Each key As DictionaryEntry In _process.StartInfo.EnvironmentVariables
                        If CStr(key.Key).StartsWith("psexport_", StringComparison.OrdinalIgnoreCase) Then
                            If CStr(key.Value).IndexOf(ControlChars.Lf) = -1 Then
                                If isWindowsPS Then
                                    powershellExports += String.Format("$Env:{0}='{1}'{2}", key.Key, CStr(key.Value).Replace("'", "''"), Environment.NewLine)
                                Else
                                    powershellExports += String.Format("set {0}={1}{2}", key.Key, CStr(key.Value).Replace("%", "%%").Replace("|", "^|").Replace("<", "^<").Replace(">", "^>").Replace("&", "^&"), Environment.NewLine)
                                End If
                            End If
                            powershellExportVars.Add(CStr(key.Key))
                        End If
                    Next
                    ' Removal happens in a separate pass because changing the dictionary while it
                    ' is being enumerated would throw.
                    For Each removeKey As String In powershellExportVars
                        _process.StartInfo.EnvironmentVariables.Remove(removeKey)
                    Next
                    ' Echo is turned off around the set lines so cmd does not print them, then
                    ' turned back on for the script body.
                    If Not isWindowsPS Then
                        objStreamWriter.WriteLine("@echo off")
                    End If
                    objStreamWriter.Write(powershellExports)
                    If Not isWindowsPS Then
                        objStreamWriter.WriteLine("@echo on")
                    End If
                End If
                objStreamWriter.Write(_script)
                ' The file is closed before it is started so its contents are flushed and it is
                ' not held open. The Finally disposes it if writing failed.
                objStreamWriter.Close()
            Finally
                If objStreamWriter IsNot Nothing Then objStreamWriter.Dispose()
            End Try
            ' SOLNEZAPATH becomes the working directory only if it exists. Otherwise the default
            ' is kept.
            Dim workingDirectory As String = CStr(GetVariable("SOLNEZAPATH"))
            If Not String.IsNullOrEmpty(workingDirectory) AndAlso IO.Directory.Exists(workingDirectory) Then
                _process.StartInfo.WorkingDirectory = workingDirectory
            End If

            ' Read from the host environment, not the child one, and used only on non-Windows
            ' hosts.
            Dim powershellPath As String = Environment.GetEnvironmentVariable("POWERSHELL")
            If Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows Then
                If isWindowsPS Then
                    _process.StartInfo.FileName = "powershell"
                    _process.StartInfo.Arguments = String.Format("-file ""{0}""", file.FullName)
                Else
                    ' The batch file is started as the executable itself, with no arguments.
                    _process.StartInfo.FileName = file.FullName
                End If
            Else
                ' Host values overwrite child entries of the same name, including any set through
                ' AddVariable.
                For Each key As DictionaryEntry In Environment.GetEnvironmentVariables
                    _process.StartInfo.EnvironmentVariables(CStr(key.Key)) = CStr(key.Value)
                Next
                ' A HOME that is missing or empty is filled in. If the lookup throws, it falls
                ' back to /root for root and to /home/<name> for anyone else.
                If Not _process.StartInfo.EnvironmentVariables.ContainsKey("HOME") OrElse String.IsNullOrEmpty(_process.StartInfo.EnvironmentVariables.Item("HOME")) Then
                    Try
                        _process.StartInfo.EnvironmentVariables.Item("HOME") = Misc.Linux.GetUserHome(System.Security.Principal.WindowsIdentity.GetCurrent().Name)
                    Catch
                        'Set the HOME to /root so bash profile/rc are loaded for root
                        If Misc.Linux.IsRoot() Then
                            _process.StartInfo.EnvironmentVariables.Item("HOME") = "/root"
                        Else
                            _process.StartInfo.EnvironmentVariables.Item("HOME") = $"/home/{System.Security.Principal.WindowsIdentity.GetCurrent().Name}"
                        End If
                    End Try
                End If

                ' pwsh is searched in this order: POWERSHELL, /usr/bin/pwsh, /usr/local/bin/pwsh.
                ' When none is found, every script is executed as a file.
                If String.IsNullOrEmpty(powershellPath) Then
                    If IO.File.Exists("/usr/bin/pwsh") Then
                        powershellPath = "/usr/bin/pwsh"
                    ElseIf IO.File.Exists("/usr/local/bin/pwsh") Then
                        powershellPath = "/usr/local/bin/pwsh"
                    End If
                End If
                ' The file is made executable in both cases, which direct execution needs.
                Misc.Linux.MakeExecutable(file.FullName)
                If legacyscript Or String.IsNullOrEmpty(powershellPath) Then
                    _process.StartInfo.FileName = file.FullName
                Else
                    _process.StartInfo.FileName = powershellPath
                    _process.StartInfo.Arguments = file.FullName
                End If

            End If
            ' returnValues decides whether output is streamed back through OutputReceived.
            Dim returnValues As Boolean = False
            Dim isWebRequest As Boolean = False
            Dim taskTimeout As Integer = 0
            Dim consoleDisabledStr As String = Utility.AppSettings.Get("Scripting.ConsoleDisabled")
            Dim taskTimeoutStr As String = Utility.AppSettings.Get("Scripting.TaskTimeout")
            ' CBool throws for text that is not a recognised boolean.
            If Not String.IsNullOrEmpty(consoleDisabledStr) Then
                isWebRequest = CBool(consoleDisabledStr)
            End If
            ' Seconds are converted to milliseconds, so "30" becomes 30000. CInt rounds fractional
            ' text, so "1.5" becomes 2000. Zero means wait without limit.
            If Not String.IsNullOrEmpty(taskTimeoutStr) AndAlso IsNumeric(taskTimeoutStr) Then
                taskTimeout = CInt(taskTimeoutStr) * 1000
            End If
            ' With debug on, output is returned unless Scripting.ConsoleDisabled is true. With
            ' debug off, it is returned only in a web service environment.
            If Utility.IsDebugEnabled Then
                returnValues = Not isWebRequest
                If Not returnValues AndAlso Utility.IsDebugEnabled() Then LogManager.Write("Return values is disabled for web requests.  To enable this you must set Scripting.ConsoleDisabled to false in web.config.", LogType.Debug)
            ElseIf Utility.IsWebServiceEnvironment() Then
                returnValues = True
            End If
            'Execute through the service manager if a credentials object was passed.
            If credentials IsNot Nothing AndAlso Not String.IsNullOrEmpty(credentials.User) Then
                ' file2 is a wrapper that runs the script and redirects its output into file3,
                ' "<guid>.out". All three share the GUID.
                Dim file2 As New IO.FileInfo(IO.Path.Combine(Utility.GetTempPath, String.Format("{0}_run.{1}", scriptGuid, IIf(Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows, "bat", "sh"))))
                Dim file3 As New IO.FileInfo(IO.Path.Combine(Utility.GetTempPath, String.Format("{0}.out", scriptGuid)))
                Dim objStreamWriter2 As IO.StreamWriter = file2.AppendText()
                Try
                    If Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows Then
                        Dim windowsCommand As String = If(isWindowsPS, String.Format("powershell -file ""{0}""", file.Name), String.Format("""{0}""", file.Name))
                        ' When output is returned, stdin is emptied and only stdout goes to the
                        ' .out file. Otherwise stdout and stderr are both written there.
                        If returnValues Then
                            objStreamWriter2.WriteLine("cmd /c {0} <nul > ""{1}.out""", windowsCommand, scriptGuid)
                        Else
                            objStreamWriter2.WriteLine("cmd /c {0} >""{1}.out"" 2>&1", windowsCommand, scriptGuid)
                        End If
                    Else
                        ' Relative file names assume the wrapper runs next to the script, which
                        ' holds because all three files are moved into one directory below.
                        Dim linuxCommand As String = If(legacyscript Or String.IsNullOrEmpty(powershellPath), "./" & file.Name, String.Format("{0} {1}", powershellPath, file.Name))
                        If returnValues Then
                            objStreamWriter2.WriteLine("{0} <&- > ""{1}.out""", linuxCommand, scriptGuid)
                        Else
                            objStreamWriter2.WriteLine("{0} >""{1}.out"" 2>&1", linuxCommand, scriptGuid)
                        End If
                        Misc.Linux.MakeExecutable(file2.FullName)
                    End If
                    objStreamWriter2.Close()
                Finally
                    If objStreamWriter2 IsNot Nothing Then objStreamWriter2.Dispose()
                End Try
                ' The output file is created empty now so it can be given permissions, moved, and
                ' opened by the tail before the script writes to it.
                file3.OpenWrite().Close()
                If Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows Then
                    Dim homeDir As New IO.DirectoryInfo($"C:\home\{credentials.User}")
                    If Not homeDir.Exists Then homeDir.Create()
                    ' For each file, inherited permissions are cut off and full control is granted
                    ' to the user, SYSTEM and Administrators. The file is then moved into the
                    ' user's home directory.
                    For Each f As IO.FileInfo In {file, file2, file3}
                        Dim acl = f.GetAccessControl
                        Dim accessRules = acl.GetAccessRules(includeExplicit:=True, includeInherited:=True, targetType:=GetType(System.Security.Principal.NTAccount))
                        acl.SetAccessRuleProtection(isProtected:=True, preserveInheritance:=False)
                        acl.AddAccessRule(New FileSystemAccessRule(credentials.User, FileSystemRights.FullControl, AccessControlType.Allow))
                        acl.AddAccessRule(New FileSystemAccessRule(New System.Security.Principal.SecurityIdentifier(System.Security.Principal.WellKnownSidType.LocalSystemSid, Nothing),
                                                                   FileSystemRights.FullControl, AccessControlType.Allow))
                        acl.AddAccessRule(New FileSystemAccessRule(New System.Security.Principal.SecurityIdentifier(System.Security.Principal.WellKnownSidType.BuiltinAdministratorsSid, Nothing),
                                                                   FileSystemRights.FullControl, AccessControlType.Allow))
                        f.SetAccessControl(acl)
                        ' MoveTo updates the FileInfo to the new location, so the later uses of
                        ' FullName, Directory and Delete refer to the moved file.
                        f.MoveTo(IO.Path.Combine(homeDir.FullName, f.Name))
                        f.Refresh()
                    Next
                Else
                    'homeDir is the user's home directory
                    Dim homeDir = String.Format("{0}", Misc.Linux.GetUserHome(credentials.User))
                    ' The files are moved into a .solneza folder in the user's home, and that
                    ' folder and the home are handed to the user.
                    Dim scriptsDir As New IO.DirectoryInfo(IO.Path.Combine(homeDir, ".solneza"))
                    If Not scriptsDir.Exists Then scriptsDir.Create()
                    For Each f As IO.FileInfo In {file, file2, file3}
                        f.MoveTo(IO.Path.Combine(scriptsDir.FullName, f.Name))
                        f.Refresh()
                    Next
                    If Misc.Linux.GetOwner(homeDir) <> credentials.User Then
                        'Change home dir owner if it isn't right
                        Misc.Linux.SetDirectoryOwner(homeDir, credentials.User, False)
                    End If
                    Misc.Linux.SetDirectoryOwner(scriptsDir.FullName, credentials.User, True)
                End If
                If Utility.IsDebugEnabled() Then
                    If taskTimeout > 0 Then
                        LogManager.Write(String.Format("Executing {0} under credentials {1} with timeout of {2} seconds.", IO.Path.GetFileName(file.FullName), credentials.User, taskTimeout / 1000.0), LogType.Debug)
                    Else
                        LogManager.Write(String.Format("Executing {0} under credentials {1}.", IO.Path.GetFileName(file.FullName), credentials.User), LogType.Debug)
                    End If
                End If
                Dim processID As Integer
                If Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Linux Then
                    ' On Linux the full child environment is passed on. The Windows calls pass no
                    ' variables, so there only the psexport_ lines written into the file travel
                    ' with the script.
                    Dim variables As Dictionary(Of String, String) = New Dictionary(Of String, String)()
                    For Each key As String In _process.StartInfo.EnvironmentVariables.Keys
                        variables(key) = _process.StartInfo.EnvironmentVariables(key)
                    Next
                    processID = Remote.ServiceManager.GetInstance().Execute(credentials, _process.StartInfo.WorkingDirectory, file2.FullName, file2.Directory.FullName, variables)
                Else
                    If AppDomainManager.IsDefaultAppDomain Then
                        processID = Remote.ServiceManager.GetInstance().Execute(credentials, _process.StartInfo.WorkingDirectory, file2.FullName, file2.Directory.FullName, New Dictionary(Of String, String)())
                    Else
                        processID = MonitorConfiguration.ThisServer.ServiceManagerService.Execute(credentials.User, credentials.Password, _process.StartInfo.WorkingDirectory, file2.FullName, file2.Directory.FullName, String.Empty)
                    End If
                End If
                If Utility.IsDebugEnabled() Then LogManager.Write(String.Format("Process ID: {0} Executed on behalf of user: {1}", processID, credentials.User), LogType.Debug)
                ' A processID of zero or less is treated as a failed start.
                If processID > 0 Then
                    Dim outputTail As Misc.Tail = Nothing
                    If returnValues Then
                        ' The tail reports new text in the output file through OutputReceived
                        ' while the script runs.
                        outputTail = New Misc.Tail(file3.FullName, True)
                        AddHandler outputTail.NewFileContentsAvailable, AddressOf Tail_NewFileContentsAvailable
                        outputTail.HtmlEncode = False
                        outputTail.StartTail()
                    End If
                    Try
                        If Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Linux Then
                            Dim execSplit = Stopwatch.StartNew()
                            Dim procDir As String = $"/proc/{processID}"
                            ' Polls every 100 ms until /proc/<pid> disappears or the timeout
                            ' passes. With a 30000 ms timeout, that is about 300 checks before the
                            ' kill.
                            Do
                                Threading.Thread.Sleep(100)
                                If taskTimeout > 0 AndAlso execSplit.ElapsedMilliseconds > taskTimeout Then
                                    Exit Do
                                End If
                            Loop While IO.Directory.Exists(procDir)
                            ' A directory still present after the loop means the loop ended on the
                            ' timeout, so the whole process tree is killed.
                            If IO.Directory.Exists(procDir) Then
                                Misc.Linux.KillProcessTree(processID)
                                If Utility.IsDebugEnabled() Then LogManager.Write("Timeout reached.", LogType.Debug)
                            End If
                        Else
                            ' GetProcessById throws if the process has already ended. The Catch
                            ' below logs that and carries on.
                            Using _rProcess As Process = Process.GetProcessById(processID)
                                If Not _rProcess.HasExited Then
                                    If taskTimeout > 0 Then
                                        _rProcess.WaitForExit(taskTimeout)
                                        If Not _rProcess.HasExited Then
                                            Misc.Windows.KillProcessTree(_rProcess.Id)
                                            If Utility.IsDebugEnabled() Then LogManager.Write("Timeout reached.", LogType.Debug)
                                        End If
                                    Else
                                        _rProcess.WaitForExit()
                                    End If
                                End If
                            End Using
                        End If
                    Catch ex As Exception
                        If Utility.IsDebugEnabled Then LogManager.WriteError(ex)
                    End Try
                    ' The tail is stopped only after the wait, so output written while the script
                    ' ran has been reported.
                    If outputTail IsNot Nothing Then
                        outputTail.StopTail()
                        RemoveHandler outputTail.NewFileContentsAvailable, AddressOf Tail_NewFileContentsAvailable
                    End If
                Else
                    If Utility.IsDebugEnabled Then LogManager.Write("The process failed to start.", LogType.Debug)
                End If
                ' With debug on, all three files are kept for inspection. Failed deletes are
                ' ignored.
                If Not Utility.IsDebugEnabled Then
                    For Each f As IO.FileInfo In {file, file2, file3}
                        Try
                            f.Delete()
                        Catch
                        End Try
                    Next
                End If
            Else
                If Utility.IsDebugEnabled Then
                    If taskTimeout > 0 Then
                        LogManager.Write(String.Format("Executing {0} with timeout of {1} seconds.", IO.Path.GetFileName(file.FullName), taskTimeout / 1000.0), LogType.Debug)
                    Else
                        LogManager.Write(String.Format("Executing {0}.", IO.Path.GetFileName(file.FullName)), LogType.Debug)
                    End If
                End If
                ' Stdin is redirected too so it can be closed right after start, which gives any
                ' read from input an immediate end of file.
                If returnValues Then
                    _process.StartInfo.RedirectStandardError = True
                    _process.StartInfo.RedirectStandardOutput = True
                    _process.StartInfo.RedirectStandardInput = True
                    If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                        ' UTF-8 decoding is set on Windows only.
                        _process.StartInfo.StandardOutputEncoding = System.Text.Encoding.UTF8
                        _process.StartInfo.StandardErrorEncoding = System.Text.Encoding.UTF8
                    End If
                    _process.EnableRaisingEvents = True
                End If
                If _process.Start() Then
                    If returnValues Then
                        _process.BeginErrorReadLine()
                        _process.BeginOutputReadLine()
                        ' The asynchronous reads must begin after Start, and they feed
                        ' _process_DataReceived.
                        _process.StandardInput.Close()
                    End If
                    If taskTimeout = 0 Then
                        _process.WaitForExit()
                    Else
                        ' On timeout the whole process tree is killed, so children started by the
                        ' script stop as well.
                        _process.WaitForExit(taskTimeout)
                        If Not _process.HasExited Then
                            If Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows Then
                                Misc.Windows.KillProcessTree(_process.Id)
                            Else
                                Misc.Linux.KillProcessTree(_process.Id)
                            End If
                            If Utility.IsDebugEnabled() Then LogManager.Write("Timeout reached.", LogType.Debug)
                        End If
                    End If
                    _exitCode = _process.ExitCode
                    If Utility.IsDebugEnabled Then LogManager.Write(String.Format("Exit code: {0}", _exitCode), LogType.Debug)
                Else
                    ' -1 marks a start that produced no process, and it leads to the exception
                    ' below.
                    _exitCode = -1
                    If Utility.IsDebugEnabled Then LogManager.Write("The process failed to start.", LogType.Debug)
                End If
                If Not Utility.IsDebugEnabled Then
                    file.Delete()
                End If
                ' A nonzero code is raised as an exception, so this branch returns only 0. The
                ' code stays readable afterwards through GetVariable("ExitCode").
                If _exitCode <> 0 Then
                    Throw New Exception(String.Format("Exit code: {0}", _exitCode))
                End If
            End If
            Return _exitCode
        End Function
        ''' <summary>
        ''' Forwards each chunk of text added to the output file, logging it first just as the
        ''' stream handler does.
        ''' </summary>
        Private Sub Tail_NewFileContentsAvailable(sender As Object, e As TailEventArgs)
            LogManager.Write(e.NewContent, LogType.Debug)
            RaiseEvent OutputReceived(e.NewContent)
        End Sub

#End Region

        Public Sub WriteToConsole(script As String) Implements IScriptingEngine.WriteToConsole
            ' Interactive console input is not supported by this engine.
            Throw New NotSupportedException
        End Sub

        ''' <summary>
        ''' "ExitCode" is served from the field. Other names are looked up as given, without the
        ''' colon and dot replacement AddVariable applies, and a missing name gives an empty string.
        ''' </summary>
        Public Function GetVariable(name As String) As Object Implements IScriptingEngine.GetVariable
            If name = "ExitCode" Then
                Return _exitCode
            Else
                If _process.StartInfo.EnvironmentVariables.ContainsKey(name) Then
                    Return _process.StartInfo.EnvironmentVariables(name)
                Else
                    Return String.Empty
                End If
            End If
        End Function
        Public Sub SetScript(script As String) Implements IScriptingEngine.SetScript
            _script = script
            ' Linux shells treat a trailing carriage return as part of each command, so CRLF line
            ' endings are turned into LF.
            If Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Linux Then
                _script = _script.Replace(ChrW(13) & ControlChars.Lf, ControlChars.Lf)
            End If
        End Sub
        ''' <summary>
        ''' No syntax checking is done, so every script passes.
        ''' </summary>
        Public Sub CheckSyntax(script As String) Implements IScriptingEngine.CheckSyntax
        End Sub

    End Class
End Namespace
