' Runs the ASP.NET application lifecycle for a site that reaches its SDK partly through reflection
' and through folders outside the application. At start it sets TLS and connection limits and
' reads the folder paths from app settings. It can also hook assembly resolution and an
' unhandled-exception registration, then makes two SDK startup calls and deletes stale view state
' and page cache files. Assembly resolution copies DLLs from the shared folder, or else from the
' MVC bin folder, into ~/Temp, skipping files whose MD5 hashes already match, and loads the Temp
' copy. Each request gets optional proxy debug logging and, off Windows, a page method path
' rewrite; on Unix an optional request limit ends the process.
Imports System.Configuration
Imports System.IO
Imports System.Web
Imports SolneZa.SDK.Web
Imports System.Threading
Imports System.Security.Cryptography
Namespace ASP
Public Class global_asax
    Inherits System.Web.HttpApplication
    ''' <summary>
    ''' Counts finished requests across all threads; it is only changed through Interlocked and is
    ''' reset to 0 when the WEB_MAX_REQUESTS limit is reached.
    ''' </summary>
    Private Shared _requestCount As Long = 0
    ''' <summary>
    ''' Serializes every copy into ~/Temp, from both the shared and MVC folders, so two resolves
    ''' cannot write the same DLL at once.
    ''' </summary>
    Private Shared _fileCopyLock As New Object()
    ''' <summary>
    ''' Set only after a full pass over the shared folder finishes with no failed copy; until then
    ''' each resolve repeats the pass.
    ''' </summary>
    Private Shared _copiedShared As Boolean = False
    ''' <summary>
    ''' These four paths are read once in Application_Start; a missing app setting leaves the field
    ''' Nothing.
    ''' </summary>
    Private Shared _sharedPath As String
    Private Shared _mvcPath As String
    Private Shared _tempPath As String
    Private Shared _cachePath As String

    Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' If the runtime rejects Tls12 (or Tls11) the assignment throws, so each Catch falls back
        ' to a smaller set, ending with Tls alone.
        Try
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls Or System.Net.SecurityProtocolType.Tls11 Or System.Net.SecurityProtocolType.Tls12
        Catch
            Try
                System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls Or System.Net.SecurityProtocolType.Tls11
            Catch
                System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls
            End Try
        End Try

        System.Net.ServicePointManager.DefaultConnectionLimit = Int32.MaxValue


        ' Handlers stay on unless TCA_CP_USE_HANDLERS is set to a non-empty value other than
        ' "true"; unset or "true" both keep them.
        Dim useHandlers As Boolean = True
        If (Not String.IsNullOrEmpty(System.Environment.GetEnvironmentVariable("TCA_CP_USE_HANDLERS"))) AndAlso System.Environment.GetEnvironmentVariable("TCA_CP_USE_HANDLERS") <> "true" Then
            useHandlers = False
        End If

        _sharedPath = ConfigurationManager.AppSettings("SolneZa.SharedPath")
        _mvcPath = ConfigurationManager.AppSettings("SolneZa.MVCPath")
        _tempPath = ConfigurationManager.AppSettings("SolneZa.TempPath")
        _cachePath = ConfigurationManager.AppSettings("SolneZa.CachePath")


        ' The handlers are registered before the reflection lookups below, so an SDK assembly
        ' outside the normal probing paths can be found through AssemblyResolveEventHandler.
        If useHandlers = True Then
            ' Always resolve assemblies from the temp folder
            AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf AssemblyResolveEventHandler
            AddHandler AppDomain.CurrentDomain.AssemblyLoad, AddressOf AssemblyLoadEventHandler

            ' Register the unhandled exception filter to invoke custom handlers when an application-level exception occurs
            RegisterUnhandledExceptionHandler()
        End If

        SyncLock Application
            Dim encryptionType As Type = Type.[GetType]("SolneZa.SDK.Security.Encryption, SolneZa.SDK")
            ' The string result is discarded; the call only makes the method run once, with a
            ' random GUID as input, while the Application lock is held.
            encryptionType.InvokeMember("EncryptString128Bit", System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.InvokeMethod, Nothing, Nothing, New Object() {Guid.NewGuid().ToString()})

            Dim webServiceManagerType As Type = Type.[GetType]("SolneZa.SDK.Remote.WebServices.WebServiceManager, SolneZa.SDK")
            webServiceManagerType.InvokeMember("ConfigureCertificatePolicy", System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.InvokeMethod, Nothing, Nothing, New Object() {})
        End SyncLock

        ' Purges view state and page cache files more than one day old, left from earlier runs.
        ClearViewState()
    End Sub

    Sub Application_End(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf AssemblyResolveEventHandler

        ClearViewState()
    End Sub

    ''' <summary>
    ''' The AspxDDoS hook runs before any error inspection or logging.
    ''' </summary>
    Sub Application_Error(ByVal sender As Object, ByVal e As EventArgs)
        AspxDDoS.Application_Error()

        Dim ex As Exception = Server.GetLastError
        ' Errors whose text mentions System.Web.HttpApplication.Tick are neither written to the
        ' console nor logged.
        Dim ignoreError As Boolean = ex.ToString.IndexOf("System.Web.HttpApplication.Tick") <> -1
        If Not ignoreError And System.Web.HttpContext.Current.IsDebuggingEnabled Then
            Dim currentColor As ConsoleColor = ConsoleColor.Black
            ' Each console color access is wrapped so a host whose console rejects color changes
            ' still gets the error text written.
            Try
                currentColor = Console.ForegroundColor
            Catch
            End Try
            Try
                Console.ForegroundColor = ConsoleColor.Red
            Catch
            End Try
            Console.Error.WriteLine(Server.GetLastError.ToString)
            Try
                Console.ForegroundColor = currentColor
            Catch
            End Try
        End If
        If Not ignoreError Then
            Dim logManagerType As Type = Type.[GetType]("SolneZa.SDK.LogManager, SolneZa.SDK")
            logManagerType.InvokeMember("WriteError", System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.InvokeMethod, Nothing, Nothing, New Object() {ex})
        End If
    End Sub

    Sub Application_BeginRequest(ByVal sender As Object, ByVal e As EventArgs)
        AspxDDoS.Application_BeginRequest()
        ' Only on non-Windows hosts, and only for requests with a query string and a JSON content
        ' type, is the page method path rewritten.
        If System.Environment.OSVersion.Platform <> PlatformID.Win32NT AndAlso Not String.IsNullOrEmpty(Request.Url.Query) AndAlso Request.ContentType.IndexOf("application/json", StringComparison.OrdinalIgnoreCase) <> -1 Then
            FixPageMethodRequest(Context, "aspx")
        End If

        Dim utilityType As Type = Type.[GetType]("SolneZa.SDK.Utility, SolneZa.SDK")
        ' Proxy logging runs on every request while IsWebProxyDebug returns True, so this adds one
        ' log entry per request.
        If CBool(utilityType.InvokeMember("IsWebProxyDebug", System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.InvokeMethod, Nothing, Nothing, Nothing)) Then
            Dim webProxyIPs() As String = utilityType.InvokeMember("GetWebProxyIps", System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.InvokeMethod, Nothing, Nothing, Nothing)
            Dim proxyHeader As String = utilityType.InvokeMember("GetWebProxyIpHeader", System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.InvokeMethod, Nothing, Nothing, Nothing)
            Dim proxyHeaderDebug As String = String.Empty
            If Not String.IsNullOrEmpty(Request.Headers(proxyHeader)) Then
                proxyHeaderDebug = String.Format(" {0}: {1}", proxyHeader, Request.Headers(proxyHeader))
            Else
                proxyHeaderDebug = String.Format(" {0}: not found or empty value", proxyHeader)
            End If
            ' "Proxy Detected" is True only when REMOTE_ADDR exactly matches one of the configured
            ' proxy addresses.
            Dim logMessage As String = String.Format("Proxy IP: {0} Request IP: {1} Proxy Detected: {2}{3}", String.Join(", ", webProxyIPs), System.Web.HttpContext.Current.Request.ServerVariables.Item("REMOTE_ADDR"), Array.IndexOf(webProxyIPs, System.Web.HttpContext.Current.Request.ServerVariables.Item("REMOTE_ADDR")) <> -1, proxyHeaderDebug)
            Dim logManagerType As Type = Type.[GetType]("SolneZa.SDK.LogManager, SolneZa.SDK")
            logManagerType.InvokeMember("WriteToLog", System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.InvokeMethod, Nothing, Nothing, New Object() {"WebProxy", logMessage, True, "WebProxy"})

        End If
    End Sub

    Sub Application_EndRequest(ByVal sender As Object, ByVal e As EventArgs)
        ' The whole body is wrapped so a failure, such as a non-numeric WEB_MAX_REQUESTS making
        ' CLng throw, never breaks the end of the request.
        Try
            AspxDDoS.Application_EndRequest()
            Dim count As Long = Interlocked.Increment(_requestCount)
            ' With WEB_MAX_REQUESTS at 1000, the request that raises the count to 1000 passes the
            ' check; CompareExchange resets the count to 0 only if no other thread changed it, so
            ' one thread starts the shutdown.
            If System.Environment.OSVersion.Platform = PlatformID.Unix AndAlso
                    Not String.IsNullOrEmpty(System.Environment.GetEnvironmentVariable("WEB_MAX_REQUESTS")) AndAlso
                        CLng(System.Environment.GetEnvironmentVariable("WEB_MAX_REQUESTS")) <= count AndAlso
                            Interlocked.CompareExchange(_requestCount, 0, count) = count Then
                ' Shutdown runs on its own thread so this request can finish before the process
                ' exits.
                Dim thread As New Threading.Thread(AddressOf KillWeb)
                thread.Start(Server.MapPath("~/RequestLimitReached"))
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Waits 50 ms, creates the RequestLimitReached marker file under the site root, then ends the
    ''' whole process with exit code 0.
    ''' </summary>
    Sub KillWeb(ByVal file)
        System.Threading.Thread.Sleep(50)
        System.IO.File.Create(file).Close()
        Environment.Exit(0)
    End Sub

    ''' <summary>
    ''' For "/Pages/Foo.aspx/GetData" the path is rewritten to "/Pages/Foo.aspx" with "/GetData" as
    ''' path info and the original query kept; paths ending in the extension are left unchanged.
    ''' </summary>
    Private Shared Sub FixPageMethodRequest(context As HttpContext, extension As String)
        Dim extenstionToSearch As String = "." & extension
        ' Requests to CookieLogin.aspx are not rewritten; their content type is cleared instead.
        If context.Request.Path.IndexOf("CookieLogin.aspx") <> -1 Then
            context.Request.ContentType = String.Empty
        ElseIf context.Request.Path.IndexOf(extenstionToSearch) <> -1 AndAlso Not context.Request.Path.EndsWith(extenstionToSearch) Then
            Dim fileIndex = context.Request.Path.IndexOf(extenstionToSearch)
            Dim pagePath = context.Request.Path.Substring(0, fileIndex + extenstionToSearch.Length)
            Dim methodName = context.Request.Path.Substring(fileIndex + extenstionToSearch.Length).Split("?")(0)
            context.RewritePath(pagePath, methodName, context.Request.Url.Query)
        End If
    End Sub

    ''' <summary>
    ''' Deletes only this session's view state files, those named "&lt;SessionID&gt;_*.txt".
    ''' </summary>
    Sub Session_End(ByVal sender As Object, ByVal e As EventArgs)
        ClearViewState(Session.SessionID)
    End Sub

    ''' <summary>
    ''' Returns the MD5 hash as uppercase hex without dashes; FileShare.ReadWrite lets the file be
    ''' read while another handle has it open for writing.
    ''' </summary>
    Private Shared Function GetFileMd5Hash(file As String) As String
        Using crypto As New MD5CryptoServiceProvider()
            Using stream = New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Return BitConverter.ToString(crypto.ComputeHash(stream)).Replace("-", String.Empty)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Only the simple name is used, so "SolneZa.SDK, Version=..., Culture=neutral" looks for
    ''' "SolneZa.SDK.dll". Version and key are ignored.
    ''' </summary>
    Friend Shared Function AssemblyResolveEventHandler(sender As Object, args As ResolveEventArgs) As Reflection.Assembly
        ' Build assembly filename
        Dim shortName As String = args.Name.Split(",")(0) & ".dll"

        ' Search for assembly in shared directory
        Dim arguments As New System.IO.DirectoryInfo(_sharedPath)
        If arguments.Exists Then
            ' All shared DLLs are copied to ~/Temp on the first resolve in the application domain.
            ' _copiedShared is set only when every copy succeeds, so failed copies are retried on a
            ' later resolve.
            SyncLock _fileCopyLock
                If Not _copiedShared Then
                    ' Copy shared files into temp directory
                    Dim sharedAssemblies() = arguments.GetFiles("*.dll")
                    Dim allCopied As Boolean = True
                    For Each [shared] In sharedAssemblies
                        Dim destDllPath = System.IO.Path.Combine(System.Web.HttpContext.Current.Server.MapPath("~/Temp"), [shared].Name)
                        Try
                            ' An existing Temp copy is overwritten only when its hash differs from
                            ' the source, so unchanged DLLs are not rewritten on each pass.
                            If System.IO.File.Exists(destDllPath) Then
                                Dim destHash = GetFileMd5Hash(destDllPath)
                                Dim sourceHash = GetFileMd5Hash([shared].FullName)
                                If destHash <> sourceHash Then
                                    [shared].CopyTo(destDllPath, True)
                                End If
                            Else
                                [shared].CopyTo(destDllPath, True)
                            End If
                            ' Copy Linux DLL interop file if present
                            If System.Environment.OSVersion.Platform = PlatformID.Unix AndAlso System.IO.File.Exists([shared].FullName & ".so") Then
                                ' On Unix a native companion "<dll>.so" beside the DLL is copied
                                ' too, always overwriting.
                                System.IO.File.Copy([shared].FullName & ".so", destDllPath & ".so", True)
                            End If
                        Catch
                            ' One failed copy keeps _copiedShared False, but the loop goes on to
                            ' the remaining DLLs.
                            allCopied = False
                        End Try
                    Next
                    _copiedShared = allCopied
                End If
            End SyncLock
            Dim argument As System.IO.FileInfo
            ' The first matching file ends the handler; the copy in ~/Temp is loaded, not the file
            ' in the shared folder.
            For Each argument In arguments.GetFiles(shortName)
                Dim fileName = System.IO.Path.Combine(System.Web.HttpContext.Current.Server.MapPath("~/Temp"), argument.Name)
                ' On runtime major version 2 the assembly is loaded by name from the Temp file;
                ' otherwise LoadFile loads that exact path.
                If System.Environment.Version.Major = 2 Then
                    Return Reflection.Assembly.Load(Reflection.AssemblyName.GetAssemblyName(fileName))
                End If
                Return Reflection.Assembly.LoadFile(fileName)
            Next
        End If

        ' The MVC bin folder is searched only when the shared folder is missing or has no file
        ' with this name.
        If Not String.IsNullOrEmpty(_mvcPath) Then
            ' Search for assembly in MVC bin directory
            Dim assembliesDirectory As New System.IO.DirectoryInfo(System.IO.Path.Combine(_mvcPath, "bin"))
            If assembliesDirectory.Exists Then
                Dim argument As System.IO.FileInfo
                For Each argument In assembliesDirectory.GetFiles(shortName)
                    ' Copy MVC bin file into temp directory
                    Dim fileName = System.IO.Path.Combine(System.Web.HttpContext.Current.Server.MapPath("~/Temp"), argument.Name)
                    ' Unlike the shared pass, only the requested DLL is copied here, and copy
                    ' errors are ignored, so loading proceeds with whatever file is in ~/Temp.
                    SyncLock _fileCopyLock
                        Try
                            If System.IO.File.Exists(fileName) Then
                                Dim destHash = GetFileMd5Hash(fileName)
                                Dim sourceHash = GetFileMd5Hash(argument.FullName)
                                If destHash <> sourceHash Then
                                    argument.CopyTo(fileName, True)
                                End If
                            Else
                                argument.CopyTo(fileName, True)
                            End If
                            ' Copy Linux DLL interop file if present
                            If System.Environment.OSVersion.Platform = PlatformID.Unix AndAlso System.IO.File.Exists(argument.FullName & ".so") Then
                                System.IO.File.Copy(argument.FullName & ".so", fileName & ".so", True)
                            End If
                        Catch
                        End Try
                    End SyncLock
                    Dim assemblyName As Reflection.AssemblyName = Reflection.AssemblyName.GetAssemblyName(fileName)
                    If System.Environment.Version.Major = 2 Then
                        Return Reflection.Assembly.Load(assemblyName)
                    End If
                    Return Reflection.Assembly.LoadFile(fileName)
                Next
            End If
        End If

        ' Nothing means this handler could not resolve the name, so the runtime's load fails
        ' unless another handler supplies the assembly.
        Return Nothing
    End Function

    Friend Shared Sub AssemblyLoadEventHandler(sender As Object, args As AssemblyLoadEventArgs)
    End Sub


    ''' <summary>
    ''' Deletes files whose last UTC write is more than one day before now from the ViewState folder
    ''' under _tempPath, and *.pagecache files from _cachePath. With the purge at noon, a file
    ''' written 25 hours earlier is deleted and one written 23 hours earlier stays.
    ''' </summary>
    Private Sub ClearViewState()
        Dim viewStateDirectory As New System.IO.DirectoryInfo(System.IO.Path.Combine(_tempPath, "ViewState"))
        Dim pageCacheDirectory As New System.IO.DirectoryInfo(_cachePath)
        Dim utcNow = Now.ToUniversalTime()
        Dim oldDate = utcNow.AddDays(-1)
        Try
            ' Each folder has its own Try, so an error in the view state folder does not stop the
            ' page cache purge, though it ends that folder's loop early.
            If viewStateDirectory.Exists Then
                Dim files() = viewStateDirectory.GetFiles
                For Each file As IO.FileInfo In files
                    If file.LastWriteTimeUtc < oldDate Then
                        file.Delete()
                    End If
                Next
            End If
        Catch
        End Try

        Try
            If pageCacheDirectory.Exists Then
                Dim files() = pageCacheDirectory.GetFiles("*.pagecache")
                For Each file As IO.FileInfo In files
                    If file.LastWriteTimeUtc < oldDate Then
                        file.Delete()
                    End If
                Next
            End If
        Catch
        End Try
    End Sub

    Private Sub ClearViewState(sessionId As String)
        Try
            Dim viewStateDirectory As New System.IO.DirectoryInfo(System.IO.Path.Combine(_tempPath, "ViewState"))
            If viewStateDirectory.Exists Then
                ' Files are matched only by the session ID prefix and the .txt extension; their
                ' age is not checked.
                Dim files() = viewStateDirectory.GetFiles(String.Format("{0}_*.txt", sessionId))
                Dim info As System.IO.FileInfo
                For Each info In files
                    info.Delete()
                Next
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Looks the SDK type up by name and calls its public static Register method with no arguments.
    ''' </summary>
    Private Sub RegisterUnhandledExceptionHandler()
        Dim unhandledExceptionType As Type = Type.[GetType]("SolneZa.SDK.UnhandledExceptionManager, SolneZa.SDK")
        unhandledExceptionType.InvokeMember("Register", System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.InvokeMethod, Nothing, Nothing, Nothing)
    End Sub


End Class
End Namespace
