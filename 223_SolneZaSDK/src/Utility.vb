Imports System.Configuration
Imports System.Collections.Specialized
Imports System.IO
Imports SolneZa.Helper.CommandLine
Imports SolneZa.Interfaces.Database
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Text
Imports System.Web

Partial Public Class Utility
    Public Const SolneZaVersion As String = "2.0.191.0"

    ''' <summary>
    ''' Minimum acceptable buffer size when sending data back to clients.
    ''' </summary>
    Public Const MinNetworkBufferSize As Integer = 65536

    ''' <summary>
    ''' Default buffer size to use when sending data back to clients.
    ''' </summary>
    Public Const DefaultNetworkBufferSize As Integer = 196608

    ''' <summary>
    ''' Holds the settings collection built by the AppSettings getter. In a service process it is
    ''' discarded and rebuilt at most every 30 seconds; elsewhere it is built once and kept until
    ''' the setter replaces it.
    ''' </summary>
    Private Shared appSettingsCache As NameValueCollection
    ''' <summary>
    ''' Each path field below is filled on the first call to its matching Get...Path method and then
    ''' returned as is. Nothing in those methods clears it, so a changed setting or working
    ''' directory after the first call has no effect on the cached path.
    ''' </summary>
    Private Shared tempPath As String
    Private Shared logPath As String
    Private Shared monitorLogPath As String
    Private Shared serviceManagerLogPath As String
    Private Shared sharedPath As String
    Private Shared cachePath As String
    Private Shared databasePath As String
    Private Shared backupPath As String
    ''' <summary>
    ''' Typed Object so that Nothing can mean "not yet worked out". After the first successful
    ''' decision it holds a boxed Boolean.
    ''' </summary>
    Private Shared debugEnabled As Object
    ''' <summary>
    ''' Set once by IsMonoEnvironment. It stays Nothing on runtimes that have no Mono.Runtime type.
    ''' </summary>
    Private Shared monoType As Type

    Public Const SavedPasswordMask As String = "#$SavedPassword$#"

    Private Shared monoChecked As Boolean = False
    ''' <summary>
    ''' Filled together with monoVersion by LoadMonoVersion. The getters reload whenever either of
    ''' the two is still Nothing.
    ''' </summary>
    Private Shared monoVersionString As String = Nothing
    Private Shared monoVersion As Version = Nothing
    ''' <summary>
    ''' UTC time of the last positive service manager check. Starting at 1900 means the first call
    ''' can never be answered from the 60-second shortcut.
    ''' </summary>
    Private Shared lastServiceManagerCheck As DateTime = New Date(1900, 1, 1)
    Private Shared versionInfo As FileVersionInfo = Nothing
    ''' <summary>
    ''' Starting at 1900 means the first service-mode read of a filled cache always finds more than
    ''' 30 seconds gone, and so reloads.
    ''' </summary>
    Private Shared appSettingsRefreshTime As DateTime = New Date(1900, 1, 1)
    ''' <summary>
    ''' Typed Object so that Nothing means "not read yet". After the first call it holds the cached
    ''' Boolean for the rest of the process.
    ''' </summary>
    Private Shared lsofDisabled As Object = Nothing
    ''' <summary>
    ''' These three fields are loaded from the database Settings table by LoadWebProxySettings. Each
    ''' one is loaded only while it is still Nothing, unless a reload is forced.
    ''' </summary>
    Private Shared webProxyDebug As String = Nothing
    Private Shared webProxyIps As String() = Nothing
    Private Shared webProxyIpHeader As String = Nothing
    ''' <summary>
    ''' Used only when downloading the published IPv4 ranges fails. Its entries are then copied into
    ''' cloudFlareIps, and IsCloudFlareIP parses each one as a network; an entry that fails to parse
    ''' is logged and skipped.
    ''' </summary>
    Private Shared fallbackCloudFlareIps As New List(Of String) From {"AS", "CS", "CT", "CW", "FI", "FR", "HR", "IL", "KN", "LA", "MH", "MR", "MY", "PA"}
    ''' <summary>
    ''' One IPv4 range per element, taken from the downloaded list or from the fallback.
    ''' IsCloudFlareIP reads it only for IPv4 client addresses.
    ''' </summary>
    Private Shared cloudFlareIps As String() = Nothing

    Public Shared ReadOnly Property MainApplicationBase As String
        Get
            ' The folder containing the executing assembly file. This does not depend on the
            ' current working directory.
            Return Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        End Get
    End Property

    ''' <summary>
    ''' The value is built in up to three stages. First comes an optional timed reset in service
    ''' mode, then loading from the exe configuration or the web configuration, and last a fallback
    ''' that merges two config files when the result is still empty.
    ''' </summary>
    Public Shared Property AppSettings As NameValueCollection
        Get
            ' Runs only when a cache exists and the AppDomain data "IsService" is set and true.
            ' Example: a reload at 10:00:00 serves the cache until 10:00:29, and a read at
            ' 10:00:30 clears it and reloads. The very first read skips this block, so the second
            ' read in service mode always reloads once.
            If appSettingsCache IsNot Nothing AndAlso AppDomain.CurrentDomain.GetData("IsService") IsNot Nothing AndAlso AppDomain.CurrentDomain.GetData("IsService") Then
                If DateTime.Now.Subtract(appSettingsRefreshTime).TotalSeconds >= 30 Then
                    appSettingsRefreshTime = Now
                    appSettingsCache = Nothing
                End If
            End If

            If appSettingsCache Is Nothing Then
                ' Outside an HTTP request, the exe configuration's appSettings are copied into a
                ' new collection.
                If System.Web.HttpContext.Current Is Nothing Then
                    appSettingsCache = New NameValueCollection
                    Dim config As System.Configuration.Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)

                    'If we are in an IIS content the line above will return the IIS web.config and not our configuration
                    If Path.GetFileName(config.FilePath).Equals("web.config") Then
                        config = ConfigurationManager.OpenExeConfiguration("SolneZaXMLConfigs\appSettings.xml")
                    End If

                    ' Set overwrites existing keys, so a key that appears twice keeps its last
                    ' value.
                    For Each setting As KeyValueConfigurationElement In config.AppSettings.Settings
                        appSettingsCache.Set(setting.Key, setting.Value)
                    Next
                Else
                    ' Inside a request, the section is refreshed first so that on-disk edits are
                    ' picked up. The framework's AppSettings collection is then used directly.
                    ConfigurationManager.RefreshSection("appSettings")
                    appSettingsCache = System.Configuration.ConfigurationManager.AppSettings
                End If
            End If

            ' This fallback runs only when loading produced no entries and appSettings.json exists
            ' in the current directory. Without that file, the empty collection is returned and,
            ' outside service mode, kept.
            If appSettingsCache Is Nothing OrElse appSettingsCache.Count = 0 Then
                'Attempt to correct a faulty Mono / .Net Core build issue where appSettings.xml does not initialize properly with the correct values.
                If File.Exists("appSettings.json") Then
                    Dim settings As New NameValueCollection
                    ' Remove followed by Add keeps one value per key. Because the server
                    ' executable's config is merged second, its values win: a key present in both
                    ' files ends up with the second file's value.
                    For Each setting As KeyValueConfigurationElement In ConfigurationManager.OpenExeConfiguration("SolneZaXMLConfigs\appSettings.xml").AppSettings.Settings
                        settings.Remove(setting.Key)
                        settings.Add(setting.Key, setting.Value)
                    Next
                    For Each setting As KeyValueConfigurationElement In ConfigurationManager.OpenExeConfiguration("TcaServer.exe").AppSettings.Settings
                        settings.Remove(setting.Key)
                        settings.Add(setting.Key, setting.Value)
                    Next
                    appSettingsCache = settings
                End If
            End If

            Return appSettingsCache
        End Get
        Set(value As NameValueCollection)
            ' Replaces the cache directly. In service mode the replacement is still discarded once
            ' the 30-second window passes.
            appSettingsCache = value
        End Set
    End Property

    ''' <summary>
    ''' Returns if running in a web context.
    ''' </summary>
    Public Shared Function IsWebEnvironment() As Boolean
        ' A positive ThisServerId marks a server process. Such a process is never treated as a
        ' plain web environment, even inside a request; IsWebServiceEnvironment covers that case
        ' instead.
        If MonitorConfiguration.ThisServerId > 0 Then
            Return False
        End If
        Return HttpContext.Current IsNot Nothing
    End Function

    ''' <summary>
    ''' Returns if running in a web service connected to a SolneZa server.
    ''' </summary>
    Public Shared Function IsWebServiceEnvironment() As Boolean
        ' True only when there is a current request and the process has a positive server id. This
        ' is the combination that IsWebEnvironment excludes.
        Return HttpContext.Current IsNot Nothing And MonitorConfiguration.ThisServerId > 0
    End Function

    Public Shared Function GetSolneZaVersion() As String
        ' The file version resource is read once and cached for the process.
        If versionInfo Is Nothing Then
            versionInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        End If
        Return versionInfo.FileVersion
    End Function

    Public Shared Function IsMonoEnvironment() As Boolean
        If monoChecked = False Then
            ' Type.GetType returns Nothing when the Mono.Runtime type is absent. The check then
            ' records false, and the lookup is never repeated.
            monoType = Type.GetType("Mono.Runtime")
            monoChecked = True
        End If
        Return (monoType IsNot Nothing)
    End Function

    Public Shared Function GetMonoVersionString() As String
        ' Reloads when either value is missing. On Mono, if the display name contains no version
        ' match, monoVersion stays Nothing and every call reloads again.
        If (monoVersion Is Nothing) Or (monoVersionString Is Nothing) Then
            LoadMonoVersion()
        End If
        Return monoVersionString
    End Function

    Public Shared Function GetMonoVersion() As Version
        ' Shares the reload rule with GetMonoVersionString, so either getter fills both fields.
        If (monoVersion Is Nothing) Or (monoVersionString Is Nothing) Then
            LoadMonoVersion()
        End If
        Return monoVersion
    End Function

    Private Shared Sub LoadMonoVersion()
        Dim monoRuntimeType As Type = Type.GetType("Mono.Runtime")
        If monoRuntimeType IsNot Nothing Then
            ' Calls the runtime's non-public static GetDisplayName method through reflection to
            ' get the display text.
            monoVersionString = monoRuntimeType.GetMethod("GetDisplayName", System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.NonPublic).Invoke(Nothing, New Object() {})
            Dim regex As New Regex("(?<ver>[0-9][.][0-9]+([.][0-9]+)?)")
            For Each versionMatch As Match In regex.Matches(monoVersionString)
                monoVersion = New Version(versionMatch.Groups("ver").Value)
            Next
        Else
            ' On runtimes other than Mono, the string is left empty and the version is set to 2.0.
            ' This keeps both fields non-Nothing so the values are not reloaded.
            monoVersionString = String.Empty
            monoVersion = New Version(2, 0)
        End If
    End Sub

    ''' <summary>
    ''' The decision is made once and cached in debugEnabled. Any exception returns False without
    ''' caching, so the next call tries again.
    ''' </summary>
    Public Shared Function IsDebugEnabled() As Boolean
        Dim asArgs As SplitArgs
        Try
            If debugEnabled Is Nothing Then
                If Utility.IsWebEnvironment Or Utility.IsWebServiceEnvironment Then
                    ' Web and web-service processes take the debugging flag from the current HTTP
                    ' context.
                    debugEnabled = HttpContext.Current.IsDebuggingEnabled
                Else
                    Select Case Misc.Server.GetCurrentOperatingSystem
                        Case Objects.OperatingSystem.Windows
                            ' On Windows, the process reads its own command line through WMI and
                            ' looks for a "debug" switch. If the switch is absent, the code falls
                            ' through to the appSettings check after the Select.
                            asArgs = New SplitArgs(GetCommandLine(Process.GetCurrentProcess.Id))
                            If asArgs.IsDefined("debug") Then
                                debugEnabled = True
                                Return CBool(debugEnabled)
                            End If
                        Case Objects.OperatingSystem.Linux
                            ' On Linux, the SOLNEZA_DEBUG environment variable must equal "true",
                            ' ignoring case. Any other value falls through to appSettings.
                            If Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("SOLNEZA_DEBUG")) AndAlso Environment.GetEnvironmentVariable("SOLNEZA_DEBUG").Equals("true", StringComparison.InvariantCultureIgnoreCase) Then
                                debugEnabled = True
                                Return CBool(debugEnabled)
                            End If
                        Case Else
                            ' On any other OS this throws, and the Catch below turns it into
                            ' False. Nothing is cached, so the check is repeated on every call.
                            Throw New NotImplementedException(Misc.Server.GetCurrentOperatingSystem.ToString)
                    End Select

                    ' The IsDebugEnabled key must exist: calling Equals on Nothing raises an
                    ' exception, which the Catch turns into an uncached False.
                    debugEnabled = AppSettings("IsDebugEnabled").Equals("true", StringComparison.OrdinalIgnoreCase)
                End If
            End If
            Return CBool(debugEnabled)
        Catch
        End Try
        Return False
    End Function

    Public Shared Function GetCommandLine(pid As Integer) As String
        Dim commandLine As String
        ' Asks WMI for the command line of the process with the given id. This needs the
        ' System.Management Windows API.
        Using searcher As New System.Management.ManagementObjectSearcher("SELECT CommandLine FROM Win32_Process WHERE ProcessID = " & pid)
            ' Only the first result is used. When no process matches, the loop body never runs and
            ' commandLine is returned as Nothing.
            For Each [object] As System.Management.ManagementObject In searcher.Get
                Using [object]
                    commandLine = [object]("CommandLine")
                    ' Exit For inside the Using block still disposes the management object before
                    ' the loop is left.
                    Exit For
                End Using
            Next
        End Using
        Return commandLine
    End Function

    Public Shared Function IsLSOFDisabled() As Boolean
        If lsofDisabled Is Nothing Then
            ' A missing DisableLSOF key counts as false. Whatever is decided is cached for the
            ' life of the process.
            If AppSettings("DisableLSOF") Is Nothing Then
                lsofDisabled = False
            Else
                lsofDisabled = AppSettings("DisableLSOF").Equals("true", StringComparison.OrdinalIgnoreCase)
            End If
        End If
        Return CBool(lsofDisabled)
    End Function


    'Allows the user to switch on or off SQL Queries in the console depending on if they're in development
    Public Shared Function IsDebugSqlEnabled() As Boolean
        ' Unlike IsLSOFDisabled, this has no missing-key branch and no caching. The key must be
        ' present on every call, because Equals is called on the value directly.
        Return AppSettings("IsDebugSqlEnabledFromWebConfig").Equals("true", StringComparison.OrdinalIgnoreCase)
    End Function

#Region "--Get Paths--"
    Public Shared Function GetSharedPath() As String
        If sharedPath Is Nothing Then
            ' GetFullPath resolves a relative setting against the current working directory at the
            ' first call, so SetSolneZaWorkingDirectory must run before this. The path is then
            ' adjusted for the OS, the directory is created if needed, and the result is cached.
            sharedPath = Path.GetFullPath(AppSettings.Get("SharedPath"))
            sharedPath = Misc.FileSystem.FixAbsolutePath(sharedPath, Misc.Server.GetCurrentOperatingSystem())
            If Not Directory.Exists(sharedPath) Then Directory.CreateDirectory(sharedPath)
        End If
        Return sharedPath
    End Function

    Public Shared Function GetDatabasePath() As String
        If databasePath Is Nothing Then
            ' Same pattern as GetSharedPath, using the DatabasePath setting.
            databasePath = Path.GetFullPath(AppSettings.Get("DatabasePath"))
            databasePath = Misc.FileSystem.FixAbsolutePath(databasePath, Misc.Server.GetCurrentOperatingSystem())
            If Not Directory.Exists(databasePath) Then Directory.CreateDirectory(databasePath)
        End If
        Return databasePath
    End Function

    Public Shared Function GetBackupPath() As String
        If backupPath Is Nothing Then
            ' Same pattern, using the BackupPath setting.
            backupPath = Path.GetFullPath(AppSettings.Get("BackupPath"))
            backupPath = Misc.FileSystem.FixAbsolutePath(backupPath, Misc.Server.GetCurrentOperatingSystem())
            If Not Directory.Exists(backupPath) Then Directory.CreateDirectory(backupPath)
        End If
        Return backupPath
    End Function

    Public Shared Function GetCachePath() As String
        If cachePath Is Nothing Then
            ' Same pattern, using the CachePath setting.
            cachePath = Path.GetFullPath(AppSettings.Get("CachePath"))
            cachePath = Misc.FileSystem.FixAbsolutePath(cachePath, Misc.Server.GetCurrentOperatingSystem())
            If Not Directory.Exists(cachePath) Then Directory.CreateDirectory(cachePath)
        End If
        Return cachePath
    End Function

    Public Shared Function GetTempPath() As String
        If tempPath Is Nothing Then
            ' Same pattern, using the TempPath setting.
            tempPath = Path.GetFullPath(AppSettings.Get("TempPath"))
            tempPath = Misc.FileSystem.FixAbsolutePath(tempPath, Misc.Server.GetCurrentOperatingSystem())
            If Not Directory.Exists(tempPath) Then Directory.CreateDirectory(tempPath)
        End If
        Return tempPath
    End Function

    Public Shared Function GetLogPath() As String
        If logPath Is Nothing Then
            logPath = Path.GetFullPath(AppSettings.Get("LogPath"))
            ' In a service process, a Main subfolder is appended. Example: LogPath "logs" gives
            ' "<current dir>/logs/Main/". When "IsService" is unset, GetData returns Nothing,
            ' which converts to False, so the base folder is used.
            If AppDomain.CurrentDomain.GetData("IsService") Then
                logPath = Path.GetFullPath(Path.Combine(logPath, String.Format("Main{0}", Path.DirectorySeparatorChar)))
            End If
            logPath = Misc.FileSystem.FixAbsolutePath(logPath, Misc.Server.GetCurrentOperatingSystem())
            If Not Directory.Exists(logPath) Then Directory.CreateDirectory(logPath)
        End If
        Return logPath
    End Function

    Public Shared Function GetMonitorLogPath() As String
        If monitorLogPath Is Nothing Then
            monitorLogPath = Path.GetFullPath(AppSettings.Get("LogPath"))
            ' The Monitor subfolder is always appended, whatever the process type.
            monitorLogPath = Path.GetFullPath(Path.Combine(monitorLogPath, String.Format("Monitor{0}", Path.DirectorySeparatorChar)))
            monitorLogPath = Misc.FileSystem.FixAbsolutePath(monitorLogPath, Misc.Server.GetCurrentOperatingSystem())
            If Not Directory.Exists(monitorLogPath) Then Directory.CreateDirectory(monitorLogPath)
        End If
        Return monitorLogPath
    End Function

    Public Shared Function GetServiceManagerLogPath() As String
        If serviceManagerLogPath Is Nothing Then
            serviceManagerLogPath = Path.GetFullPath(AppSettings.Get("LogPath"))
            ' The Main subfolder is always appended. This is the same folder that GetLogPath
            ' returns in a service process.
            serviceManagerLogPath = Path.GetFullPath(Path.Combine(serviceManagerLogPath, String.Format("Main{0}", Path.DirectorySeparatorChar)))
            serviceManagerLogPath = Misc.FileSystem.FixAbsolutePath(serviceManagerLogPath, Misc.Server.GetCurrentOperatingSystem())
            If Not Directory.Exists(serviceManagerLogPath) Then Directory.CreateDirectory(serviceManagerLogPath)
        End If
        Return serviceManagerLogPath
    End Function
#End Region

#Region "-- Database settings --"
    ''' <summary>
    ''' Returns the request-scoped provider stored in HttpContext.Items. Outside IsWebEnvironment,
    ''' including server processes inside a request, it returns Nothing, and callers then create
    ''' their own provider.
    ''' </summary>
    Public Shared ReadOnly Property PageDatabaseConnection As SolneZa.Interfaces.Database.IDatabaseProvider
        Get
            If IsWebEnvironment() Then
                Return HttpContext.Current.Items("DatabaseProvider")
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Shared ReadOnly Property PageLoadVariables As System.Collections.Hashtable
        Get
            If IsWebEnvironment() Then
                ' Prefers a PageLoadVariables property on the current handler, read through
                ' reflection. Otherwise it falls back to a Hashtable held in HttpContext.Items.
                If HttpContext.Current.CurrentHandler IsNot Nothing AndAlso Misc.Reflection.HasProperty(HttpContext.Current.CurrentHandler, "PageLoadVariables") Then
                    Return CType(Helper.Reflector.GetProperty(HttpContext.Current.CurrentHandler, "PageLoadVariables"), System.Collections.Hashtable)
                Else
                    Dim table As Hashtable = HttpContext.Current.Items("PageLoadVariables")
                    ' The Hashtable is created on first access and stored, so every later call in
                    ' the same request gets the same table.
                    If table Is Nothing Then
                        table = New Hashtable
                        HttpContext.Current.Items("PageLoadVariables") = table
                    End If
                    Return table
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Shared Function GetDatabaseValue(key As String, defaultValue As String) As String
        Dim value As String = GetDatabaseValue(key)
        ' Only Nothing, meaning a missing row or a DBNull value, maps to the default. An empty
        ' stored string is returned as is.
        If value Is Nothing Then
            Return defaultValue
        Else
            Return value
        End If
    End Function

    Public Shared Function GetDatabaseValue(key As String) As String
        Dim provider As IDatabaseProvider = PageDatabaseConnection
        ' Uses the request's provider when there is one; otherwise it creates one through
        ' DatabaseManager.
        If provider Is Nothing Then provider = Database.DatabaseManager.CreateDatabaseManager()
        Dim w As New WhereList
        w.Add("SettingName", key)
        ' Selects from the Settings table where SettingName equals the key. Only the first
        ' returned row is used.
        Dim t As DataTable = provider.TableSelect(New TableList("Settings"), w)
        If t.Rows.Count = 0 Then
            Return Nothing
        ElseIf IsDBNull(t.Rows(0).Item("SettingValue")) Then
            Return Nothing
        Else
            Return t.Rows(0).Item("SettingValue")
        End If
    End Function

    ''' <summary>
    ''' Upserts a setting: it inserts a new row when no row matches the key, and otherwise updates
    ''' the first matching row.
    ''' </summary>
    Public Shared Sub SetDatabaseValue(key As String, value As String)
        Dim provider As IDatabaseProvider = PageDatabaseConnection
        Dim disconnectOnComplete As Boolean = False
        If provider Is Nothing Then
            provider = Database.DatabaseManager.CreateDatabaseManager(False)
            ' Only a provider created here is marked for disconnection. A provider belonging to
            ' the request is left open for the rest of the page.
            disconnectOnComplete = True
        End If

        Try
            Dim w As New WhereList
            w.Add("SettingName", key)
            Dim t As DataTable = provider.TableSelect(New TableList("Settings"), w)
            If t.Rows.Count = 0 Then
                ' The new row comes from the selected table so that it has the Settings schema. It
                ' is added to the table before being passed to Insert.
                Dim r As DataRow = t.NewRow()
                r("SettingName") = key
                r("SettingValue") = value
                t.Rows.Add(r)
                provider.Insert("Settings", r)
            Else
                t.Rows(0).Item("SettingValue") = value
                ' The same WhereList used for the select scopes the update, so every row with that
                ' SettingName is targeted.
                provider.Update("Settings", t.Rows(0), w)
            End If
        Finally
            ' Runs even when the select, insert or update throws, so a provider created here is
            ' always disconnected.
            If disconnectOnComplete Then
                provider.Disconnect()
                provider = Nothing
            End If
        End Try
    End Sub

    Public Shared Function IsServiceManagerRunning() As Boolean
        ' Checks the local server, identified by MonitorConfiguration.ThisServerId.
        Return IsServiceManagerRunning(MonitorConfiguration.ThisServerId)
    End Function

    Public Shared Function IsServiceManagerRunning(serverId As Integer) As Boolean
        ' On Windows NT platforms this always reports running without checking anything.
        If System.Environment.OSVersion.Platform = PlatformID.Win32NT Then Return True

        Dim running As Boolean = False

        'Only the local server can be checked
        If (MonitorConfiguration.ThisServerId = serverId) Then
            Try
                ' Within 60 seconds of the last positive check, it returns True without looking
                ' again. Example: a positive check at 12:00:00 UTC answers calls up to 12:01:00,
                ' and a call at 12:01:01 checks again.
                If DateDiff(DateInterval.Second, lastServiceManagerCheck, Now().ToUniversalTime()) <= 60 Then Return True

                ' The marker file and pid file are looked up relative to the current working
                ' directory. An early True here does not update lastServiceManagerCheck.
                If File.Exists("TcaMonitor.active") Then Return True
                Dim pidFile As String = Path.Combine(Directory.GetCurrentDirectory(), "TcaMonitor.pid")
                If File.Exists(pidFile) Then
                    Dim pid As Integer
                    Using reader As TextReader = File.OpenText(pidFile)
                        ' The whole file must be an integer. Other text throws, and the outer
                        ' Catch logs the error and leaves running False.
                        pid = CInt(reader.ReadToEnd)
                        reader.Close()
                    End Using

                    If System.Environment.OSVersion.Platform = PlatformID.Unix Then
                        'Technically running as root this check should be accurate.
                        running = Directory.Exists(String.Format("/proc/{0}", pid))
                    Else
                        Dim proc As Process

                        Try
                            ' GetProcessById throws when no such process exists, and reading
                            ' MainModule can also throw. The empty Catch leaves running at
                            ' whatever value it had reached by then.
                            proc = Process.GetProcessById(pid)
                            running = proc IsNot Nothing
                            ' The pid only counts when it belongs to a process whose main module
                            ' file is TcaServer.exe.
                            If running AndAlso Path.GetFileName(proc.MainModule.FileName) <> "TcaServer.exe" Then running = False
                        Catch
                        End Try
                    End If
                End If
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        Else
            Throw New NotImplementedException("IsServiceManagerRunning is not implemented for remote servers.")
        End If

        ' Only positive results refresh the timestamp, so a negative result is rechecked on every
        ' call.
        If running Then lastServiceManagerCheck = Now().ToUniversalTime()
        Return running
    End Function

    Public Shared Property IsWebMaintenanceMode() As Boolean
        Get
            ' The stored text is converted to Boolean implicitly. "True" or "false" converts;
            ' other text raises an invalid-cast error.
            Return GetDatabaseValue("IsWebMaintenanceMode", "false")
        End Get
        Set(value As Boolean)
            ' The Boolean is stored as its string form, "True" or "False", which the getter
            ' converts back.
            SetDatabaseValue("IsWebMaintenanceMode", value)
        End Set
    End Property

    Public Shared Property IsFtpMaintenanceMode() As Boolean
        Get
            Return GetDatabaseValue("IsFtpMaintenanceMode", "false")
        End Get
        Set(value As Boolean)
            SetDatabaseValue("IsFtpMaintenanceMode", value)
        End Set
    End Property

    Public Shared Property MaintenanceMessage() As String
        Get
            Return GetDatabaseValue("MaintenanceMessage", "Please try again shortly.")
        End Get
        Set(value As String)
            SetDatabaseValue("MaintenanceMessage", value)
        End Set
    End Property

    Public Shared Property MaintenanceUrl() As String
        Get
            Return GetDatabaseValue("MaintenanceUrl", String.Empty)
        End Get
        Set(value As String)
            SetDatabaseValue("MaintenanceUrl", value)
        End Set
    End Property

    Public Shared ReadOnly Property IsDatacenterClient() As Boolean
        Get
            ' True when the master server's license key starts with "DC-", ignoring case. The
            ' license is fetched through the master server's utilities service on every read.
            Return Objects.Server.GetServerFromCache(MonitorConfiguration.MasterServerId).ServerUtilitiesService.GetLicenseInfo().LicenseKey.StartsWith("DC-", StringComparison.InvariantCultureIgnoreCase)
        End Get
    End Property

    Public Shared Function GetDatacenterAllowedIps() As String
        ' Returns the AllowedIPs text from the master server's license unchanged.
        Return Objects.Server.GetServerFromCache(MonitorConfiguration.MasterServerId).ServerUtilitiesService.GetLicenseInfo().AllowedIPs
    End Function

    Public Shared Function GetWebClientIp() As String
        LoadWebProxySettings()
        Dim i As Integer

        'Get the initial IP from HttpContext
        Dim sIP As String = HttpContext.Current.Request.ServerVariables("REMOTE_ADDR")

        'If we have the header make sure the IP is CloudFlare
        If Not String.IsNullOrEmpty(HttpContext.Current.Request.Headers(webProxyIpHeader)) Then
            'If the IP is known CloudFlare lets return the real IP
            If IsCloudFlareIP(IPAddress.Parse(sIP)) Then Return HttpContext.Current.Request.Headers(webProxyIpHeader)
        Else
            ' This branch runs only when the configured header is missing. With proxy debugging
            ' on, every request header is collected for the log message.
            If IsWebProxyDebug() Then
                Dim sb As StringBuilder = New StringBuilder
                For i = 0 To HttpContext.Current.Request.Headers.Keys.Count - 1
                    sb.Append(Environment.NewLine & "  - ")
                    sb.AppendFormat("{0}, {1}", HttpContext.Current.Request.Headers.Keys(i), HttpContext.Current.Request.Headers(i))
                Next i
                ' The log entry is written only when a custom header name was configured. A
                ' missing default HTTP_X_REAL_IP header is not logged.
                If Not String.IsNullOrEmpty(webProxyIpHeader) AndAlso webProxyIpHeader <> "HTTP_X_REAL_IP" Then
                    LogManager.WriteError(New Exception(String.Format("Could not find CloudFlare selected header: ""{0}"".{1}", webProxyIpHeader, sb.ToString)))
                End If
            End If
        End If

        'If none of the above match return just the raw data
        Return sIP.Split(","c)(0).Trim
    End Function

    Public Shared Function IsCloudFlareFlexibleSsl() As Boolean
        'Check if we needed to redirect to https
        LoadWebProxySettings()

        If HttpContext.Current IsNot Nothing AndAlso (IsCloudFlareIP(IPAddress.Parse(HttpContext.Current.Request.ServerVariables("REMOTE_ADDR"))) Or HttpContext.Current.Request.ServerVariables("REMOTE_ADDR") = "127.0.0.1") AndAlso (Not HttpContext.Current.Request.IsSecureConnection And Not String.IsNullOrEmpty(HttpContext.Current.Request.Headers("HTTP_CF_VISITOR"))) AndAlso HttpContext.Current.Request.Headers("HTTP_CF_VISITOR") = "{""scheme"":""https""}" Then
            Return True
        End If

        Return False
    End Function

    Public Shared Function IsCloudFlareIP(ip As IPAddress) As Boolean
        LoadWebProxySettings()

        ' Only the IPv4 loopback text is matched here. Other loopback forms must match a
        ' configured range.
        If ip.ToString = "127.0.0.1" Then Return True

        If webProxyIps IsNot Nothing AndAlso webProxyIps.Length > 0 Then
            For Each ipRange As String In webProxyIps
                ' Each configured entry may be an exact address or anything Misc.Network.IsIPMatch
                ' accepts.
                If (ipRange.Equals(ip.ToString()) OrElse Misc.Network.IsIPMatch(ip.ToString(), ipRange)) Then
                    Return True
                End If
            Next
        End If

        ' The downloaded ranges are IPv4 only, so IPv6 clients can only match through the
        ' configured list.
        If ip.AddressFamily = AddressFamily.InterNetwork Then
            For Each cloudFlareRange As String In cloudFlareIps
                If (Not String.IsNullOrEmpty(cloudFlareRange)) Then
                    Try
                        ' Each range is parsed as a CIDR network on every call. An entry that
                        ' fails to parse is logged and the loop moves on to the next one.
                        If (IPNetwork2.Parse(cloudFlareRange).Contains(ip)) Then
                            Return True
                        End If
                    Catch ex As Exception
                        LogManager.WriteError(ex)
                    End Try
                End If
            Next

        End If

        Return False
    End Function

    Public Shared Function IsWebProxyDebug() As Boolean
        LoadWebProxySettings()

        ' True only for "true", ignoring case. Missing, empty or any other value means false.
        If Not String.IsNullOrEmpty(webProxyDebug) AndAlso webProxyDebug.Equals("true", StringComparison.InvariantCultureIgnoreCase) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function GetWebProxyIps() As String()
        LoadWebProxySettings()
        Return webProxyIps
    End Function

    Public Shared Function GetWebProxyIpHeader() As String
        LoadWebProxySettings()
        Return webProxyIpHeader
    End Function

    Public Shared Sub LoadWebProxySettings()
        LoadWebProxySettings(False)
    End Sub

    Public Shared Sub LoadWebProxySettings(reload As Boolean)
        ' Each value is loaded only while its field is Nothing, unless reload is True. Or rather
        ' than OrElse has no effect here, because both operands are cheap.
        If webProxyDebug Is Nothing Or reload Then webProxyDebug = GetDatabaseValue("WebProxyDebug", "false")
        If (webProxyIpHeader Is Nothing Or reload) Then
            ' An empty or missing setting falls back to the HTTP_X_REAL_IP header name.
            webProxyIpHeader = GetDatabaseValue("WebProxyIpHeader", String.Empty)
            If String.IsNullOrEmpty(webProxyIpHeader) Then
                webProxyIpHeader = "HTTP_X_REAL_IP"
            End If
        End If
        If (webProxyIps Is Nothing Or reload) Then
            Dim ips As String = GetDatabaseValue("WebProxyIpList", String.Empty)
            If (String.IsNullOrEmpty(ips)) Then
                ' An empty array rather than Nothing marks the list as loaded, so the database is
                ' not queried again on every request.
                webProxyIps = New String() {}
            Else
                ips = ips.Trim()
                If ips.Contains(",") Then
                    webProxyIps = ips.Split(","c)
                ElseIf ips.Contains(";") Then
                    webProxyIps = ips.Split(";"c)
                Else
                    webProxyIps = ips.Split(" "c)
                End If
                For i As Integer = 0 To webProxyIps.Length - 1
                    ' Trims each entry so that spaces after the separators do not defeat exact
                    ' matching.
                    webProxyIps(i) = webProxyIps(i).Trim
                Next
            End If
        End If

        ' The download happens once per process, or whenever a reload is forced. It blocks
        ' whichever caller triggers it first.
        If (cloudFlareIps Is Nothing Or reload) Then
            'Load the latest CloudFlare IPs from CloudFlare
            Dim wc As WebClient = New WebClient
            Try
                'We remove the \r and replace it with nothing to make it easy to determine if the IPs are IPV4 later on
                cloudFlareIps = Encoding.Default.GetString(wc.DownloadData("https://www.cloudflare.com/ips-v4")).Replace(vbCr, String.Empty).Trim.Split(ControlChars.Lf)
            Catch ex As Exception
                Try
                    ' Logging is wrapped in its own Try so that a logging failure cannot prevent
                    ' the fallback list from being installed.
                    LogManager.WriteError(ex, reload)
                Catch
                End Try
                ' The fallback entries are copied into a new array, leaving the shared list itself
                ' untouched.
                Dim ips As New List(Of String)
                For Each ip As String In fallbackCloudFlareIps
                    ips.Add(ip)
                Next
                cloudFlareIps = ips.ToArray
            Finally
                wc.Dispose()
            End Try
        End If
    End Sub
