' Hosts the monitor web service and guards its requests. Initialize sets up the base web host,
' rewrites the site's config file with this server's folders, server id and database settings, and
' copies an assembly file into the web root. Authenticate checks each request. It first re-checks
' the license on a timer: the master asks its own utilities service, and an unresponsive
' non-master asks the master's. It then authenticates only local or trusted-IP callers that
' present this server's monitor login. The license state lives in _disabled, _stopwatch and
' _checkLicMinutes, which IsValidLicense writes and Authenticate reads on every request.
Imports System.Configuration
Imports System.IO
Imports System.Threading
Imports System.Web.Services.Description
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web.References.ServerUtilities
Imports SolneZa.WebServer

Friend Class MonitorWebService : Inherits WebHostServiceBase
    ''' <summary>
    ''' Minutes between license checks. It starts at 1 and becomes _defaultCheckMinutes after any
    ''' valid check.
    ''' </summary>
    Dim _checkLicMinutes As Integer = 1
    ''' <summary>
    ''' The interval used once a license is valid: 1080 minutes, so a re-check every 18 hours.
    ''' </summary>
    Dim _defaultCheckMinutes As Integer = 1080
    ''' <summary>
    ''' Set when the last license check failed. While it is true, every request that reaches the
    ''' license block checks the license again instead of waiting for the timer.
    ''' </summary>
    Private _disabled As Boolean = False
    ''' <summary>
    ''' Measures the time since the last valid license check. It is not running before the first
    ''' request, so that request always checks the license.
    ''' </summary>
    Dim _stopwatch As New System.Diagnostics.Stopwatch


    ''' <summary>
    ''' Fills in the host settings before the base host uses them, then copies the running process's
    ''' settings into the web root's config file so the site works with the same folders and
    ''' database.
    ''' </summary>
    Public Overrides Sub Initialize(ParamArray args() As Object)
        MyBase.Initialize(args)

        ' setup service information
        _webRoot = Utility.AppSettings.Get(LocalStrings.amm(159442375))
        _virtualDir = MonitorConfiguration.ThisServer.MonitorVirtualDirectory
        _requireAuthentication = True
        _priority = ThreadPriority.Highest

        ' modify the web config to contain appropriate server information
        Dim filepath As String = Misc.FileSystem.FixAbsolutePath(
            Path.GetFullPath(_webRoot),
            Misc.Server.GetCurrentOperatingSystem()) + LocalStrings.amm(159442328)
        ' When the config file is missing, no settings are rewritten, but the assembly copy below
        ' still runs.
        If File.Exists(filepath) Then
            Dim config As Configuration = Misc.ConfigFiles.OpenConfigFile(filepath)

            ' Each key is removed before it is added, so the key ends up with a single entry
            ' holding the current value rather than the value left from an earlier start.
            config.AppSettings.Settings.Remove(LocalStrings.amm(159427417))
            config.AppSettings.Settings.Add(LocalStrings.amm(159427417), Utility.GetSharedPath())

            config.AppSettings.Settings.Remove(LocalStrings.amm(159427440))
            config.AppSettings.Settings.Add(LocalStrings.amm(159427440), Utility.GetLogPath())

            config.AppSettings.Settings.Remove(LocalStrings.amm(159427438))
            config.AppSettings.Settings.Add(LocalStrings.amm(159427438), Utility.GetCachePath())

            config.AppSettings.Settings.Remove(LocalStrings.amm(159427334))
            config.AppSettings.Settings.Add(LocalStrings.amm(159427334), Utility.GetTempPath())

            config.AppSettings.Settings.Remove(LocalStrings.amm(159427391))
            config.AppSettings.Settings.Add(LocalStrings.amm(159427391), Utility.GetDatabasePath())

            config.AppSettings.Settings.Remove(LocalStrings.amm(159427536))
            config.AppSettings.Settings.Add(LocalStrings.amm(159427536), Utility.GetBackupPath())

            config.AppSettings.Settings.Remove(LocalStrings.amm(159423045))
            config.AppSettings.Settings.Add(LocalStrings.amm(159423045), MonitorConfiguration.ThisServerId.ToString())

            config.AppSettings.Settings.Remove(LocalStrings.amm(159427531))
            ' Records the process's working directory at start-up. It is also the base for the
            ' relative file paths checked below.
            config.AppSettings.Settings.Add(LocalStrings.amm(159427531), Directory.GetCurrentDirectory())

            ' These optional keys are always removed and only re-added when the host has a
            ' non-empty value. A missing or empty value therefore leaves the key absent from the
            ' site config.
            config.AppSettings.Settings.Remove(LocalStrings.amm(159427565))
            If Not String.IsNullOrEmpty(Utility.AppSettings(LocalStrings.amm(159427565))) Then
                config.AppSettings.Settings.Add(LocalStrings.amm(159427565), Utility.AppSettings(LocalStrings.amm(159427565)))
            End If

            config.AppSettings.Settings.Remove(LocalStrings.amm(159427465))
            If Not String.IsNullOrEmpty(Utility.AppSettings(LocalStrings.amm(159427465))) Then
                config.AppSettings.Settings _
                    .Add(LocalStrings.amm(159427465), Utility.AppSettings(LocalStrings.amm(159427465)))
            End If

            config.AppSettings.Settings.Remove(LocalStrings.amm(159427503))
            If Not String.IsNullOrEmpty(Utility.AppSettings(LocalStrings.amm(159427503))) Then
                config.AppSettings.Settings _
                    .Add(LocalStrings.amm(159427503), Utility.AppSettings(LocalStrings.amm(159427503)))
            End If

            Dim connectionDatabase As String

            ' The database id comes from the XML connection file when it exists. Otherwise a
            ' database manager is created just to read its engine id and is then disconnected.
            ' Both branches then copy the same four keys, two of which are formatted with that id.
            If File.Exists(LocalStrings.amm(159442922)) Then
                Dim field As New XmlField
                field.LoadFromFile(LocalStrings.amm(159442922))
                connectionDatabase = CStr(field.GetValue(LocalStrings.amm(159442620)))
                config.AppSettings.Settings.Remove(LocalStrings.amm(159442526))
                config.AppSettings.Settings.Remove(String.Format(LocalStrings.amm(159442674), connectionDatabase))
                config.AppSettings.Settings.Remove(String.Format(LocalStrings.amm(159423098), connectionDatabase))
                config.AppSettings.Settings.Remove(LocalStrings.amm(159423024))
                config.AppSettings.Settings.Add(LocalStrings.amm(159442526), Utility.AppSettings(LocalStrings.amm(159442526)))
                config.AppSettings.Settings.Add(
                    String.Format(LocalStrings.amm(159442674), connectionDatabase),
                    Utility.AppSettings(String.Format(LocalStrings.amm(159442674), connectionDatabase)))
                config.AppSettings.Settings.Add(
                    String.Format(LocalStrings.amm(159423098), connectionDatabase),
                    Utility.AppSettings(String.Format(LocalStrings.amm(159423098), connectionDatabase)))
                config.AppSettings.Settings.Add(LocalStrings.amm(159423024), Utility.AppSettings.Get(LocalStrings.amm(159423024)))
            Else
                Dim dbProvider = SDK.Database.DatabaseManager.CreateDatabaseManager()
                connectionDatabase = dbProvider.DatabaseEngineId
                dbProvider.Disconnect()
                config.AppSettings.Settings.Remove(LocalStrings.amm(159442526))
                config.AppSettings.Settings.Remove(String.Format(LocalStrings.amm(159442674), connectionDatabase))
                config.AppSettings.Settings.Remove(String.Format(LocalStrings.amm(159423098), connectionDatabase))
                config.AppSettings.Settings.Remove(LocalStrings.amm(159423024))
                config.AppSettings.Settings.Add(LocalStrings.amm(159442526), Utility.AppSettings(LocalStrings.amm(159442526)))
                config.AppSettings.Settings.Add(
                    String.Format(LocalStrings.amm(159442674), connectionDatabase),
                    Utility.AppSettings(String.Format(LocalStrings.amm(159442674), connectionDatabase)))
                config.AppSettings.Settings.Add(
                    String.Format(LocalStrings.amm(159423098), connectionDatabase),
                    Utility.AppSettings(String.Format(LocalStrings.amm(159423098), connectionDatabase)))
                config.AppSettings.Settings.Add(LocalStrings.amm(159423024), Utility.AppSettings.Get(LocalStrings.amm(159423024)))
            End If

            ' The key is copied when the host has it. Otherwise any stale copy is removed.
            If Not Utility.AppSettings.Get(LocalStrings.amm(159427151)) Is Nothing Then
                config.AppSettings.Settings.Remove(LocalStrings.amm(159427151))
                config.AppSettings.Settings.Add(LocalStrings.amm(159427151), Utility.AppSettings.Get(LocalStrings.amm(159427151)))
            Else
                ' remove reference to custom settings as there is none
                config.AppSettings.Settings.Remove(LocalStrings.amm(159427151))
            End If

            ' Saves only the changed settings back to the file.
            config.Save(ConfigurationSaveMode.Modified)
        End If

        ' replace the files
        Dim AssemblyPath As String = Misc.FileSystem.FixAbsolutePath(
            Path.GetFullPath(_webRoot),
            Misc.Server.GetCurrentOperatingSystem()) + LocalStrings.amm(159422570)
        ' The relative path is resolved against the working directory. If the file exists there it
        ' overwrites the web root copy; if not, any old copy in the web root is deleted, so the
        ' web root mirrors the process folder.
        If File.Exists(LocalStrings.amm(159422570)) Then
            File.Copy(LocalStrings.amm(159422570), AssemblyPath, True)
        Else
            If File.Exists(AssemblyPath) Then
                File.Delete(AssemblyPath)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets e.IsAuthenticated, e.ErrorStatusCode and e.ErrorMessage for one request. License
    ''' failures return 402 before any credentials are compared, bad credentials or untrusted
    ''' callers get 401, and any exception also yields 401. checkUrl records which utilities service
    ''' was being called, so the error log can name it.
    ''' </summary>
    Protected Overrides Sub Authenticate(ByVal sender As Object, ByRef e As AuthenticateEventArgs)
        Dim checkUrl As String = Nothing
        Try
            If Not e.Url.AbsolutePath.EndsWith(LocalStrings.amm(159427175), StringComparison.OrdinalIgnoreCase) Then
                ' ignore the web service file
                If Not _disabled AndAlso _stopwatch.IsRunning Then
                    Dim elapsed As TimeSpan = _stopwatch.Elapsed

                    ' Once the interval has passed, control jumps into the check below. Example:
                    ' after a valid check, _checkLicMinutes is 1080, so a request 1079 minutes
                    ' later skips the check and one at 1080 minutes runs it.
                    If elapsed.TotalMinutes >= _checkLicMinutes Then GoTo CheckLicense
                Else
