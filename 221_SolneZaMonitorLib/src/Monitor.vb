' Hosts the server manager: it starts and stops the server, routes console commands, imports
' certificates, maps uPnP ports, resolves assemblies from chunk folders and waits for the primary
' database. It also handles XML requests that add or remove remote servers. Many entry points pass
' their arguments, usually including Me, to CodeVirtualizer's interpreter with a fixed key string
' instead of running logic inline. State shared across the methods lives in MonitorConfiguration
' (Status, ThisServer, MasterServerId, ServerComponents), so Started, Stop and the request
' handlers all read and change the same values. AddServer and DeleteServer each check an admin
' user, open a per-thread database connection only when one was created for the call, release it
' in Finally, and return exception text instead of throwing.
Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography.X509Certificates
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Timers
Imports SolneZa.Interfaces.Database
Imports SolneZa.Interfaces.Logging
Imports SolneZa.Interfaces.Server
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security

Public Class Monitor

    ''' <summary>
    ''' WithEvents lets the Handles clause on KeepAliveTimer_Elapsed bind to whatever Timer instance
    ''' is assigned here; assigning a new Timer moves the handler with it.
    ''' </summary>
    Private WithEvents monitorMonitorTimer As System.Timers.Timer

    ''' <summary>
    ''' Bound through Handles to licence_project_25First, so each Elapsed tick of the assigned Timer
    ''' runs that handler on a thread-pool thread.
    ''' </summary>
    Private WithEvents licenseCheckTimer As System.Timers.Timer

    Private isShuttingDown As Boolean = False

    Private isUpdating As Boolean = False

    Private workerThread As Thread

    ''' <summary>
    ''' Exit condition of the dbKeepAlive loop. Nothing shown here sets it back to False, so a later
    ''' call to dbKeepAlive makes one attempt and returns whether or not that attempt succeeds.
    ''' </summary>
    Private isDatabaseConnected As Boolean = False

    Public ReadOnly Property Started As Boolean
        Get
            ' Only Running counts as started; while Stop is in progress the status is Stopping, so
            ' this reads False before shutdown finishes.
            Return MonitorConfiguration.Status = ServiceStatus.Running
        End Get
    End Property

    Public Sub StartConsole()
        ' The console start is carried out by the interpreter's Execute on the code stream from
        ' GetCodeStream, keyed by this string, with this instance as its only argument.
        CodeVirtualizer.GetInterpreter().Execute(CodeVirtualizer.GetCodeStream(), "2E*JH!AcDa", New Object() {Me})
    End Sub

    Public Sub StartService()
        ' Same hand-off as StartConsole with a different key, used for the service start path.
        CodeVirtualizer.GetInterpreter().Execute(CodeVirtualizer.GetCodeStream(), "2E*HR$8X@j", New Object() {Me})
    End Sub

    ''' <summary>
    ''' Blocks until the primary database answers. The UPDATE assigns LastPing to itself on the
    ''' master server's row, which proves the connection works without changing data.
    ''' </summary>
    Private Sub dbKeepAlive()
        Dim dbManager As IDatabaseProvider
        ' One provider is created before the loop and reused for every retry.
        dbManager = DatabaseManager.CreateDatabaseManager()
        Do
            Try
                dbManager.ExecuteNonQuery(String.Format("UPDATE tblServers SET LastPing=LastPing WHERE ServerID={0}", MonitorConfiguration.MasterServerId))
                ' The connection is closed right after the successful ping, so this method never
                ' leaves a connection open on success.
                dbManager.Disconnect()
                isDatabaseConnected = True
            Catch ex As Exception
                LogManager.Write("Primary database is down, waiting for reconnection", LogType.Warning)
                LogManager.Write(String.Format("Database Error: {0}", ex.ToString()), LogType.Warning)
                ' Retries every 5 seconds. A 1-minute outage produces about 12 pairs of warning
                ' lines, one of which carries the full exception text.
                Thread.Sleep(5000)
            End Try
        Loop Until isDatabaseConnected
    End Sub

    ''' <summary>
    ''' Empties the named subfolder of the runtime's Temporary ASP.NET Files. All files are deleted
    ''' first, then the folders that are left with no direct files.
    ''' </summary>
    Private Sub CleanPreviousCunks(baseFolder As String)

        ' The runtime directory depends on the framework version running, so the folder cleaned
        ' belongs to that version only.
        Dim CurrentFrameworkDir As String = RuntimeEnvironment.GetRuntimeDirectory()

        Dim TempFolderInfo As New DirectoryInfo(Path.Combine(CurrentFrameworkDir, "Temporary ASP.NET Files", baseFolder))

        If TempFolderInfo.Exists Then

            LogManager.WriteDebug($"Cleaning up Chunks on {baseFolder}")

            ' AllDirectories flattens the whole tree, so files in nested folders are deleted in
            ' the same pass.
            Dim Files = TempFolderInfo.GetFiles("*", SearchOption.AllDirectories)

            For Each f In Files
                Try
                    f.Delete()
                Catch
                    ' if a file cannot be deleted we just leave it there.
                End Try

            Next

            ' Folders are listed after the file pass, so a folder still holding files is one whose
            ' files could not be deleted. The test looks only at a folder's direct files. A folder
            ' holding only subfolders counts as empty and Delete(True) removes it recursively, and
            ' a failure there is swallowed.
            Dim Directories = TempFolderInfo.GetDirectories("*", SearchOption.AllDirectories)

            For Each d In Directories
                If d.GetFiles("*").Length = 0 Then
                    Try
                        d.Delete(True)
                    Catch
                        ' if a directory cannot be deleted we just leave it there.
                    End Try
                End If
            Next

        End If

    End Sub

    Private Sub originalCleanPreviousChunks(mode As MonitorMode)
        ' Passes this instance and the mode to the interpreter under its own key.
        CodeVirtualizer.GetInterpreter().Execute(CodeVirtualizer.GetCodeStream(), "2E*I?J28l6", New Object() {Me, mode})
    End Sub

    ''' <summary>
    '''     Returns the IP addresses assigned to this computer from .Net
    ''' </summary>
    ''' <returns>Array of Strings containing IP Addresses</returns>
    Private Function GetLocalIPAddresses() As String()
        ' On success the result always starts with the loopback address. If host lookup fails, the
        ' result is an empty array without loopback.
        Try
            Dim ipaddresses As List(Of String) = New List(Of String)(New String() {"127.0.0.1"})

            For Each address As IPAddress In System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList
                Dim s As String = address.ToString()
                If s <> String.Empty Then
                    ' IPv4 addresses are added unchanged and deduplicated.
                    If address.AddressFamily = AddressFamily.InterNetwork Then
                        If Not ipaddresses.Contains(s) Then
                            ipaddresses.Add(s)
                        End If
                    Else
                        ' For other families the scope suffix after % is cut off, so "fe80::1%12"
                        ' becomes "fe80::1". Deduplication happens after the cut, so the same
                        ' link-local address seen on two interfaces appears once.
                        If s.IndexOf("%") <> -1 Then
                            s = s.Substring(0, s.IndexOf("%"))
                        End If
                        If Not ipaddresses.Contains(s) Then
                            ipaddresses.Add(s)
                        End If
                    End If
                End If
            Next

            Return ipaddresses.ToArray()
        Catch ex As Exception
            LogManager.WriteError(New Exception("Unable to get local ip addresses", ex))
            Return New String() {}
        End Try
    End Function

    Friend Shared Function ResolveAssemblyFromFolders(sender As Object, e As ResolveEventArgs) As [Assembly]
        Dim baseAssembly As String = e.Name.Split(New Char() {","c})(0) & ".dll"
        ' The chunks folder must exist under the current directory; Directory.GetDirectories
        ' throws DirectoryNotFoundException otherwise.
        Dim chunkdirs As String() = Directory.GetDirectories("chunks")
        For Each chunkdir As String In chunkdirs
            Dim chunkDirInfo As DirectoryInfo = New DirectoryInfo(chunkdir)
            Dim chunkfiles As FileInfo() = chunkDirInfo.GetFiles(baseAssembly)
            For Each chunkFileInfo As FileInfo In chunkfiles
                ' On a version 2 runtime the assembly is loaded by name through the normal load
                ' context; otherwise LoadFile loads that exact file. Either way the loop returns
                ' on the first matching file, so folder order decides which copy wins.
                If Environment.Version.Major = 2 Then
                    Return [Assembly].Load(AssemblyName.GetAssemblyName(chunkFileInfo.FullName))
                End If
                Return [Assembly].LoadFile(chunkFileInfo.FullName)
            Next
        Next
        ' Returning Nothing lets the runtime report the load failure or try other resolvers.
        Return Nothing
    End Function

    Private Shared Sub RunStartupHook()
        ' Shared hook with no arguments; Nothing is passed as the argument array.
        CodeVirtualizer.GetInterpreter().Execute(CodeVirtualizer.GetCodeStream(), "2E*HP#Vn(g", Nothing)
    End Sub

    Friend Shared Sub RunShutdownHook()
        CodeVirtualizer.GetInterpreter().Execute(CodeVirtualizer.GetCodeStream(), "2E*I!DDEn#", Nothing)
    End Sub

    Private Sub RunServiceHook()
        ' Passes this instance so the interpreted code can reach instance members.
        CodeVirtualizer.GetInterpreter().Execute(CodeVirtualizer.GetCodeStream(), "2E*JUDDNt$", New Object() {Me})
    End Sub

    Private Sub WatchChunkFault()
        ' Blocks the calling thread for 30 seconds before asking for a refresh.
        Thread.Sleep(30000)
        InvokeRefreshHook()
    End Sub

    ''' <summary>
    ''' DeviceFound handler that asks the uPnP device to forward the standard and secure ports, with
    ''' the external port equal to the internal port.
    ''' </summary>
    Private Sub uPnPVerifyPortForwarding_DeviceFound(sender As Object, e As EventArgs)
        uPnP.CreatePortMap(uPnP.IpProtocol.TCP, MonitorConfiguration.ThisServer.StandardPort, MonitorConfiguration.ThisServer.StandardPort)
        uPnP.CreatePortMap(uPnP.IpProtocol.TCP, MonitorConfiguration.ThisServer.SecurePort, MonitorConfiguration.ThisServer.SecurePort)

        If Utility.IsMonoEnvironment Then
            ' Under Mono a third port is also mapped. CUSTOM_PORT=9090 maps 9090, while an unset
            ' or non-numeric value such as "abc" keeps 8080.
            Dim customPort As Integer = 8080
            Dim customPortStr As String = Environment.GetEnvironmentVariable("CUSTOM_PORT")

            If Not String.IsNullOrEmpty(customPortStr) Then
                If IsNumeric(customPortStr) Then
                    customPort = CInt(customPortStr)
                End If
            End If

            uPnP.CreatePortMap(uPnP.IpProtocol.TCP, customPort, customPort)
        End If
    End Sub

    ''' <summary>
    ''' Verification counterpart of the DeviceFound handler. It checks the same set of ports with
    ''' the same CUSTOM_PORT rule, so the two handlers must stay in step when ports change.
    ''' </summary>
    Private Sub uPnP_VerifyForwardedPorts(sender As Object, e As EventArgs)
        uPnP.VerifyForwardedPort(uPnP.IpProtocol.TCP, MonitorConfiguration.ThisServer.StandardPort, MonitorConfiguration.ThisServer.StandardPort)
        uPnP.VerifyForwardedPort(uPnP.IpProtocol.TCP, MonitorConfiguration.ThisServer.SecurePort, MonitorConfiguration.ThisServer.SecurePort)

        If Utility.IsMonoEnvironment Then
            Dim customPort As Integer = 8080
            Dim customPortStr As String = Environment.GetEnvironmentVariable("CUSTOM_PORT")

            If Not String.IsNullOrEmpty(customPortStr) Then
                If IsNumeric(customPortStr) Then
                    customPort = CInt(customPortStr)
                End If
            End If

            uPnP.VerifyForwardedPort(uPnP.IpProtocol.TCP, customPort, customPort)
        End If
    End Sub

    ''' <summary>
    '''     Stops the server
    ''' </summary>
    Public Sub [Stop](updating As Boolean)

        ' Always ends by logging and setting Stopped, even after a caught exception, except when
        ' the server was already Stopped.
        Try
            ' This Return leaves the method entirely, skipping the closing log line as well, so a
            ' repeated Stop is silent.
            If MonitorConfiguration.Status = ServiceStatus.Stopped Then Return

            ' Setting Stopping first makes Started report False while components are still
            ' shutting down.
            MonitorConfiguration.Status = ServiceStatus.Stopping

            ' If uPnP Port Forwarding enabled try to remove port mappings.
            If (MonitorConfiguration.ThisServer.uPnPPortForwardingEnabled) Then
                ' The uPnP teardown has its own Try, so a device error is logged and component
                ' shutdown still runs. Handlers are detached before the mappings are deleted so
                ' discovery events cannot re-create them.
                Try
                    uPnP.StopDiscovery()
                    RemoveHandler uPnP.DeviceFound, AddressOf uPnPVerifyPortForwarding_DeviceFound
                    RemoveHandler uPnP.VerifyForwardedPorts, AddressOf uPnP_VerifyForwardedPorts
                    uPnP.DeletePortMap(uPnP.IpProtocol.TCP, MonitorConfiguration.ThisServer.StandardPort, MonitorConfiguration.ThisServer.StandardPort)
                    uPnP.DeletePortMap(uPnP.IpProtocol.TCP, MonitorConfiguration.ThisServer.SecurePort, MonitorConfiguration.ThisServer.SecurePort)
                Catch ex As Exception
                    LogManager.WriteError(ex)
                End Try
            End If

            ' Components are stopped in reverse list order. A component is stopped if it is
            ' running or runs in a separate process, but the monitor service entry is skipped
            ' unless the OS is Linux. Errors from one component are swallowed so the rest still
            ' stop.
            For i As Integer = MonitorConfiguration.ServerComponents.Count - 1 To 0 Step -1
                Dim c As ServerEnabledComponent = DirectCast(MonitorConfiguration.ServerComponents(i), ServerEnabledComponent)
                If (c.Status = ServiceStatus.Running Or c.SeparateProcess) AndAlso (Not (c.ComponentType = ServerComponentType.MonitorService) Or Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Linux) Then
                    Try
                        c.Stop()
                    Catch
                    End Try
                End If
            Next

            If Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows Then
                Misc.Windows.KillProcessTree()
            End If

            If Not updating Then
                ' The lock file is kept during an update and removed only on a normal Windows
                ' stop.
                If Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows Then File.Delete("TCServer.lock")
            End If

        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try

        ' IIf picks the localized label by IsMaster; both strings are fetched because IIf
        ' evaluates both arguments.
        LogManager.Write("Server Manager " & IIf(MonitorConfiguration.ThisServer.IsMaster, LocalStrings.GetString(159431060), LocalStrings.GetString(159431067)).ToString() & " stopped", LogType.Warning)
        MonitorConfiguration.Status = ServiceStatus.Stopped
    End Sub

    Public Sub AcceptConsoleCommands()
        ' In Docker the variable must equal "true" in any letter case; the method then never
        ' returns and keeps the thread alive with 100 ms sleeps.
        If Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Linux AndAlso Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("TCA_DOCKER")) _
            AndAlso Environment.GetEnvironmentVariable("TCA_DOCKER").ToLower() = "true" Then
            ' No CommandManager.AcceptConsoleCommands() in docker as we will interact only with the
            ' container IO not with the host OS

            Do
                Threading.Thread.Sleep(100)
            Loop
        Else
            CommandManager.AcceptConsoleCommands()
        End If
    End Sub

    ''' <summary>
    ''' Commands starting with "renvevo:" refresh the self-signed certificate for the host named in
    ''' the command; everything else goes to CommandManager.
    ''' </summary>
    Public Sub ExecuteConsoleCommand(ByVal command As String)

        ' Special commands for the monitor are handled here.
        If (command.StartsWith("renvevo:")) Then
            Try
                ' The parameter is the text after the last space, so "renvevo: host myhost" gives
                ' "myhost". With no space, LastIndexOf returns -1, the substring starts at 0, and
                ' the whole command becomes the host name.
                Dim CmdParam As String = command.Substring(command.LastIndexOf(" ") + 1)
                Dim currentOS = Misc.Server.GetCurrentOperatingSystem()
                Select Case currentOS
                    Case Objects.OperatingSystem.Windows
                        ImportSelfSignedCertificate(CmdParam)
                    Case Objects.OperatingSystem.Linux
                        ImportSelfSignedCertificateLinux(CmdParam)
                    Case Else
                        ' Other operating systems throw here, and the catch below logs it like any
                        ' import failure; the console caller never sees an exception.
                        Throw New NotImplementedException
                End Select

            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        Else
            CommandManager.ProcessCommand(command)
        End If

    End Sub

    ''' <summary>
    ''' Finds the matching certificate in the machine's personal store, then writes its thumbprint
    ''' to app config and database.config. It also marks this server for direct file transfer, binds
    ''' the certificate to the secure port and restarts the remote console. With no match, only the
    ''' first log line is written.
    ''' </summary>
    Private Shared Sub ImportSelfSignedCertificate(ByVal hostname As String)

        LogManager.Write(String.Format("Refreshing self-signed certificate for {0}", hostname), LogType.Information)

        ' If we get here, then we will have a local certificate so find it and create a binding.
        Dim store As X509Store = New X509Store(StoreName.My, StoreLocation.LocalMachine)
        ' The store is opened read-only and closed as soon as the matches are collected; later
        ' steps use the collected objects.
        store.Open(OpenFlags.ReadOnly)
        Dim lstCerts As List(Of X509Certificate2) = New List(Of X509Certificate2)()
        For Each cert As X509Certificate2 In store.Certificates
            ' A case-sensitive prefix match, so host "web" also selects certificates named
            ' "web01".
            If cert.FriendlyName.StartsWith(hostname) Then
                lstCerts.Add(cert)
            End If
        Next

        store.Close()

        If lstCerts.Count > 0 Then

            Dim latestCert As X509Certificate2 = Nothing

            ' Keeps the certificate with the latest NotAfter. Because the comparison is strict, a
            ' tie keeps the one listed first.
            For Each sc As X509Certificate2 In lstCerts

                If latestCert Is Nothing Then
                    latestCert = sc
                Else
                    If sc.NotAfter > latestCert.NotAfter Then
                        latestCert = sc
                    End If
                End If
            Next

            ' The same lowercase thumbprint is written to app settings, database.config and the
            ' HTTP binding, so all three agree.
            Dim sGuid As String = latestCert.Thumbprint.ToLower()
            Dim objConfig As System.Configuration.Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
            ' Remove before Add makes the key end up with exactly the new value instead of an
            ' appended second one.
            objConfig.AppSettings.Settings.Remove("RemoteConsoleCertHash")
            objConfig.AppSettings.Settings.Add("RemoteConsoleCertHash", sGuid)
            objConfig.Save(ConfigurationSaveMode.Modified)

            Dim dbConfig = New XmlField()
            dbConfig.LoadFromFile("database.config")

            dbConfig.SetValue("Database.DbRemoteThumb", sGuid)
            dbConfig.SaveToFile("database.config")

            ' update the server config
            MonitorConfiguration.ThisServer.DirectFileTransferHostname = hostname
            MonitorConfiguration.ThisServer.SupportsDirectFileTransfer = True
            MonitorConfiguration.ThisServer.Save()

            LogManager.Write(String.Format("Self-signed certificate with Subject Name '{0}' imported into TCA Certificate Store ", hostname), LogType.Information)

            Dim objHttpCfg = New HttpCfg
            ' The binding is made after both config files are saved, so a binding failure still
            ' leaves the new thumbprint stored.
            objHttpCfg.AddSslCertificate(MonitorConfiguration.ThisServer.SecurePort, sGuid)

            LogManager.Write(String.Format("Bound certificate {0} to port https://*:{1}/", hostname, MonitorConfiguration.ThisServer.SecurePort), LogType.Information)

            ' Reset remote console with new certificate!
            CommandManager.ProcessCommand("remoteconsole stop")
            ' The remote console is stopped, then restarted after a 10-second pause so it picks up
            ' the new certificate.
            System.Threading.Thread.Sleep(10000)
            CommandManager.ProcessCommand("remoteconsole start")

        End If

    End Sub

    ''' <summary>
    ''' Copies the host's key and certificate files from keys/ to fixed names and rewrites two
    ''' settings in ipfw.sh to the current directory. It then restores the script's executable bit
    ''' and owner, saves the server config and touches a restart marker.
    ''' </summary>
    Private Shared Sub ImportSelfSignedCertificateLinux(ByVal hostname As String)

        LogManager.Write(String.Format("Refreshing self-signed certificate for {0}", hostname), LogType.Information)

        ' The owner is read before the script is rewritten, so the rewritten file and the copied
        ' key files can be given that owner afterwards.
        Dim owner = Misc.Linux.GetOwner("ipfw.sh")
        Dim sh As String = File.ReadAllText("ipfw.sh")

        ' Copies overwrite their targets. A missing source file throws before the script is
        ' touched, and the error is logged by ExecuteConsoleCommand.
        File.Copy(String.Format("keys/{0}.key", hostname), "host.key", True)
        File.Copy(String.Format("keys/{0}.pem", hostname), LocalStrings.GetString(159431892), True)
        File.Copy(String.Format(LocalStrings.GetString(159431881), hostname), "host.cert", True)

        ' Each match is whitespace, then a non-space run ending in "ranch=%~dpn0_rr". The whole
        ' match, including the characters before "ranch", becomes one space plus ranch="<current
        ' directory>". The next line does the same for the storage setting.
        sh = Regex.Replace(sh, "\s+(\S+?)ranch=%~dpn0_rr", String.Format(" ranch=""{0}""", Directory.GetCurrentDirectory()))
        sh = Regex.Replace(sh, "\s+(\S+?)orage=%~dpn0_testcookies", String.Format(" storage=""{0}""", Directory.GetCurrentDirectory()))

        ' WriteAllText replaces the whole file, which is why the executable bit and owner are set
        ' again next.
        File.WriteAllText("ipfw.sh", sh)

        Misc.Linux.MakeExecutable("ipfw.sh")

        Misc.Linux.SetFileOwner("ipfw.sh", owner)
        Misc.Linux.SetFileOwner("host.key", owner)
        Misc.Linux.SetFileOwner("host.cert", owner)

        ' update the server config
        MonitorConfiguration.ThisServer.DirectFileTransferHostname = hostname
        MonitorConfiguration.ThisServer.SupportsDirectFileTransfer = True
        MonitorConfiguration.ThisServer.Save()

        ' The path is relative to the current directory. Create truncates an existing marker and
        ' Close releases the handle at once.
        File.Create("home/localhost/data/live_restart").Close()

    End Sub

    Public Sub WriteLine(msg As String)
        ' Console output is passed straight to CommandManager, as are WriteText and WritePrompt.
        CommandManager.WriteLine(msg)
    End Sub

    Public Sub WriteText(msg As String)
        CommandManager.WriteText(msg)
    End Sub

    Public Sub ProcessCommand(ByVal command As String)
        ' Unlike ExecuteConsoleCommand, this path goes through the interpreter with this instance
        ' and the raw command.
        CodeVirtualizer.GetInterpreter().Execute(CodeVirtualizer.GetCodeStream(), "2E*JG>r+/h", New Object() {Me, command})
    End Sub

    Public Sub WritePrompt()
        CommandManager.WritePrompt()
    End Sub

    ''' <summary>
    '''     Adds a 3rd party server to this environment.
    ''' </summary>
    Public Function AddServer(ByVal xml As String) As String
        ' Adds or updates a remote server from request XML and builds a config file for it. On
        ' success it returns the download URL, a line feed and the local temp path. ct is True
        ' only when this call created the thread connection, so Finally closes only what was
        ' opened here.
        Dim ct As Boolean
        Try
            ' Create a new database connection
            ct = DatabaseManager.CreateDatabaseManagerForThread()
            Dim db As IDatabaseProvider = DatabaseManager.CreateDatabaseManager()

            Dim masterServer As Objects.Server = Objects.Server.GetServerFromCache(MonitorConfiguration.MasterServerId)

            Dim data As New XmlField(xml)
            Dim user As User = User.GetUserByUserName(CType(data(LocalStrings.GetString(159432453)), String))

            ' Checks run in order: the user must exist, the password must match, and the user must
            ' be an admin. Each failure becomes returned exception text.
            If user Is Nothing Then Throw New Exception("Unable to find user")

            If Not user.ComparePassword(CType(data(LocalStrings.GetString(159432491)), String)) Then Throw New Exception("Invalid username and/or password.")

            If user.UserType <> UserType.Admin Then Throw New Exception("Invalid user.")

            ' Defaults for a new server. New servers are always marked Windows, which later
            ' selects path fixing and the config template.
            Dim currentServer As Objects.Server = New Objects.Server

            currentServer.CreatedBy = user.UserId
            currentServer.Enabled = True
            currentServer.IsMaster = False
            currentServer.OperatingSystem = Objects.OperatingSystem.Windows
            currentServer.MonitorVirtualDirectory = "SolneZa-Monitor"
            currentServer.PublicVirtualDirectory = "shared"
            currentServer.PrimaryIp = CType(data(LocalStrings.GetString(159432634)), String)

            Dim existingServer As Objects.Server
            LogManager.Write(String.Format("Creating server {0}", data(LocalStrings.GetString(159432634))), LogType.Information)
            Dim keyGenerate As Boolean = True

            ' The match is by PrimaryIp. An existing server replaces the new object, so the
            ' defaults above are dropped, its stored values are kept, and no new key is generated.
            For Each existingServer In Objects.Server.GetServers()
                If existingServer.PrimaryIp = currentServer.PrimaryIp Then
                    currentServer = existingServer
                    keyGenerate = False
                    Exit For
                End If
            Next

            ' Optional fields fall back to defaults: the name falls back to the IP, the datacenter
            ' to this server's, the firewall IP to empty, and the ports to 8880 and 8881. The
            ' firewall flag changes only when supplied, so an update keeps the stored value.
            If data.HasValue("Name") Then
                currentServer.Name = CType(data("Name"), String)
            Else
                currentServer.Name = currentServer.PrimaryIp
            End If

            If data.HasValue("DatacenterId") Then
                currentServer.DatacenterId = CType(data("DatacenterId"), Integer)
            Else
                currentServer.DatacenterId = MonitorConfiguration.ThisServer.DatacenterId
            End If

            If data.HasValue("FirewallIP") Then
                currentServer.FirewallIp = CType(data("FirewallIP"), String)
            Else
                currentServer.FirewallIp = String.Empty
            End If

            If data.HasValue("StandardPort") Then
                currentServer.StandardPort = CType(data("StandardPort"), Integer)
            Else
                currentServer.StandardPort = 8880
            End If

            If data.HasValue("SecurePort") Then
                currentServer.SecurePort = CType(data("SecurePort"), Integer)
            Else
                currentServer.SecurePort = 8881
            End If

            If data.HasValue("WindowsFirewallEnabled") Then
                currentServer.WindowsFirewallEnabled = CType(data("WindowsFirewallEnabled"), Boolean)
            End If

            If keyGenerate Then
                currentServer.GenerateKey()
            End If

            ' The server is saved before its ServerId is read for module settings and component
            ' rows.
            currentServer.Save()

            Dim settingsModuleId As String = LocalStrings.GetString(159432345)
            Dim moduleId As String = "SolneZa-Server"

            ' create and save required module settings

            Dim newField As New XmlField()
            ' Each supplied path is normalized for the target server's operating system before it
            ' is stored under its settings key.
            If data.HasValue(LocalStrings.GetString(159432354)) Then
                newField(LocalStrings.GetString(159428935)) = Misc.FileSystem.FixAbsolutePath(CType(data(LocalStrings.GetString(159432354)), String), currentServer.OperatingSystem)
            End If
            If data.HasValue(LocalStrings.GetString(159428979)) Then
                newField(LocalStrings.GetString(159446030)) = Misc.FileSystem.FixAbsolutePath(CType(data(LocalStrings.GetString(159428979)), String), currentServer.OperatingSystem)
            End If
            If data.HasValue(LocalStrings.GetString(159428884)) Then
                newField(LocalStrings.GetString(159428913)) = Misc.FileSystem.FixAbsolutePath(CType(data(LocalStrings.GetString(159428884)), String), currentServer.OperatingSystem)
                ' A third path also sets a flag, which the UnicastSource branch below sets too.
                newField.SetValue(LocalStrings.GetString(159428906), True)
            End If
            If data.HasValue("EnableVPS") Then newField("EnableVps") = data("EnableVPS")

            ' Accepts "profile:<n>" with the prefix in any case, which looks up a file server
            ' profile, or a plain numeric server id, which copies that server's delegation type.
            ' An empty value adds nothing.
            If data.HasValue("DelegationSource") Then
                Dim delegationSource As String = CType(data("DelegationSource"), String)
                If Not String.IsNullOrEmpty(delegationSource) Then
                    If delegationSource.StartsWith("profile:", StringComparison.InvariantCultureIgnoreCase) Then
                        ' "Profile:12" lowercases to "profile:12" and becomes "12". Replace
                        ' removes every occurrence of the prefix, not only the leading one.
                        Dim profileId As String = delegationSource.ToLower().Replace("profile:", String.Empty)
                        If Not IsNumeric(profileId) Then
                            Throw New Exception("Invalid profile id defined in delegation source")
                        End If

                        Dim fileServer As FileServer = New FileServer With {
                            .FileServerId = CInt(profileId)
                        }

                        If Not fileServer.Find Then Throw New Exception(LocalStrings.GetString(159429025))

                        newField.SetValue("DelegationSourceType", "Profile")
                        newField.SetValue("DelegationSourceTypeId", 2)
                        newField.SetValue("DelegationSourceId", profileId)
                    Else
                        ' treat as the server id of the server
                        If Not IsNumeric(delegationSource) Then
                            Throw New Exception("Invalid server id defined in delegation source")
                        End If

                        Dim tmpServer As Objects.Server = Objects.Server.GetServerFromCache(CInt(delegationSource))
                        If tmpServer Is Nothing Then
                            Throw New Exception(LocalStrings.GetString(159429025))
                        End If

                        ' For a server source, the type and type id are copied from that server's
                        ' own module settings, so the new server inherits its delegation kind.
                        Dim serverModuleField As XmlField = tmpServer.GetModuleSettings(moduleId)
                        newField.SetValue("DelegationSourceType", serverModuleField("DelegationType"))
                        newField.SetValue("DelegationSourceTypeId", serverModuleField("DelegationTypeId"))
                        newField.SetValue("DelegationSourceId", tmpServer.ServerId)
                    End If
                End If
            End If

            If data.HasValue("UnicastSource") Then
                ' The flag is set whenever the key is present, even if its value is empty.
                newField.SetValue(LocalStrings.GetString(159428906), True)

                Dim unicastSource As String = CType(data("UnicastSource"), String)
                If Not String.IsNullOrEmpty(unicastSource) Then
                    If unicastSource.StartsWith("profile:", StringComparison.InvariantCultureIgnoreCase) Then
                        Dim profileId As String = unicastSource.ToLower().Replace("profile:", String.Empty)
                        If Not IsNumeric(profileId) Then
                            Throw New Exception("Invalid profile id defined in unicast source")
                        End If

                        Dim fileServer As FileServer = New FileServer With {
                            .FileServerId = CInt(profileId)
                        }

                        If Not fileServer.Find Then Throw New Exception(LocalStrings.GetString(159428816))

                        newField.SetValue("UnicastSourceType", "Profile")
                        newField.SetValue("UnicastSourceTypeId", 2)
                        newField.SetValue("UnicastSourceId", profileId)
                    Else
                        ' treat as the server id of the server
                        If Not IsNumeric(unicastSource) Then
                            Throw New Exception("Invalid server id defined in unicast source")
                        End If

                        Dim tmpServer As Objects.Server = Objects.Server.GetServerFromCache(CInt(unicastSource))
                        If tmpServer Is Nothing Then
                            Throw New Exception(LocalStrings.GetString(159428816))
                        End If

                        Dim serverModuleField As XmlField = tmpServer.GetModuleSettings(moduleId)
                        ' The unicast type is read from the source server's DelegationType keys;
                        ' no separate unicast keys are consulted.
                        newField.SetValue("UnicastSourceType", serverModuleField("DelegationType"))
                        newField.SetValue("UnicastSourceTypeId", serverModuleField("DelegationTypeId"))
                        newField.SetValue("UnicastSourceId", tmpServer.ServerId)

                    End If
                End If
            End If

            ' All path, delegation and unicast values are written in one save, after every source
            ' check has passed.
            currentServer.SaveModuleSettings(moduleId, newField)

            ' Enable components
            For Each c As ModuleComponent In ModuleComponent.GetServerComponents()
                If c.ComponentType <> ServerComponentType.MonitorService Then
                    Dim sc As ServerEnabledComponent = New ServerEnabledComponent()
                    sc.ServerId = currentServer.ServerId
                    sc.ModuleId = c.ModuleId
                    sc.ComponentId = c.ComponentId

                    If Not sc.Find Then sc.Save()
                End If
            Next

            ' The settings module is written only when at least one of the two keys is supplied.
            If data.HasValue("UseMySqlDefaultDb") Or data.HasValue(LocalStrings.GetString(159429425)) Then
                Dim d = New XmlField()
                If data.HasValue("UseMySqlDefaultDb") Then d.SetValue("UseDefaultMySqlSettings", data.GetValue("UseMySqlDefaultDb"))
                If data.HasValue(LocalStrings.GetString(159429425)) Then d.SetValue(LocalStrings.GetString(159429599), data.GetValue(LocalStrings.GetString(159429425)))
                currentServer.SaveModuleSettings(settingsModuleId, d)
            End If

            Dim engineId As String = db.DatabaseEngineId
            Dim securityToken As String = Utility.AppSettings.Get("SecurityToken")
            Dim encryptedConnectionString As String = String.Empty
            Dim encryptedPassword As String = String.Empty
            ' CStr(False) gives the text "False"; the value goes into the config template as a
            ' string.
            Dim remoteConnectionEnabled As String = CStr(False)
            ' Remote database values default to this installation's database config, and request
            ' fields override them.
            Dim remoteDatabaseServer As String = Utility.GetDatabaseValue(LocalStrings.GetString(159429582))
            Dim remoteDatabaseUsername As String = Utility.GetDatabaseValue(LocalStrings.GetString(159429612))
            Dim remoteDatabasePassword As String = Utility.GetDatabaseValue(LocalStrings.GetString(159429504))
            Dim remoteDatabaseName As String = Utility.GetDatabaseValue(LocalStrings.GetString(159429541))

            If data.HasValue("RemoteDatabaseServer") Then remoteDatabaseServer = CType(data("RemoteDatabaseServer"), String)
            If data.HasValue("RemoteDatabaseUsername") Then remoteDatabaseUsername = CType(data("RemoteDatabaseUsername"), String)
            If data.HasValue("RemoteDatabasePassword") Then remoteDatabasePassword = CType(data("RemoteDatabasePassword"), String)
            If data.HasValue("RemoteDatabaseName") Then remoteDatabaseName = CType(data("RemoteDatabaseName"), String)
            ' The remote password is decrypted before the connection string is built, so a
            ' password given in the request must already be in encrypted form.
            If db.SupportsRemoteConnection AndAlso CBool(Utility.GetDatabaseValue("DbRemoteEnabled", CStr(False))) Then
                remoteConnectionEnabled = CStr(True)
                encryptedConnectionString = Encryption.EncryptString128Bit(String.Format(LocalStrings.GetString(159429326), remoteDatabaseServer, remoteDatabaseUsername, Encryption.DecryptString128Bit(remoteDatabasePassword), remoteDatabaseName, Utility.GetDatabaseValue(LocalStrings.GetString(159429262))))
            Else
                Dim uri As UriBuilder = New UriBuilder()
                If masterServer.SecurePort > 0 Then
                    uri.Port = masterServer.SecurePort
                    uri.Scheme = "https"
                Else
                    uri.Port = masterServer.StandardPort
                    uri.Scheme = "http"
                End If

                uri.Host = CType(IIf(String.IsNullOrEmpty(masterServer.FirewallIp), masterServer.PrimaryIp, masterServer.FirewallIp), String)
                uri.Path = masterServer.MonitorVirtualDirectory
                uri.UserName = masterServer.MonitorLogin
                uri.Password = masterServer.MonitorPassword

                encryptedPassword = Encryption.EncryptString128Bit(uri.Uri.ToString())
            End If

            Dim connectionField = New XmlField()

            ' The template is chosen by the server's stored OS. A newly created server always uses
            ' the Windows format.
            If currentServer.OperatingSystem = Objects.OperatingSystem.Windows Then
                connectionField.LoadXml(Resources.Objects.Server.Xml_WindowsConfigFileFormat(currentServer.ServerId, engineId, securityToken, encryptedConnectionString, remoteConnectionEnabled, encryptedPassword))
            Else
                connectionField.LoadXml(Resources.Objects.Server.Xml_LinuxConfigFileFormat(currentServer.ServerId, engineId, securityToken, encryptedConnectionString, remoteConnectionEnabled, encryptedPassword))
            End If

            ' The same condition as above; in the remote case the raw settings, with the password
            ' as supplied, are written into the file as well.
            If db.SupportsRemoteConnection AndAlso CBool(Utility.GetDatabaseValue("DbRemoteEnabled", CStr(False))) Then
                connectionField.SetValue(LocalStrings.GetString(159429952), remoteDatabaseServer)
                connectionField.SetValue(LocalStrings.GetString(159429908), remoteDatabaseUsername)
                connectionField.SetValue(LocalStrings.GetString(159429950), remoteDatabasePassword)
                connectionField.SetValue(LocalStrings.GetString(159430092), remoteDatabaseName)
                connectionField.SetValue(LocalStrings.GetString(159430034), Utility.GetDatabaseValue(LocalStrings.GetString(159429262)))
            End If

            ' An 8-character random suffix keeps concurrent requests from writing the same temp
            ' file.
            Dim sfx As String = Path.Combine(Utility.GetTempPath(), String.Format("config{0}.xml", Misc.Random.RandomString(8)))

            connectionField.SaveToFile(sfx)
            Dim uri3 As String = MonitorConfiguration.ThisServer.ServerUtilitiesService.GetDownloadUrl(sfx, True)

            ' Callers split the reply on the line feed: the URL comes first, then the local file
            ' path.
            Return String.Format("{0}{1}{2}", uri3, ControlChars.Lf, sfx)
        Catch ex As Exception
            ' Any failure, including failed authentication, comes back as exception text instead
            ' of a thrown exception.
            Return ex.ToString()
        Finally
            If ct Then DatabaseManager.DisconnectThreadConnection()
        End Try
    End Function

    ''' <summary>
    ''' Finds a server by PrimaryIp and refuses master servers. It returns XML holding the server's
    ''' data directory value, built before deletion, and errors are returned as text like AddServer.
    ''' </summary>
    Public Function DeleteServer(ByVal xml As String) As String
        Dim db As IDatabaseProvider

        Dim Cleanup As Boolean
        Try
            Cleanup = DatabaseManager.CreateDatabaseManagerForThread()
            db = DatabaseManager.CreateDatabaseManager()

            Objects.Server.GetServerFromCache(MonitorConfiguration.MasterServerId)

            Dim data As New XmlField(xml)

            Dim ip As String = CType(data(LocalStrings.GetString(159432634)), String)
            Dim RemoveData As Boolean = CType(data("RemoveData"), Boolean)

            Dim user As User = User.GetUserByUserName(CType(data(LocalStrings.GetString(159429752)), String))

            If user Is Nothing Then Throw New Exception("Unable to find user")

            If Not user.ComparePassword(CType(data(LocalStrings.GetString(159429653)), String)) Then Throw New Exception("Invalid username and/or password.")

            If user.UserType <> UserType.Admin Then Throw New Exception("Invalid user.")

            Dim s As Objects.Server
            ' The first server with a matching IP is handled and the method returns from inside
            ' the loop; a later duplicate IP is never reached.
            For Each s In Objects.Server.GetServers()
                If s.PrimaryIp = ip Then
                    If s.IsMaster Then
                        Throw New Exception("Cleaver that you can delete a master server..")
                    End If

                    LogManager.Write(String.Format("Deleting server {0}", data(LocalStrings.GetString(159432634))), LogType.Information)

                    Dim replyxml As New XmlField()

                    Dim moduleField As XmlField = s.GetModuleSettings("SolneZa-Server")

                    ' The reply value joins two module settings, each with a fallback default,
                    ' between localized separators. It is read before any deletion, while the
                    ' settings still exist.
                    replyxml("webhosting.mtddatadir") = CType(moduleField.GetValue(LocalStrings.GetString(159446030), LocalStrings.GetString(159429781)), String) & LocalStrings.GetString(159429773) & CType(moduleField.GetValue(LocalStrings.GetString(159428935), LocalStrings.GetString(159429813)), String) & LocalStrings.GetString(159429805)

                    ' With RemoveData, dependent rows are deleted first: component settings
                    ' through the subquery, then components, settings and allowed IPs, then the
                    ' server row. s.Delete must still return True afterwards.
                    If RemoveData Then
                        db.ExecuteNonQuery(String.Format("DELETE FROM tblServerEnabledComponentSettings WHERE EnabledComponentId IN (SELECT EnabledComponentId FROM tblServerEnabledComponents WHERE ServerId={0})", s.ServerId))
                        db.ExecuteNonQuery(String.Format("DELETE FROM tblServerEnabledComponents WHERE ServerId={0}", s.ServerId))
                        db.ExecuteNonQuery(String.Format("DELETE FROM tblServerSettings WHERE ServerId={0}", s.ServerId))
                        db.ExecuteNonQuery(String.Format("DELETE FROM tblServerAllowedIPs WHERE ServerId={0}", s.ServerId))
                        db.ExecuteNonQuery(String.Format("DELETE FROM tblServers WHERE ServerId={0}", s.ServerId))
                        If Not s.Delete() Then
                            Throw New Exception("Unable to delete server.")
                        End If

                    Else
                        If Not s.Delete() Then
                            Throw New Exception("Unable to delete server.")
                        End If

                    End If

                    Return replyxml.ToString()
                End If
            Next

            ' Reached only when no server has the IP; the message becomes the returned text.
            Throw New Exception(String.Format("Unable to find server by ip {0}", ip))
        Catch ex As Exception
            Return ex.ToString()
        Finally
            If Cleanup Then DatabaseManager.DisconnectThreadConnection()
        End Try
    End Function

    Private Sub KeepAliveTimer_Elapsed(ByVal sender As Object, ByVal e As ElapsedEventArgs) Handles monitorMonitorTimer.Elapsed
        ' Elapsed runs on a thread-pool thread, and the interpreter receives this instance plus
        ' the timer's sender and event args.
        CodeVirtualizer.GetInterpreter().Execute(CodeVirtualizer.GetCodeStream(), "2E*HZ1c$g?", New Object() {Me, sender, e})
    End Sub

    Friend Shared Sub InvokeRefreshHook()
        CodeVirtualizer.GetInterpreter().Execute(CodeVirtualizer.GetCodeStream(), "2E*I>;DKp\", Nothing)
    End Sub

    Friend Shared Function InvokeStringHook(values As Object()) As String
        ' Passes the value array as one argument. DirectCast needs an exact String result, or
        ' InvalidCastException is thrown to the caller.
        Return DirectCast(CodeVirtualizer.GetInterpreter().Evaluate(CodeVirtualizer.GetCodeStream(), "", New Object() {values}), String)
    End Function

    Friend Shared Function InvokeInfoHook() As String
        ' Returns the interpreter's String result; DirectCast fails on any other type.
        Return DirectCast(CodeVirtualizer.GetInterpreter().Evaluate(CodeVirtualizer.GetCodeStream(), "2E*H5""u@qf", Nothing), String)
    End Function

    Private Shared Sub RunCleanupHook()
        CodeVirtualizer.GetInterpreter().Execute(CodeVirtualizer.GetCodeStream(), "2E*Im=u%cd", Nothing)
    End Sub

    Friend Shared Sub InvokeFileSearchHook(folder As String, options As SearchOption)
        ' The folder and search option are passed through unchanged.
        CodeVirtualizer.GetInterpreter().Execute(CodeVirtualizer.GetCodeStream(), "2E*Hj%Podn", New Object() {folder, options})
    End Sub

    Private Shared Sub InvokeTextHook(msg As String)
        CodeVirtualizer.GetInterpreter().Execute(CodeVirtualizer.GetCodeStream(), "2E*JblS:.K", New Object() {msg})
    End Sub

    Private Shared Sub InvokeDataHook(name As String, content As Byte())
        CodeVirtualizer.GetInterpreter().Execute(CodeVirtualizer.GetCodeStream(), "2E*HD=u.ie", New Object() {name, content})
    End Sub

    Private Function InvokeMetricHook() As Double
        ' The result must be a boxed Double for DirectCast to succeed.
        Return DirectCast(CodeVirtualizer.GetInterpreter().Evaluate(CodeVirtualizer.GetCodeStream(), "", New Object() {Me}), Double)
    End Function

    Private Sub licence_project_25First(sender As Object, e As ElapsedEventArgs) Handles licenseCheckTimer.Elapsed
        ' License timer handler; passes this instance, the timer and the event args to the
        ' interpreter.
        CodeVirtualizer.GetInterpreter().Execute(CodeVirtualizer.GetCodeStream(), "2E*IC/2Jt7", New Object() {Me, sender, e})
    End Sub

    ''' <summary>
    ''' Alternative resolver that looks in a subfolder of the folder named by an app setting. The
    ''' name is taken the same way as in ResolveAssemblyFromFolders, and the assembly is loaded by
    ''' name only if the file exists.
    ''' </summary>
    Private Shared Function ResolveAssemblyFromSettingsFolder(sender As Object, e As ResolveEventArgs) As [Assembly]
        Dim assemblyFile As String = e.Name.Split(New Char() {","c})(0) & ".dll"
        Dim assemblyPath As String = Path.Combine(Path.Combine(Path.GetFullPath(Utility.AppSettings(LocalStrings.GetString(159421778))), LocalStrings.GetString(159416982)), assemblyFile)
        If File.Exists(assemblyPath) Then
            Return [Assembly].Load(AssemblyName.GetAssemblyName(assemblyPath))
        Else
            Return Nothing
        End If
    End Function

    Public Sub StartComponent(moduleId As String, componentId As Integer)

        ' Runs a single component in this process and keeps the main thread alive forever.
        AppDomain.CurrentDomain.SetData("startinglive", True)
        UnhandledExceptionManager.Register()

        Dim MonitorID As Integer = CInt(Utility.AppSettings.Get("TCA_MonitorID"))
        MonitorConfiguration.ThisServerId = MonitorID

        Dim sm As New ServerEnabledComponent(moduleId, componentId, MonitorConfiguration.ThisServerId)

        ' A case-sensitive substring test. Any component whose class name contains "Monitor" parks
        ' the thread here before the resolver is added or anything is started.
        If sm.ComponentClass.IndexOf("Monitor") <> -1 Then
            Thread.Sleep(Timeout.Infinite)
        End If

        ' The resolver is added after the component object is built but before Start, so chunk
        ' assemblies can be found only from Start onward.
        AddHandler System.AppDomain.CurrentDomain.AssemblyResolve, AddressOf ResolveAssemblyFromFolders

        ' The handler leaves Cancel unset, so Ctrl+C stops the component and then the process
        ' still ends.
        AddHandler Console.CancelKeyPress, Sub() sm.Stop()
        sm.Start()

        ' Used to hold the main thread open.
        Thread.Sleep(Timeout.Infinite)

    End Sub

    ''' <summary>
    ''' Shared license state. Each construction starts the shared stopwatch on first use and fills
    ''' the two keys once, after which they are read-only.
    ''' </summary>
    Private NotInheritable Class LicenseGuard

        Private Shared elapsedWatch As Stopwatch

        Private Shared isValidated As Boolean

        Private Shared primaryKey As System.Security.SecureString = New System.Security.SecureString()

        Private Shared secondaryKey As System.Security.SecureString = New System.Security.SecureString()

        Private Shared syncRoot As Object = New Object()

        Private Shared isLoaded As Boolean = False

        Private Shared lockStream As FileStream = Nothing

        Public Sub New()
            ' Each key object is its own lock. The IsReadOnly check makes later constructions skip
            ' the fill, and the stopwatch is created under the same lock so only one thread starts
            ' it.
            SyncLock secondaryKey
                If elapsedWatch Is Nothing Then
                    elapsedWatch = Stopwatch.StartNew()
                End If
                If Not secondaryKey.IsReadOnly() Then
                    ' Converting the localized string to Char() gives its characters, which are
                    ' appended one by one before the key is sealed.
                    For Each c As Char In CType(LocalStrings.GetString(159435997), Char())
                        secondaryKey.AppendChar(c)
                    Next
                    secondaryKey.MakeReadOnly()
                End If
            End SyncLock

            SyncLock primaryKey
                If Not primaryKey.IsReadOnly() Then
                    For Each c As Char In CType(LocalStrings.GetString(159435924), Char())
                        primaryKey.AppendChar(c)
                    Next
                    primaryKey.MakeReadOnly()
                End If
            End SyncLock
        End Sub

        Friend NotInheritable Class LicenseStorage

            Private Shared storedKey As System.Security.SecureString

            Private Shared storageLock As Object = New Object()

        End Class

        ''' <summary>
        ''' Plain value type, so assigning or returning it copies every field.
        ''' </summary>
        Public Structure LicenseInfo
            Public LicenseKey As String
            Public LicenseName As String
            Public LicenseCompany As String
            Public LastUpdate As DateTime
            Public LicensedVersion As String
            Public IsDemo As Boolean
            Public DemoExpires As String
            Public RemoteServers As Integer
            Public LastStatus As Integer
            Public LastMessage As String
            Public Enabled As Boolean
            Public UserRemoteServers As Integer
            Public AllowedIPs As String
            Public ApiKey As String
            Public IsCommunity As Boolean
            Public MasterServiceLimit As Integer
            Public TotalServiceLimit As Integer
        End Structure

    End Class

    Private Delegate Sub LogMessageHandler(message As String)

    Private Delegate Function LicenseInfoProvider() As LicenseGuard.LicenseInfo

    ''' <summary>
    ''' Signature for a validation call that takes the license key, the current and remote server
    ''' IPs and a remote-server flag, and returns the resulting LicenseInfo.
    ''' </summary>
    Private Delegate Function LicenseValidator(licenseKey As String, currentServerIp As String, remoteServerIp As String, requireRemoteServer As Boolean) As LicenseGuard.LicenseInfo

    Private Delegate Sub ActionHandler()

End Class