#End Region

#Region "--Accessed via Web--"
    ''' <summary>
    ''' The server id comes from MonitorConfiguration, overridden by a positive numeric ThisServerId
    ''' appSetting. That server's private network is used when its id is positive and it has a
    ''' private IP. Otherwise a positive CurrentPrivateNetwork setting is used, or else 0.
    ''' </summary>
    Public Shared Function GetCurrentPrivateNetwork() As Integer
        'Always global settings in some webclient situations this is never returned.
        Dim tempServer As Objects.Server = Nothing
        Dim currentNetwork As Integer
        If MonitorConfiguration.ThisServerId > 0 Then
            tempServer = Objects.Server.GetServerFromCache(MonitorConfiguration.ThisServerId)
        End If
        If Not String.IsNullOrEmpty(Utility.AppSettings.Get("ThisServerId")) AndAlso IsNumeric(Utility.AppSettings.Get("ThisServerId")) AndAlso CInt(Utility.AppSettings.Get("ThisServerId")) > 0 Then
            tempServer = Objects.Server.GetServerFromCache(CInt(Utility.AppSettings.Get("ThisServerId")))
        End If

        If tempServer IsNot Nothing AndAlso tempServer.PrivateNetworkId > 0 AndAlso Not String.IsNullOrEmpty(tempServer.PrivateNetworkIp) Then
            currentNetwork = tempServer.PrivateNetworkId
        ElseIf Not String.IsNullOrEmpty(Utility.AppSettings.Get("CurrentPrivateNetwork")) AndAlso IsNumeric(Utility.AppSettings.Get("CurrentPrivateNetwork")) AndAlso CInt(Utility.AppSettings.Get("CurrentPrivateNetwork")) > 0 Then
            currentNetwork = CInt(Utility.AppSettings.Get("CurrentPrivateNetwork"))
        Else
            currentNetwork = 0
        End If
        Return currentNetwork
    End Function

    Public Shared Function GetIpForServerToServerCommunication(serverId As Integer) As String
        ' The address is chosen in order: the local server or a virtual server hosted on it gets
        ' loopback or PrimaryIp; a shared private network gets PrivateNetworkIp; otherwise
        ' FirewallIp is used when set, else PrimaryIp.
        Dim currentNetwork As Integer = GetCurrentPrivateNetwork()

        Dim server As Objects.Server = Objects.Server.GetServerFromCache(serverId)

        'Always global settings in some webclient situations this is never returned.
        Dim tempServer As Objects.Server = Nothing
        If MonitorConfiguration.ThisServerId > 0 Then
            tempServer = Objects.Server.GetServerFromCache(MonitorConfiguration.ThisServerId)
            If Not String.IsNullOrEmpty(Utility.AppSettings.Get("ThisServerId")) AndAlso IsNumeric(Utility.AppSettings.Get("ThisServerId")) AndAlso CInt(Utility.AppSettings.Get("ThisServerId")) > 0 Then
                tempServer = Objects.Server.GetServerFromCache(CInt(Utility.AppSettings.Get("ThisServerId")))
            End If

            ' Also treats a virtual server as local when its RealServerId is this server. This
            ' block runs only when MonitorConfiguration.ThisServerId is positive.
            If tempServer IsNot Nothing AndAlso (tempServer.ServerId = server.ServerId Or ((server.IsVirtual And server.RealServerId = tempServer.ServerId))) Then
                ' BindAllIps means the server listens on every address, so loopback reaches it.
                ' Otherwise its PrimaryIp must be used.
                If tempServer.BindAllIps Then
                    Return IPAddress.Loopback.ToString
                Else
                    Return server.PrimaryIp
                End If
            End If
        End If

        'Server has been identified as this server, local loopbacks are a lot faster than going out to the firewall.
        If server.ServerId = MonitorConfiguration.ThisServerId OrElse (Not String.IsNullOrEmpty(Utility.AppSettings.Get("ThisServerId")) AndAlso IsNumeric(Utility.AppSettings.Get("ThisServerId")) AndAlso CInt(Utility.AppSettings.Get("ThisServerId")) = server.ServerId) Then
            'As long as service manager is not being used it should be safe to push everything requested to localhost.
            If server.BindAllIps Then
                Return IPAddress.Loopback.ToString
            Else
                Return server.PrimaryIp
            End If
        ElseIf currentNetwork = server.PrivateNetworkId AndAlso Not String.IsNullOrEmpty(server.PrivateNetworkIp) Then
            'Use the private network and ip
            Return server.PrivateNetworkIp
        ElseIf Not String.IsNullOrEmpty(server.FirewallIp) Then
            ' A server on a different private network is reached through its firewall address when
            ' one is set.
            Return server.FirewallIp
        Else
            'Use ordinary ip
            Return server.PrimaryIp
        End If
    End Function

    Public Shared Function GetUrlForServerToServerCommunication(serverId As Integer) As String
        Return GetUrlForServerToServerCommunication(serverId, False)
    End Function
    Public Shared Function GetUrlForServerToServerCommunication(serverId As Integer, forceStandardPort As Boolean) As String
        Dim server As Objects.Server = Objects.Server.GetServerFromCache(serverId)

        'Always global settings in some webclient situations this is never returned.
        Dim ipForServer As String = Utility.GetIpForServerToServerCommunication(serverId)
        Dim url As String
        If forceStandardPort Or server.ServerId = MonitorConfiguration.ThisServerId OrElse (Not String.IsNullOrEmpty(Utility.AppSettings.Get("ThisServerId")) AndAlso IsNumeric(Utility.AppSettings.Get("ThisServerId")) AndAlso CInt(Utility.AppSettings.Get("ThisServerId")) = server.ServerId) Then
            'Server has been identified as this server, local loopbacks are a lot faster than passing info to the master.
            url = String.Format("http{0}://{1}:{2}/{3}", IIf(server.StandardPort > 0, "", "s"), ipForServer, IIf(server.StandardPort > 0, server.StandardPort, server.SecurePort), server.MonitorVirtualDirectory)
        Else
            url = String.Format("http{0}://{1}:{2}/{3}", IIf(server.SecurePort > 0, "s", ""), ipForServer, IIf(server.SecurePort > 0, server.SecurePort, server.StandardPort), server.MonitorVirtualDirectory)
        End If
        Return url
    End Function
#End Region

#Region "-- API Helpers --"
    Public Shared Function IsApiRequest() As Boolean
        ' A case-insensitive prefix test on path and query. Example: "/api/v1/users?x=1" is an API
        ' request; the test also needs a web environment.
        Return IsWebEnvironment() AndAlso HttpContext.Current.Request.Url.PathAndQuery.StartsWith("/API", StringComparison.InvariantCultureIgnoreCase)
    End Function

    Public Shared Function GetApiHttpMethod() As String
        If IsApiRequest() Then
            ' Upper-cased so callers can compare verbs exactly. Non-API requests get an empty
            ' string.
            Return HttpContext.Current.Request.HttpMethod.ToUpper
        Else
            Return String.Empty
        End If
    End Function
#End Region

#Region "--Fix Path--"
    Public Shared Sub SetSolneZaWorkingDirectory()
        ' SOLNEZA_WORKING_DIRECTORY takes priority. Otherwise SOLNEZA_DIRECTORY must name an
        ' existing file, and that file's folder is used. If neither applies, the current directory
        ' is left unchanged.
        Dim workingDirectory As String = Environment.GetEnvironmentVariable("SOLNEZA_WORKING_DIRECTORY")
        If String.IsNullOrEmpty(workingDirectory) Then
            Dim solnezaPath As String = Environment.GetEnvironmentVariable("SOLNEZA_DIRECTORY")
            If File.Exists(solnezaPath) Then
                workingDirectory = New FileInfo(solnezaPath).DirectoryName
            End If
        End If

        If Not String.IsNullOrEmpty(workingDirectory) Then
            ' This must run before any Get...Path call or AppSettings file lookup, because those
            ' resolve relative paths against the current directory and cache the result.
            Directory.SetCurrentDirectory(workingDirectory)
        End If
    End Sub
#End Region

End Class