CheckLicense:
                    ' The stopwatch is started here only if it is not running. On a non-master
                    ' whose status is not Unresponsive nothing is checked and it is never reset,
                    ' so after 1 minute every later request passes through here again.
                    If Not _stopwatch.IsRunning Then _stopwatch.Start()
                    If MonitorConfiguration.ThisServer.IsMaster Then
                        Dim licenseInfo As LicenseInfo = MonitorConfiguration.ThisServer.ServerUtilitiesService _
                            .GetLicenseInfo
                        ' If the master's license is invalid, it logs the message, asks its
                        ' service to update the license, and tests once more. Only a second
                        ' failure rejects the request.
                        If IsValidLicense(licenseInfo) Then
                            _checkLicMinutes = _defaultCheckMinutes
                        Else
                            LogManager.Write(
                                String.Format(
                                    LocalStrings.amm(159427074),
                                    licenseInfo.LastMessage),
                                Interfaces.Logging.LogType.Information)
                            checkUrl = MonitorConfiguration.ThisServer.ServerUtilitiesService.Url
                            MonitorConfiguration.ThisServer.ServerUtilitiesService.UpdateLicense()
                            licenseInfo = MonitorConfiguration.ThisServer.ServerUtilitiesService.GetLicenseInfo
                            If IsValidLicense(licenseInfo) Then
                                _checkLicMinutes = _defaultCheckMinutes
                            Else
                                e.IsAuthenticated = False
                                e.ErrorMessage = licenseInfo.LastMessage
                                e.ErrorStatusCode = 402
                                ' Turns off the prompt because re-entering credentials cannot fix
                                ' a license failure.
                                e.PromptAgain = False
                                Exit Sub
                            End If
                        End If
                    ElseIf MonitorConfiguration.Status = Interfaces.Server.ServiceStatus.Unresponsive Then
                        ' Unlike the master, this path makes no update attempt. It reads the
                        ' master's license once and rejects on failure.
                        Dim masterServer As Objects.Server =
                                Objects.Server.GetServerFromCache(MonitorConfiguration.MasterServerId)
                        checkUrl = masterServer.ServerUtilitiesService.Url
                        Dim licenseInfo As LicenseInfo = masterServer.ServerUtilitiesService.GetLicenseInfo
                        If IsValidLicense(licenseInfo) Then
                            _checkLicMinutes = _defaultCheckMinutes
                        Else
                            LogManager.Write(String.Format(LocalStrings.amm(159427113), licenseInfo.LastMessage),
                                             Interfaces.Logging.LogType.Information)
                            e.IsAuthenticated = False
                            e.ErrorStatusCode = 402
                            e.ErrorMessage = String.Format(LocalStrings.amm(159427316), licenseInfo.LastMessage)
                            e.PromptAgain = False
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' Check for local requests
            If e.IsLocal OrElse Misc.Server.IsTrustedIp(e.UserIpAddress) Then
                ' Uses a case-sensitive comparison of user and password. A match is the only path
                ' that sets IsAuthenticated to True, and it exits at once, so the code below runs
                ' only for rejected requests.
                If (e.User.Equals(MonitorConfiguration.ThisServer.MonitorLogin, StringComparison.Ordinal) _
                    And e.Password.Equals(MonitorConfiguration.ThisServer.MonitorPassword, StringComparison.Ordinal)) _
                    Then
                    e.IsAuthenticated = True
                    Exit Sub
                Else
                    ' These default to 1 January 1900 and -1, the values logged when the
                    ' connection file is absent or holds no numeric server id.
                    Dim lastChanged As DateTime = New Date(1900, 1, 1)
                    Dim connectedToServerID As Integer = -1
                    Dim file As New FileInfo(LocalStrings.amm(159442922))
                    If file.Exists Then
                        lastChanged = file.LastWriteTime
                        Dim connectionField As New XmlField
                        connectionField.LoadFromFile(LocalStrings.amm(159442922))
                        If connectionField.HasValue(LocalStrings.amm(159423414)) AndAlso IsNumeric(connectionField(LocalStrings.amm(159423414))) _
                            Then connectedToServerID = CInt(connectionField(LocalStrings.amm(159423414)))
                    End If
                    e.ErrorMessage = String.Format(LocalStrings.amm(159427219), e.UserIpAddress,
                                                   MonitorConfiguration.ThisServer.ServerId,
                                                   e.RawUrl.ToString(), e.UserAgent)
                    e.IsAuthenticated = False
                    e.ErrorStatusCode = 401
                    ' Logs the rejected user next to the expected login, this server's id, the
                    ' server id from the connection file and that file's last write time. The
                    ' password is written as asterisks.
                    LogManager.Write(String.Format(LocalStrings.amm(159427959), e.UserIpAddress, e.User, "********",
                                                    MonitorConfiguration.ThisServer.MonitorLogin,
                                                    MonitorConfiguration.ThisServer.ServerId, connectedToServerID,
                                                    lastChanged),
                                     Interfaces.Logging.LogType.Error)
                End If
            Else
                ' Callers that are neither local nor from a trusted IP are refused without their
                ' credentials being looked at.
                e.ErrorMessage = String.Format(LocalStrings.amm(159427991), e.UserIpAddress)
                e.IsAuthenticated = False
                e.ErrorStatusCode = 401
            End If

            ' SET IF WE WANT A POPUP FOR ERRORS
            e.PromptAgain = Utility.IsDebugEnabled()

            ' Checks if we are authorized
            If Not e.IsAuthenticated Then
                LogManager.Write(e.ErrorMessage, Interfaces.Logging.LogType.Error)
            End If
        Catch ex As Exception
            ' Any exception, including one from a license service call, fails the request with 401
            ' and no prompt. The error is logged with checkUrl when a service URL was recorded.
            e.PromptAgain = False
            e.ErrorMessage = ex.Message
            e.IsAuthenticated = False
            e.ErrorStatusCode = 401
            If checkUrl Is Nothing Then
                LogManager.WriteError(ex)
            Else
                LogManager.WriteError(ex, checkUrl)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' On an enabled license it clears _disabled and restarts the stopwatch, so the next check is a
    ''' full interval away. On a disabled license it sets _disabled, which forces a check on every
    ''' later request. It does not change _checkLicMinutes; the callers do that.
    ''' </summary>
    Private Function IsValidLicense(ByRef licInfo As LicenseInfo) As Boolean
        If licInfo.Enabled Then
            ' good job
            _disabled = False

            _stopwatch.Reset()
            _stopwatch.Start()
            Return True
        Else
            _disabled = True
            Return False
        End If
    End Function

    ''' <summary>
    ''' Adds nothing to the base start-up.
    ''' </summary>
    Protected Overrides Sub StartWebServer()
        MyBase.StartWebServer()
    End Sub

End Class
