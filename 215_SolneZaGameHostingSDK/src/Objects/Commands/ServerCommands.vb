' Runs server-level integration commands: pausing and resuming a server's services, deleting a
' server with its related rows, listing its services, checking whether a user's accounts use given
' providers, and mirroring game file changes to a FastDownload provider. ProcessCommand casts the
' sender to a Server and dispatches on the command string; every command except FileAction runs
' synchronously and returns a CommandResponse. FileAction builds a
' FastDownloadProcessFileActionThread and queues it on the thread pool. That worker matches
' changed files against the game's include and exclude filters, then uploads, renames or deletes
' copies on the provider. It records each mirrored file in a per-service file table and updates
' the service's usage totals. A shared list of service ids keeps two workers from handling the
' same service at once.
Option Strict On

Imports System.Collections.Generic
Imports System.Data
Imports System.IO
Imports System.Text.RegularExpressions
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Exceptions
Imports SolneZa.SDK.FileProviders
Imports SolneZa.SDK.Integration
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Scripting
Imports SolneZa.SDK.VirtualFileSystem
Imports SolneZa.Interfaces.Database
Imports SolneZa.Interfaces.Objects

Namespace Objects.Commands
    ''' <summary>
    ''' Command handler for Server objects; every public entry goes through ProcessCommand, and the
    ''' private helpers receive the server already cast from the sender.
    ''' </summary>
    Public Class ServerCommands
        Inherits CommandBase

#Region "Methods"

        ''' <summary>
        ''' If the server is enabled and still has services, it refuses and throws; if it is
        ''' disabled, it deletes those services first. In both allowed cases it then removes the
        ''' server's config options, tasks and task subscriptions.
        ''' </summary>
        Private Sub DeleteServer(targetServer As SolneZa.SDK.Objects.Server, conn As IDatabaseProvider)
            Dim services = Service.GetServicesByServerId(targetServer.ServerId, False)

            ' An enabled server with even one service aborts the delete before any row is touched,
            ' so nothing is partly removed in that case.
            If targetServer.Enabled Then
                If services.Count > 0 Then
                    Throw New Exception(Resources.Objects.Server.Message_DeleteErrorServicesExist)
                End If
            Else
                ' For a disabled server each service's own Delete runs before the server-level
                ' rows go, so the services are gone before the server's config, task and
                ' subscription rows.
                For Each srv As Service In services
                    srv.Delete()
                Next
            End If

            ' These three deletes run on the caller's connection and key only on ServerId; the
            ' fixed ParentType and ItemType values restrict the first two to rows of those types.
            conn.ExecuteNonQuery(String.Format("DELETE FROM cc_configoptions WHERE ParentId = {0} and ParentType = 5", targetServer.ServerId))
            conn.ExecuteNonQuery(String.Format("DELETE FROM cc_tasks WHERE ItemId = {0} and ItemType = 10", targetServer.ServerId))
            conn.ExecuteNonQuery(String.Format("DELETE FROM cc_tasksubscriptions WHERE ServerId = {0}", targetServer.ServerId))
        End Sub

        ''' <summary>
        ''' Stops each running service and disables its startup, first saving the previous startup
        ''' type and status in custom fields so that UnPauseServer can restore them later.
        ''' </summary>
        Private Sub PauseServer(targetServer As SolneZa.SDK.Objects.Server, conn As IDatabaseProvider)
            For Each srv As Service In Service.GetServicesByServerId(targetServer.ServerId)
                Dim status = srv.Status.ServiceStatus
                ' Only services whose status is Running are stopped; the status read before the
                ' stop is the value saved below, not the status after stopping.
                If status = SolneZa.Interfaces.Server.ServiceStatus.Running Then srv.Stop()

                ' These two custom fields are the only record of the pre-pause state;
                ' UnPauseServer reads them back, so they must be written before Startup is
                ' overwritten below.
                srv.CustomFields("SystemStartupType") = srv.Startup
                srv.CustomFields("SystemServiceStatus") = status

                srv.Startup = ServiceStartup.Disabled

                ' Save persists the disabled startup and the custom fields; Configure then runs on
                ' the saved state.
                srv.Save()
                srv.Configure()
            Next
        End Sub

        ''' <summary>
        ''' Reverses PauseServer by restoring each service's saved startup type and restarting it
        ''' when the saved status says so. It depends on the custom fields that PauseServer wrote,
        ''' so it is meant to follow a pause.
        ''' </summary>
        Private Sub UnPauseServer(targetServer As SolneZa.SDK.Objects.Server, conn As IDatabaseProvider)
            For Each srv As Service In Service.GetServicesByServerId(targetServer.ServerId)
                ' The status stored at pause time is read before anything changes, because the
                ' start decision below uses it after Save and Configure.
                Dim status = CInt(srv.CustomFields("SystemServiceStatus"))

                ' The saved startup value is turned back into a ServiceStartup through an integer
                ' conversion, then saved and applied before any start.
                srv.Startup = CType(CInt(srv.CustomFields("SystemStartupType")), ServiceStartup)
                srv.Save()
                srv.Configure()

                ' The service is started only when the stored status value is 4, and only after
                ' its startup setting has been restored and configured.
                If status = 4 Then srv.Start()
            Next
        End Sub

        ''' <summary>
        ''' Builds one UserServiceInfo per service on the server, for the GetUserServices command.
        ''' </summary>
        Private Function GetServices(targetServer As SolneZa.SDK.Objects.Server) As UserServiceInfo()
            Dim ownedServices As New List(Of UserServiceInfo)
            Dim srvList = Service.GetServicesByServerId(targetServer.ServerId)
            For Each srv As Service In srvList
                ' The key is the service's full type name joined to its id with an underscore, and
                ' the link query for ServiceId 12 is "e=Service&id=12". The last argument is True
                ' only when Startup is Disabled, which is the state PauseServer leaves.
                ownedServices.Add(New UserServiceInfo(String.Format("{0}_{1}", srv.GetType().ToString(), srv.ServiceId), srv.GameShortNameAndConnectionInfo, String.Format("e=Service&id={0}", srv.ServiceId), srv.BillingStatus, srv.Startup = ServiceStartup.Disabled))
            Next

            Return ownedServices.ToArray
        End Function

        ''' <summary>
        ''' Worker for a single file event: one instance is created per FileAction command, and
        ''' ProcessFileAction runs it on a thread-pool thread.
        ''' </summary>
        Private NotInheritable Class FastDownloadProcessFileActionThread

            ''' <summary>
            ''' Server whose FastDownload settings and provider are used; it is looked up again from
            ''' the cache when the worker runs.
            ''' </summary>
            Private _serverId As Integer
            ''' <summary>
            ''' The file event being mirrored: its source, source id, action, affected file names
            ''' and, for renames, the new name.
            ''' </summary>
            Private _eventInfo As FileEventInfo

            Private Shared _fastDownloadFileModificationLock As New Object()

            ''' <summary>
            ''' Ids of services that a worker is currently handling. It is shared by all instances
            ''' and locked on itself; WaitForService adds an id and the Finally of ProcessFileAction
            ''' removes it.
            ''' </summary>
            Private Shared _pendingServices As New List(Of Integer)

            Public Sub New(serverId As Integer, eventInfo As FileEventInfo)
                _serverId = serverId
                _eventInfo = eventInfo
            End Sub

            ''' <summary>
            ''' This polls every 100 ms with no timeout. Once the id is gone from _pendingServices
            ''' it is added under the lock before returning, so the caller must reach the Finally
            ''' block that removes it.
            ''' </summary>
            Private Sub WaitForService(serviceId As Integer)
                Do
                    ' The check and the add happen under one lock, so two workers for the same
                    ' service id cannot both find it absent and both proceed.
                    SyncLock _pendingServices
                        If Not _pendingServices.Contains(serviceId) Then
                            _pendingServices.Add(serviceId)
                            Exit Do
                        End If
                    End SyncLock
                    Threading.Thread.Sleep(100)
                Loop
            End Sub

            ''' <summary>
            ''' The stateInfo argument exists to fit the thread-pool callback and is not used. The
            ''' method returns early at each unmet precondition, and all failures end in the outer
            ''' Catch, which logs them.
            ''' </summary>
            Public Sub ProcessFileAction(stateInfo As Object)
                ' Holds the per-service file database opened below; the outer Finally disconnects
                ' whichever instance is still open.
                Dim database As IDatabaseProvider = Nothing
                ' Stays 0 until WaitForService has claimed the id, so the Finally removes only an
                ' id that this run added to _pendingServices.
                Dim serviceId As Integer

                Try
                    Dim gameServer = Server.GetServerFromCache(_serverId)

                    'If a fast download server is not configured or the server is removed then return
                    If Not gameServer.EnableFastDownload Then Return

                    ' Provider client for the server's FastDownload target; its Attributes give
                    ' the SupportsFastDownload flag and the DownloadRoot path template.
                    Dim provider = gameServer.GetFastDownloadProviderClient()

                    'If the server does not support FastDownload then return
                    If Not CBool(provider.Attributes("SupportsFastDownload")) Then Return

                    ' Only events raised for a Service are processed; events from any other source
                    ' leave the method without work.
                    If _eventInfo.Source = GetType(Service).ToString() Then
                        Dim srv As New Service
                        srv.ServiceId = CInt(_eventInfo.SourceId)

                        ' Find loads the service by the id taken from the event; an id that no
                        ' longer exists is ignored.
                        If srv.Find Then
                            '' Wait for an existing FastDownload operation to finish before continuing (i.e. dont process 2 updates for 1 service at the same time)
                            WaitForService(srv.ServiceId)

                            serviceId = srv.ServiceId

                            Dim usr As New SolneZa.SDK.Objects.User(srv.UserId)
                            Dim objGame As New Game
                            objGame.GameId = srv.GameId

                            ' Syncing happens only if the game record exists and has both
                            ' FastDownload and AutoSync enabled.
                            If objGame.Find AndAlso objGame.FastDownload.EnableFastDownload AndAlso objGame.FastDownload.AutoSync Then
                                ' The filter strings are rewritten so their separators use the
                                ' current OS's separator: "/" on Linux, "\" otherwise. The split
                                ' lists feed only the FileIsMatch fallback; the regexes are built
                                ' from the raw filter strings.
                                Dim serverDirectorySeparator As String = SolneZa.SDK.Misc.FileSystem.GetOperatingSystemDirectorySeparator(SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem())
                                Dim dir As String

                                If SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Linux Then
                                    dir = "/"
                                Else
                                    dir = "\"
                                End If

                                Dim options As RegexOptions = RegexOptions.IgnoreCase

                                Dim files As String() = objGame.FastDownload.Files.Replace(dir, serverDirectorySeparator).Split(New Char() {";"c})
                                Dim excludeFiles As String() = objGame.FastDownload.ExcludeFiles.Replace(dir, serverDirectorySeparator).Split(New Char() {";"c})
                                Dim patt As String = SolneZa.SDK.Misc.FileSystem.GetRegExFromFilters(objGame.FastDownload.Files, gameServer.OperatingSystem)
                                Dim excludePatt As String = SolneZa.SDK.Misc.FileSystem.GetRegExFromFilters(objGame.FastDownload.ExcludeFiles, gameServer.OperatingSystem)
                                Dim includeRegex As New Regex(patt, options)
                                Dim excludeRegex As New Regex(excludePatt, options)
                                ' compress and ext stay Nothing when compression is off; every
                                ' later branch tests compress Is Nothing to choose between plain
                                ' and compressed file names.
                                Dim compress As CompressionTools = Nothing
                                Dim ext As String = Nothing
                                Dim scriptUtil As ScriptUtility

                                If objGame.FastDownload.CompressFiles Then
                                    compress = New CompressionTools()
                                    compress.ThrowException = True
                                    ' The compressed copy's suffix is ".h3u" followed by the
                                    ' game's CompressFormat value, and it is added to each remote
                                    ' name when compression is on.
                                    ext = ".h3u" & objGame.FastDownload.CompressFormat
                                End If

                                Dim relativeRootDirectory As String

                                ' Only files under this directory are mirrored. It is the service
                                ' root unless the game sets a relative root, which is then
                                ' combined with the service root and normalised for the server's
                                ' OS.
                                If String.IsNullOrEmpty(objGame.FastDownload.RelativeRootDirectory) Then
                                    relativeRootDirectory = srv.RootDirectory
                                Else
                                    relativeRootDirectory = SolneZa.SDK.Misc.FileSystem.FixAbsolutePath(Path.Combine(srv.RootDirectory, SolneZa.SDK.Misc.FileSystem.FixRelativePath(objGame.FastDownload.RelativeRootDirectory, gameServer.OperatingSystem)), gameServer.OperatingSystem)
                                End If

                                ' A rename is handled as one event with an old and a new path;
                                ' every other action goes to the per-file loop in the Else branch.
                                If _eventInfo.Action = FileAction.Renamed Then
                                    ' The rename is considered if either the old or the new path
                                    ' lies under the root, so a file moved in or out of the synced
                                    ' tree still counts.
                                    If Not _eventInfo.Filenames(0).StartsWith(relativeRootDirectory, gameServer.FileSystemComparison) And Not _eventInfo.NewFileName.StartsWith(relativeRootDirectory, gameServer.FileSystemComparison) Then
                                        Return
                                    End If

                                    ' The remote-relative path is the part after the root. For
                                    ' example, root "/srv/game" and file "/srv/game/maps/a.bsp"
                                    ' leave "/maps/a.bsp", which FixRelativeFilePath then adjusts
                                    ' for the OS.
                                    Dim oldFile As String = SolneZa.SDK.Misc.FileSystem.FixRelativeFilePath(_eventInfo.Filenames(0).Substring(relativeRootDirectory.Length), gameServer.OperatingSystem)

                                    '' The file rename event can happen before the file is renamed... so wait for the file to be renamed.
                                    Dim renameWatch As New Stopwatch()
                                    ' Polls every 100 ms for up to about 5 seconds, roughly 50
                                    ' checks, for the new name to appear on disk; if it never
                                    ' does, the event is dropped.
                                    renameWatch.Start()

                                    Do

                                        If File.Exists(_eventInfo.NewFileName) Then Exit Do

                                        Threading.Thread.Sleep(100)

                                    Loop While renameWatch.Elapsed.TotalSeconds <= 5

                                    If Not File.Exists(_eventInfo.NewFileName) Then Return

                                    Dim newFile As String = SolneZa.SDK.Misc.FileSystem.FixRelativeFilePath(_eventInfo.NewFileName.Substring(relativeRootDirectory.Length), gameServer.OperatingSystem)
                                    Dim newMatch As Boolean
                                    Dim oldMatch As Boolean

                                    ' Regex matching is used on Windows servers or on a Mono
                                    ' runtime of major version 3 or later; otherwise each filter
                                    ' goes through FastDownload.FileIsMatch. In both paths the
                                    ' exclude test runs only on a path that already matched the
                                    ' include filters.
                                    If gameServer.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows OrElse Utility.GetMonoVersion().Major >= 3 Then
                                        newMatch = includeRegex.IsMatch(newFile)
                                        oldMatch = includeRegex.IsMatch(oldFile)

                                        ' An empty pattern matches every string, so without this
                                        ' check an empty exclude list would exclude every file.
                                        If Not String.IsNullOrEmpty(excludePatt) Then
                                            If newMatch Then newMatch = Not excludeRegex.IsMatch(newFile)
                                            If oldMatch Then oldMatch = Not excludeRegex.IsMatch(oldFile)
                                        End If
                                    Else
                                        newMatch = FastDownload.FileIsMatch(gameServer, objGame, files, _eventInfo.NewFileName, newFile)
                                        oldMatch = FastDownload.FileIsMatch(gameServer, objGame, files, _eventInfo.Filenames(0), oldFile)

                                        If newMatch Then newMatch = Not FastDownload.FileIsMatch(gameServer, objGame, excludeFiles, _eventInfo.NewFileName, newFile)
                                        If oldMatch Then oldMatch = Not FastDownload.FileIsMatch(gameServer, objGame, excludeFiles, _eventInfo.Filenames(0), oldFile)
                                    End If

                                    ' The match pair picks the remote action later: both match
                                    ' means rename, only the new path means upload, and only the
                                    ' old path means delete. Neither matching leaves nothing to
                                    ' do.
                                    If Not newMatch And Not oldMatch Then Return

                                    ' The script utility resolves dynamic values in DownloadRoot
                                    ' from the server, game, user and service objects.
                                    scriptUtil = New ScriptUtility(New ObjectList(New ObjectBase() {gameServer, objGame, usr, srv}))

                                    ' Connected before the Try so that the Finally can always
                                    ' disconnect; the upload branch reconnects if the link has
                                    ' dropped.
                                    provider.Connect()

                                    Try
                                        ' If the provider does not implement the write extension,
                                        ' this cast throws and the inner Catch handles it, logging
                                        ' only when debug is on.
                                        Dim writeProvider As IFileProviderClientWriteExtension = CType(provider, IFileProviderClientWriteExtension)
                                        Dim localFileSystemDriverType As Boolean = TypeOf provider Is LocalFileSystem
                                        ' Remote paths are the expanded DownloadRoot with the
                                        ' relative path appended; originalFileName is the old
                                        ' remote name and newFileName the target.
                                        Dim root As String = CStr(scriptUtil.ProcessDynamicValues(objGame.CustomVariables, srv.Variables, CStr(provider.Attributes("DownloadRoot")), True))
                                        Dim originalFileName As String = SolneZa.SDK.Misc.FileSystem.FixRelativeFilePath(root & oldFile, gameServer.OperatingSystem)
                                        Dim newFileName As String = SolneZa.SDK.Misc.FileSystem.FixRelativeFilePath(root & newFile, gameServer.OperatingSystem)
                                        ' The file table is loaded from the first available
                                        ' source: a local file under the service root, else the
                                        ' app-data XML fetched from the provider, else a fresh
                                        ' build with no cached data.
                                        Dim downloadFastDownloadTxTFileName As String = Path.Combine(srv.RootDirectory, HD2Objects.FdlFileName)

                                        '' First check the INI cache
                                        If File.Exists(downloadFastDownloadTxTFileName) Then
                                            database = FastDownload.CreateOrFillDbFromXml(downloadFastDownloadTxTFileName)
                                        Else
                                            '' Second check the DB cache
                                            Dim appDataXML As New XmlField()
                                            Dim appDataXMLFile As String = root & HD2Objects.AppDataXmlFileName
                                            Dim appDataXMLDisk As String = Nothing

                                            Try
                                                ' A local-file-system provider returns a path
                                                ' through GetFile; any other provider copies the XML
                                                ' to a temp file with a random 8-character name. Any
                                                ' failure leaves appDataXMLDisk unset and falls
                                                ' through to the fresh build.
                                                If localFileSystemDriverType Then
                                                    appDataXMLDisk = provider.GetFile(appDataXMLFile)
                                                Else
                                                    appDataXMLDisk = Path.Combine(Utility.GetTempPath(), String.Format(HD2Objects.FtpAppDataTempFileNameFormat, SolneZa.SDK.Misc.Random.RandomString(8)))
                                                    provider.CopyFile(appDataXMLFile, appDataXMLDisk)
                                                End If
                                            Catch ex As Exception
                                                If Utility.IsDebugEnabled() Then LogManager.WriteError(ex)
                                            End Try

                                            If appDataXMLDisk IsNot Nothing AndAlso File.Exists(appDataXMLDisk) Then
                                                Try
                                                    ' If loading or reading the key fails, an empty
                                                    ' XmlField is passed on instead, so a corrupt cache
                                                    ' gives an empty start rather than an error.
                                                    appDataXML.LoadFromFile(appDataXMLDisk)

                                                    ' This just fetches the field to verify the data can be loaded
                                                    appDataXML.GetValue(HD2Objects.AppDataXmlFileDataKey)
                                                Catch
                                                    appDataXML = New XmlField()
                                                End Try

                                                database = FastDownload.CreateOrFillDbFromXml(downloadFastDownloadTxTFileName, appDataXML, appDataXMLDisk, appDataXMLFile, writeProvider, localFileSystemDriverType)
                                            Else
                                                '' Dont use cache
                                                database = FastDownload.CreateOrFillDbFromXml(downloadFastDownloadTxTFileName)
                                            End If

                                        End If

                                        ' All rows of the file table are read into a DataTable,
                                        ' which is kept in step with the database for the rest of
                                        ' this event.
                                        Dim files2 As DataTable = database.Execute(HD2Objects.FdlDownloadTable)
                                        ' The lookup uses the old remote name, because the row to
                                        ' carry over is the one recorded before the rename.
                                        Dim newFileRow As DataRow = FastDownload.CheckIfFileExistsInDB(database, files2, originalFileName, True)
                                        '' File info may be null if the server's database was restored... we'll fall back to creating a new entry as no database info was preserved and the files may no-longer be up-to-date anyways.
                                        Dim tempFileInfo As New FileInfo(_eventInfo.NewFileName)

                                        ' With no recorded row, a row is built from the file's
                                        ' current size and UTC write time, and oldMatch is
                                        ' cleared. The rename then becomes an upload when the new
                                        ' path matches, or does nothing when it does not.
                                        If newFileRow Is Nothing Then
                                            newFileRow = files2.NewRow()
                                            newFileRow(HD2Objects.FileColumnName) = originalFileName
                                            newFileRow(HD2Objects.SizeColumnName) = tempFileInfo.Length
                                            newFileRow(HD2Objects.ModificationDateColumnName) = tempFileInfo.LastWriteTimeUtc
                                            newFileRow(HD2Objects.CompressColumnName) = 0
                                            oldMatch = False
                                        Else
                                            ' An existing row is copied into a detached row and
                                            ' the original is removed from the DataTable and the
                                            ' database, so the copy can be added back once under
                                            ' the new name.
                                            Dim newRow2 As DataRow = files2.NewRow()
                                            newRow2(HD2Objects.FileColumnName) = newFileRow(HD2Objects.FileColumnName)
                                            newRow2(HD2Objects.CompressFileNameColumnName) = newFileRow(HD2Objects.CompressFileNameColumnName)
                                            newRow2(HD2Objects.SizeColumnName) = newFileRow(HD2Objects.SizeColumnName)
                                            newRow2(HD2Objects.ModificationDateColumnName) = newFileRow(HD2Objects.ModificationDateColumnName)
                                            newRow2(HD2Objects.CompressColumnName) = newFileRow(HD2Objects.CompressColumnName)

                                            '' Remove original entry
                                            Dim oldRow2 As DataRow = FastDownload.CheckIfFileExistsInDB(database, files2, CStr(newFileRow(HD2Objects.FileColumnName)), False)
                                            If oldRow2 IsNot Nothing Then files2.Rows.Remove(oldRow2)
                                            newFileRow = newRow2

                                            '' Cleanup DB. We should never allow a duplicate to be added since we remove the original one.
                                            database.ExecuteNonQuery(String.Format(FastDownload.DeleteFileQuery, database.PrepareSqlValue(originalFileName)))
                                        End If

                                        ' Both paths match, so the remote copy is only renamed,
                                        ' with ext appended to both names when compression is on;
                                        ' the file is not uploaded again.
                                        If newMatch And oldMatch Then
                                            If compress Is Nothing Then
                                                writeProvider.RenameFile(originalFileName, newFileName)
                                            Else
                                                writeProvider.RenameFile(originalFileName & ext, newFileName & ext)
                                            End If

                                            Try
                                                ' Removes remote directories left empty by the move.
                                                ' For "/fdl/maps/old.bsp" the directory is
                                                ' "/fdl/maps"; a name with no separator makes
                                                ' Substring throw, which this Try catches.
                                                writeProvider.DeleteEmptyDirectories(root, originalFileName.Substring(0, originalFileName.LastIndexOfAny(New Char() {"\"c, "/"c})))
                                            Catch ex As Exception
                                                If Utility.IsDebugEnabled() Then LogManager.WriteError(ex)
                                            End Try

                                            ' The carried-over row takes the new name, and its
                                            ' compressed name when compression is on, before it is
                                            ' added back to the table.
                                            newFileRow(HD2Objects.FileColumnName) = newFileName

                                            If compress IsNot Nothing Then
                                                newFileRow(HD2Objects.CompressFileNameColumnName) = newFileName & ext
                                                newFileRow(HD2Objects.CompressColumnName) = 1
                                            End If

                                            ' This branch keeps the stored usage total and file
                                            ' count as they are; only the upload and delete
                                            ' branches recompute them.
                                            files2.Rows.Add(newFileRow)

                                            ' Each file write deletes the record by name and then
                                            ' inserts it again, so the database holds one record
                                            ' per remote name. The date is formatted with the
                                            ' database's own quote characters and format.
                                            If compress Is Nothing Then
                                                database.ExecuteNonQuery(String.Format(FastDownload.DeleteFileQuery, database.PrepareSqlValue(CStr(newFileRow(HD2Objects.FileColumnName)))))
                                                database.ExecuteNonQuery(String.Format(FastDownload.InsertFileESQuery, database.PrepareSqlValue(CStr(newFileRow(HD2Objects.FileColumnName))), newFileRow(HD2Objects.SizeColumnName), database.DateTimeStartQuote, CDate(newFileRow(HD2Objects.ModificationDateColumnName)).ToString(database.DateTimeFormat), database.DateTimeEndQuote))
                                            Else
                                                database.ExecuteNonQuery(String.Format(FastDownload.DeleteFileQuery, database.PrepareSqlValue(CStr(newFileRow(HD2Objects.FileColumnName)))))
                                                database.ExecuteNonQuery(String.Format(FastDownload.InsertFileCompressedQuery, database.PrepareSqlValue(CStr(newFileRow(HD2Objects.FileColumnName))), database.PrepareSqlValue(CStr(newFileRow(HD2Objects.CompressFileNameColumnName))), newFileRow(HD2Objects.SizeColumnName), database.DateTimeStartQuote, CDate(newFileRow(HD2Objects.ModificationDateColumnName)).ToString(database.DateTimeFormat), database.DateTimeEndQuote))
                                            End If
                                        ElseIf Not oldMatch And newMatch Then
                                            ' Uncompressed upload: the renamed local file is
                                            ' written as-is under the new remote name.
                                            If compress Is Nothing Then
                                                If Not provider.Connected Then provider.Connect()
                                                writeProvider.WriteFile(_eventInfo.NewFileName, newFileName)
                                                newFileRow(HD2Objects.CompressColumnName) = 10
                                            Else
                                                newFileRow(HD2Objects.CompressFileNameColumnName) = newFileName & ext

                                                ' Compressed upload: the file is compressed into a
                                                ' temp file named by a new GUID plus ext, which is
                                                ' uploaded under the new name plus ext. The recorded
                                                ' size is the compressed size, and the temp file is
                                                ' then deleted.
                                                Dim tempFileName As String = Path.Combine(Utility.GetTempPath(), Guid.NewGuid().ToString() & ext)
                                                compress.Compress(Path.GetDirectoryName(_eventInfo.NewFileName), New String() {_eventInfo.NewFileName}, tempFileName)

                                                If Not provider.Connected Then provider.Connect()
                                                writeProvider.WriteFile(tempFileName, newFileName & ext)

                                                Dim info As New FileInfo(tempFileName)
                                                newFileRow(HD2Objects.SizeColumnName) = info.Length
                                                newFileRow(HD2Objects.CompressColumnName) = 1
                                                info.Delete()
                                            End If

                                            ' The name is set before the row is added, because the
                                            ' delete-and-insert below keys on it.
                                            newFileRow(HD2Objects.FileColumnName) = newFileName
                                            files2.Rows.Add(newFileRow)

                                            If compress Is Nothing Then
                                                database.ExecuteNonQuery(String.Format(FastDownload.DeleteFileQuery, database.PrepareSqlValue(CStr(newFileRow(HD2Objects.FileColumnName)))))
                                                database.ExecuteNonQuery(String.Format(FastDownload.InsertFileESQuery, database.PrepareSqlValue(CStr(newFileRow(HD2Objects.FileColumnName))), newFileRow(HD2Objects.SizeColumnName), database.DateTimeStartQuote, CDate(newFileRow(HD2Objects.ModificationDateColumnName)).ToString(database.DateTimeFormat), database.DateTimeEndQuote))
                                            Else
                                                database.ExecuteNonQuery(String.Format(FastDownload.DeleteFileQuery, database.PrepareSqlValue(CStr(newFileRow(HD2Objects.FileColumnName)))))
                                                database.ExecuteNonQuery(String.Format(FastDownload.InsertFileCompressedQuery, database.PrepareSqlValue(CStr(newFileRow(HD2Objects.FileColumnName))), database.PrepareSqlValue(CStr(newFileRow(HD2Objects.CompressFileNameColumnName))), newFileRow(HD2Objects.SizeColumnName), database.DateTimeStartQuote, CDate(newFileRow(HD2Objects.ModificationDateColumnName)).ToString(database.DateTimeFormat), database.DateTimeEndQuote))
                                            End If

                                            ' Usage is recomputed from the table after the change
                                            ' and stored as a database property; the service is
                                            ' then reloaded with Find before its usage and file
                                            ' count are set and saved.
                                            Dim fastDownloadSize = FastDownload.GetTotalUsage(database, files2, True)
                                            FastDownload.UpdateDbProperty(database, HD2Objects.FileSizeKey, CStr(fastDownloadSize))

                                            srv.Find()
                                            srv.FastDownloadUsage = fastDownloadSize
                                            srv.FastDownloadFileCount = files2.Rows.Count
                                            srv.SaveAppDataColumn()
                                        ElseIf oldMatch And Not newMatch Then
                                            ' Only the old path matches, so the file has left the
                                            ' synced set and its remote copy is deleted, under the
                                            ' compressed name when compression is on.
                                            If compress Is Nothing Then
                                                writeProvider.DeleteFile(originalFileName)
                                            Else
                                                writeProvider.DeleteFile(originalFileName & ext)
                                            End If

                                            Try
                                                ' Same empty-directory cleanup as the rename branch,
                                                ' for the old remote path.
                                                writeProvider.DeleteEmptyDirectories(root, originalFileName.Substring(0, originalFileName.LastIndexOfAny(New Char() {"\"c, "/"c})))
                                            Catch ex As Exception
                                                If Utility.IsDebugEnabled() Then LogManager.WriteError(ex)
                                            End Try

                                            ' The old row was already removed from the table
                                            ' above, so the recomputed usage and row count no
                                            ' longer include this file.
                                            Dim fastDownloadSize = FastDownload.GetTotalUsage(database, files2, True)
                                            FastDownload.UpdateDbProperty(database, HD2Objects.FileSizeKey, CStr(fastDownloadSize))

                                            srv.Find()
                                            srv.FastDownloadUsage = fastDownloadSize
                                            srv.FastDownloadFileCount = files2.Rows.Count
                                            srv.SaveAppDataColumn()
                                        End If
                                    Catch ex As Exception
                                        ' Errors inside the rename handling are logged only when
                                        ' debug is on; the Finally still disconnects the provider.
                                        If Utility.IsDebugEnabled() Then LogManager.WriteError(ex)
                                    Finally
                                        If provider IsNot Nothing AndAlso provider.Connected Then provider.Disconnect()
                                    End Try
                                Else
                                    Try
                                    ' Each file in a non-rename event is handled on its own, and
                                    ' one skipped file does not stop the rest of the loop.
                                    For Each [single] As String In _eventInfo.Filenames
                                        ' Files outside the relative root are ignored; the same
                                        ' prefix is cut off to form the remote-relative path.
                                        If [single].StartsWith(relativeRootDirectory, gameServer.FileSystemComparison) Then
                                            Dim absFileName As String = SolneZa.SDK.Misc.FileSystem.FixRelativeFilePath([single].Substring(relativeRootDirectory.Length), gameServer.OperatingSystem)
                                            Dim matchFile As Boolean = False

                                            ' Same include-then-exclude matching as in the rename
                                            ' branch, applied to a single path.
                                            If gameServer.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows OrElse Utility.GetMonoVersion().Major >= 3 Then
                                                matchFile = includeRegex.IsMatch(absFileName)

                                                If matchFile And Not String.IsNullOrEmpty(excludePatt) Then matchFile = Not excludeRegex.IsMatch(absFileName)
                                            Else
                                                matchFile = FastDownload.FileIsMatch(gameServer, objGame, files, [single], absFileName)

                                                If matchFile Then
                                                    matchFile = Not FastDownload.FileIsMatch(gameServer, objGame, excludeFiles, [single], absFileName)
                                                End If
                                            End If

                                            If matchFile Then
                                                ' Read up front because the quota check and the
                                                ' uploaded size both use the local file's length.
                                                Dim singleFileInfo As New FileInfo([single])

                                                ' The connection is opened lazily on the first
                                                ' matching file and kept for the following ones.
                                                If Not provider.Connected Then provider.Connect()

                                                Dim writeProvider As IFileProviderClientWriteExtension = CType(provider, IFileProviderClientWriteExtension)

                                                Dim localFileSystemDriverType As Boolean = TypeOf provider Is LocalFileSystem
                                                Dim root As String = CStr(New ScriptUtility(New ObjectList(New ObjectBase() {gameServer, objGame, usr, srv})).ProcessDynamicValues(objGame.CustomVariables, srv.Variables, CStr(provider.Attributes("DownloadRoot")), True))
                                                Dim newFileName As String = SolneZa.SDK.Misc.FileSystem.FixRelativeFilePath(root & absFileName, gameServer.OperatingSystem)

                                                Dim appDataXmlPath As String = Path.Combine(srv.RootDirectory, HD2Objects.FdlFileName)

                                                ' The database is reopened for every matching file,
                                                ' and the previous instance is disconnected first so
                                                ' only one is open at a time.
                                                If database IsNot Nothing Then
                                                    database.Disconnect()
                                                    database = Nothing
                                                End If

                                                '' First check the INI cache
                                                If File.Exists(appDataXmlPath) Then
                                                    database = FastDownload.CreateOrFillDbFromXml(appDataXmlPath)
                                                Else
                                                    Dim appDataXML As New XmlField()
                                                    Dim appDataXMLFile As String = root & HD2Objects.AppDataXmlFileName
                                                    Dim appDataXMLDisk As String = Nothing

                                                    Try
                                                        If localFileSystemDriverType Then
                                                            appDataXMLDisk = provider.GetFile(appDataXMLFile)
                                                        Else
                                                            appDataXMLDisk = Path.Combine(Utility.GetTempPath(), String.Format(HD2Objects.FtpAppDataTempFileNameFormat, SolneZa.SDK.Misc.Random.RandomString(8)))
                                                            provider.CopyFile(appDataXMLFile, appDataXMLDisk)
                                                        End If
                                                    Catch ex As Exception
                                                        If Utility.IsDebugEnabled() Then LogManager.WriteError(ex)
                                                    End Try

                                                    If appDataXMLDisk IsNot Nothing AndAlso File.Exists(appDataXMLDisk) Then
                                                        Try
                                                            appDataXML.LoadFromFile(appDataXMLDisk)

                                                            ' This just fetches the field to verify the data can be loaded
                                                            appDataXML.GetValue(HD2Objects.AppDataXmlFileDataKey)
                                                        Catch
                                                            appDataXML = New XmlField()
                                                        End Try

                                                        database = FastDownload.CreateOrFillDbFromXml(appDataXmlPath, appDataXML, appDataXMLDisk, appDataXMLFile, writeProvider, localFileSystemDriverType)
                                                    Else
                                                        '' Dont use cache
                                                        database = FastDownload.CreateOrFillDbFromXml(appDataXmlPath)
                                                    End If
                                                End If

                                                Dim files2 As DataTable = database.Execute(HD2Objects.FdlDownloadTable)
                                                ' For non-rename actions the row is looked up by the
                                                ' target remote name of this file.
                                                Dim newFileRow As DataRow = FastDownload.CheckIfFileExistsInDB(database, files2, newFileName, True)

                                                ' A placeholder row with an empty name, size 0,
                                                ' compress 0 and a 1900-01-01 date; the Created case
                                                ' fills in the name and date. The size of 0 sends
                                                ' the quota check to the plain-sum branch.
                                                If newFileRow Is Nothing Then
                                                    newFileRow = files2.NewRow()
                                                    newFileRow(HD2Objects.FileColumnName) = String.Empty
                                                    newFileRow(HD2Objects.SizeColumnName) = 0
                                                    newFileRow(HD2Objects.CompressColumnName) = 0
                                                    newFileRow(HD2Objects.ModificationDateColumnName) = #01/01/1900#
                                                Else
                                                    ' As in the rename branch, a found row is copied,
                                                    ' and the original is removed from the table and the
                                                    ' database, before the action below runs.
                                                    Dim newRow2 As DataRow = files2.NewRow()

                                                    newRow2(HD2Objects.FileColumnName) = newFileRow(HD2Objects.FileColumnName)
                                                    newRow2(HD2Objects.CompressFileNameColumnName) = newFileRow(HD2Objects.CompressFileNameColumnName)
                                                    newRow2(HD2Objects.SizeColumnName) = newFileRow(HD2Objects.SizeColumnName)
                                                    newRow2(HD2Objects.ModificationDateColumnName) = newFileRow(HD2Objects.ModificationDateColumnName)
                                                    newRow2(HD2Objects.CompressColumnName) = newFileRow(HD2Objects.CompressColumnName)

                                                    '' Remove original entry
                                                    Dim oldRow2 As DataRow = FastDownload.CheckIfFileExistsInDB(database, files2, CStr(newFileRow(HD2Objects.FileColumnName)), False)
                                                    If oldRow2 IsNot Nothing Then files2.Rows.Remove(oldRow2)
                                                    newFileRow = newRow2

                                                    '' Cleanup DB. We should never allow a duplicate to be added since we remove the original one.
                                                    database.ExecuteNonQuery(String.Format(FastDownload.DeleteFileQuery, database.PrepareSqlValue(CStr(newFileRow(HD2Objects.FileColumnName)))))
                                                End If

                                                'If the action is writing a file then check the disk quota (max size) if set, if it is not set to 0 (unlimited)
                                                If _eventInfo.Action = FileAction.Created And objGame.FastDownload.DiskQuotaMB > 0 Then
                                                    ' The quota is checked only for Created events when
                                                    ' DiskQuotaMB is above 0. Continue For skips just
                                                    ' this file, and the 1024L factors keep the byte
                                                    ' arithmetic in Long.
                                                    Dim fastDownloadSize As Long = FastDownload.GetTotalUsage(database, files2, True)

                                                    'If the current FastDownload usage is over the max (quota) then we'll skip the file
                                                    If fastDownloadSize > objGame.FastDownload.DiskQuotaMB * 1024L * 1024L Then Continue For

                                                    'Otherwise if the file will cause the FastDownload usage to be over the quote then skip it as well
                                                    If CLng(newFileRow(HD2Objects.SizeColumnName)) > 0 Then
                                                        ' A file replacing a recorded one counts only the
                                                        ' size difference. With a 50 MB quota of 52,428,800
                                                        ' bytes, usage 52,000,000, an old size of 1,000,000
                                                        ' and a new file of 1,200,000, the total is
                                                        ' 52,200,000 and the file is kept.
                                                        If fastDownloadSize - CLng(newFileRow(HD2Objects.SizeColumnName)) + singleFileInfo.Length > objGame.FastDownload.DiskQuotaMB * 1024L * 1024L Then Continue For
                                                    Else
                                                        If fastDownloadSize + singleFileInfo.Length > objGame.FastDownload.DiskQuotaMB * 1024L * 1024L Then Continue For
                                                    End If
                                                End If

                                                ' Actions other than Created and Deleted match no
                                                ' case; by this point a recorded row has already
                                                ' been removed from the table and the database
                                                ' above.
                                                Select Case _eventInfo.Action
                                                    Case FileAction.Created

                                                        ' Plain uploads record the local file's size;
                                                        ' compressed uploads record the size of the
                                                        ' compressed temp file.
                                                        If compress Is Nothing Then
                                                            'Lazy/persistent connection is used for copying or compressing as they may use a longer connection so we need to reconnect after compressing
                                                            If Not provider.Connected Then provider.Connect()
                                                            writeProvider.WriteFile([single], newFileName)
                                                            newFileRow(HD2Objects.SizeColumnName) = singleFileInfo.Length
                                                        Else
                                                            ' The compressed temp file has a unique GUID name,
                                                            ' so concurrent workers do not collide, and it is
                                                            ' deleted once its size has been read.
                                                            Dim tempFileName As String = Path.Combine(Utility.GetTempPath(), Guid.NewGuid().ToString() & ext)
                                                            compress.Compress(singleFileInfo.Directory.FullName, New String() {singleFileInfo.FullName}, tempFileName)

                                                            'Lazy/persistent connection is used for copying or compressing as they may use a longer connection so we need to reconnect after compressing
                                                            If Not provider.Connected Then provider.Connect()
                                                            writeProvider.WriteFile(tempFileName, newFileName & ext)

                                                            Dim info As New FileInfo(tempFileName)
                                                            newFileRow(HD2Objects.CompressFileNameColumnName) = newFileName & ext
                                                            newFileRow(HD2Objects.SizeColumnName) = info.Length
                                                            newFileRow(HD2Objects.CompressColumnName) = 1
                                                            info.Delete()
                                                        End If

                                                        ' These are written after the upload, so a failed
                                                        ' upload leaves the row unadded and the exception
                                                        ' ends the whole event.
                                                        newFileRow(HD2Objects.FileColumnName) = newFileName
                                                        newFileRow(HD2Objects.ModificationDateColumnName) = singleFileInfo.LastWriteTimeUtc

                                                        files2.Rows.Add(newFileRow)

                                                        If compress Is Nothing Then
                                                            database.ExecuteNonQuery(String.Format(FastDownload.DeleteFileQuery, database.PrepareSqlValue(CStr(newFileRow(HD2Objects.FileColumnName)))))
                                                            database.ExecuteNonQuery(String.Format(FastDownload.InsertFileESQuery, database.PrepareSqlValue(CStr(newFileRow(HD2Objects.FileColumnName))), newFileRow(HD2Objects.SizeColumnName), database.DateTimeStartQuote, CDate(newFileRow(HD2Objects.ModificationDateColumnName)).ToString(database.DateTimeFormat), database.DateTimeEndQuote))
                                                        Else
                                                            database.ExecuteNonQuery(String.Format(FastDownload.DeleteFileQuery, database.PrepareSqlValue(CStr(newFileRow(HD2Objects.FileColumnName)))))
                                                            database.ExecuteNonQuery(String.Format(FastDownload.InsertFileCompressedQuery, database.PrepareSqlValue(CStr(newFileRow(HD2Objects.FileColumnName))), database.PrepareSqlValue(CStr(newFileRow(HD2Objects.CompressFileNameColumnName))), newFileRow(HD2Objects.SizeColumnName), database.DateTimeStartQuote, CDate(newFileRow(HD2Objects.ModificationDateColumnName)).ToString(database.DateTimeFormat), database.DateTimeEndQuote))
                                                        End If

                                                        ' Recomputed after the insert so the new file
                                                        ' counts, then saved both as a database property and
                                                        ' on the reloaded service.
                                                        Dim fastDownloadSize As Long = FastDownload.GetTotalUsage(database, files2, True)
                                                        FastDownload.UpdateDbProperty(database, HD2Objects.FileSizeKey, CStr(fastDownloadSize))

                                                        srv.Find()
                                                        srv.FastDownloadUsage = fastDownloadSize
                                                        srv.FastDownloadFileCount = files2.Rows.Count
                                                        srv.SaveAppDataColumn()
                                                    ' Each remote delete sits in its own Try, so a
                                                    ' missing remote file does not stop the
                                                    ' compressed-name delete, the directory cleanup or
                                                    ' the usage update.
                                                    Case FileAction.Deleted
                                                        Try
                                                            writeProvider.DeleteFile(newFileName)
                                                        Catch ex As Exception
                                                            If Utility.IsDebugEnabled() Then LogManager.WriteError(ex)
                                                        End Try

                                                        ' When compression is on, both the plain name and
                                                        ' the name with ext are deleted.
                                                        If compress IsNot Nothing Then
                                                            Try
                                                                writeProvider.DeleteFile(newFileName & ext)
                                                            Catch ex As Exception
                                                                If Utility.IsDebugEnabled() Then LogManager.WriteError(ex)
                                                            End Try
                                                        End If

                                                        Try
                                                            ' Removes the parent directory of the deleted remote
                                                            ' file, and any emptied directories up to the root,
                                                            ' when nothing is left in them.
                                                            writeProvider.DeleteEmptyDirectories(root, newFileName.Substring(0, newFileName.LastIndexOfAny(New Char() {"\"c, "/"c})))
                                                        Catch ex As Exception
                                                            If Utility.IsDebugEnabled() Then LogManager.WriteError(ex)
                                                        End Try

                                                        ' The deleted file's row was removed from the table
                                                        ' earlier, so this total no longer includes it.
                                                        Dim fastDownloadSize As Long = FastDownload.GetTotalUsage(database, files2, True)
                                                        FastDownload.UpdateDbProperty(database, HD2Objects.FileSizeKey, CStr(fastDownloadSize))

                                                        Dim fdltxtPath As String = Path.Combine(Utility.GetTempPath(), String.Format(HD2Objects.FtpAppDataTempFileNameFormat, SolneZa.SDK.Misc.Random.RandomString(8)))

                                                        srv.Find()
                                                        srv.FastDownloadUsage = fastDownloadSize
                                                        srv.FastDownloadFileCount = files2.Rows.Count
                                                        srv.SaveAppDataColumn()
                                                End Select
                                            End If
                                        End If
                                    Next
                                    Finally
                                        ' The provider is disconnected once, after the whole loop,
                                        ' whether the loop finishes or throws.
                                        If provider IsNot Nothing AndAlso provider.Connected Then provider.Disconnect()
                                    End Try
                                End If
                            End If
                        End If
                    End If
                Catch ex As Exception
                    ' Catches everything that escapes the branches above, so no exception leaves
                    ' this thread-pool callback.
                    LogManager.WriteError(ex)
                Finally
                    ' Cleanup runs in a Try with an empty Catch, so a failing disconnect cannot
                    ' block the release of the service id.
                    Try
                        If database IsNot Nothing Then
                            database.Disconnect()
                            database = Nothing
                        End If

                        SyncLock _pendingServices
                            ' Releasing the id lets a worker waiting in WaitForService for the
                            ' same service go ahead.
                            If serviceId > 0 Then _pendingServices.Remove(serviceId)
                        End SyncLock
                    Catch
                    End Try
                End Try
            End Sub
        End Class

#End Region

        ''' <summary>
        ''' Every command needs the sender to be a Server; any other type makes the cast throw,
        ''' which returns SafeError. An unknown command, and also FileAction, falls through to the
        ''' NotImplemented return at the end.
        ''' </summary>
        Public Overrides Function ProcessCommand(sender As Object, args As IntegrationEventArgs) As CommandResponse
            Try
                Dim targetServer As SolneZa.SDK.Objects.Server = CType(sender, SolneZa.SDK.Objects.Server)
                Dim command As String = args.Command

                Select Case command
                    ' PauseServer and UnPauseServer finish all service changes before OK is
                    ' returned.
                    Case "PauseServer"
                        PauseServer(targetServer, args.Connection)
                        Return New CommandResponse(ModuleId, ReturnStatus.OK)

                    Case "UnPauseServer"
                        UnPauseServer(targetServer, args.Connection)
                        Return New CommandResponse(ModuleId, ReturnStatus.OK)

                    Case "FileAction"
                        ' Only the id is passed to the worker, which looks the server up again
                        ' from the cache when it runs.
                        Dim serverId As Integer = targetServer.ServerId

                        ' (1) Transfer file
                        ' (2) Perform file operation on target provider

                        ' Fire and forget
                        ' NOTE! Do not throw any unhandled exception here, otherwise the entire server process will terminate.
                        Dim fileActionThread As New FastDownloadProcessFileActionThread(serverId, CType(args.Arguments(0), FileEventInfo))
                        ' Queueing returns at once, so file syncing continues after this method
                        ' has returned.
                        Threading.ThreadPool.QueueUserWorkItem(AddressOf fileActionThread.ProcessFileAction)

                    Case "DeleteServer"
                        ' Delete the server
                        DeleteServer(targetServer, args.Connection)
                        Return New CommandResponse(ModuleId, ReturnStatus.OK)

                    Case "GetUserServices"
                        ' GetUserServices returns the array built by GetServices together with OK.
                        Return New CommandResponse(ModuleId, GetServices(targetServer), ReturnStatus.OK)

                    Case "IsDBNameInUse"
                        ' The connection is created here only when the caller gave none.
                        If args.Connection Is Nothing Then args.Connection = DatabaseManager.CreateDatabaseManager(True)

                        ' Arguments(0) is the username; Arguments(1) is either a List(Of Integer)
                        ' of provider ids or a single value that converts to Integer.
                        Dim username As String = CStr(args.Arguments(0))
                        Dim providerIds As List(Of Integer)

                        If args.Arguments(1).GetType() Is GetType(List(Of Integer)) Then
                            ' A list has its zero and negative ids removed, while a single value
                            ' is kept as given.
                            providerIds = New List(Of Integer)(CType(args.Arguments(1), List(Of Integer)).Where(Function(id) id > 0))
                        Else
                            providerIds = New List(Of Integer)(New Integer() {CInt(args.Arguments(1))})
                        End If

                        ' A list such as {0} filters down to nothing and sums to 0, so the answer
                        ' is False without a query; {0, 7} keeps 7 and goes on to the query.
                        If providerIds.Sum() = 0 Then Return New CommandResponse(ModuleId, ReturnStatus.ReturnFalse)

                        Dim serverIDs As List(Of Integer)
                        Dim queryClause As New WhereList
                        queryClause.Add("UserName", ColumnOperator.Equal, username)
                        queryClause.Add("cancelled", ColumnOperator.Different, "1")

                        ' A virtual server is resolved to its real server id, and that id plus the
                        ' ids of all enabled virtual servers under it form the server set
                        ' searched.
                        Dim serverId = CInt(IIf(targetServer.IsVirtual, targetServer.RealServerId, targetServer.ServerId))

                        Dim enabledVirts = SolneZa.SDK.Objects.Server.GetEnabledVirtualServers(serverId)
                        serverIDs = New List(Of Integer)
                        serverIDs.Add(serverId)
                        For Each child As SolneZa.SDK.Objects.Server In enabledVirts
                            serverIDs.Add(child.ServerId)
                        Next
                        ' Restricts the search to the user's accounts that are not cancelled and
                        ' that sit on one of those servers.
                        queryClause.Add("ServerID", ColumnOperator.[In], serverIDs.ToArray())

                        Dim whereClause As New WhereGroup
                        whereClause.Operator = WhereOperator.And
                        ' The provider columns are ORed, so an account matches if any one of them
                        ' holds one of the given ids.
                        Dim qClause As New WhereList
                        qClause.Operator = WhereOperator.Or
                        qClause.Add("uploadgatewayid", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("uploadproviderid", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("ftpproviderid", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("webproviderid", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("gatewayid", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("nodeid", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("switchprovider1", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("switchprovider2", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("switchprovider3", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("switchprovider4", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("switchprovider", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("fpprimaryproviderid", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("fpsecondaryproviderid", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("loginproviderid", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("dnsprovider", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("nsproviderid", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("controlpanelgatewayid", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("querygatewayid", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("dnsproviderid", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("mapdownloadproviderid", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("spawnproviderid", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("workshopproviderid", ColumnOperator.[In], providerIds.ToArray())
                        qClause.Add("backupproviderid", ColumnOperator.[In], providerIds.ToArray())
                        ' Both lists go into one AND group: the user and server conditions must
                        ' hold, and at least one provider column must match.
                        whereClause.Add(queryClause)
                        whereClause.Add(qClause)

                        Dim colOps As New ColumnList
                        colOps.Add("Count(*)", SqlFunction.Count)

                        ' A single Count(*) is selected from cc_accounts together with
                        ' cc_serviceaccounts under that WHERE group.
                        Dim dt As DataTable = args.Connection.TableSelect(colOps, New TableList("cc_accounts") From {{"cc_serviceaccounts"}}, New WhereGroups(whereClause))
                        ' A positive count in the first row means at least one such account
                        ' exists, giving ReturnTrue; no rows or a count of 0 gives ReturnFalse.
                        Return New CommandResponse(ModuleId, CType(IIf(dt.Rows.Count > 0 AndAlso CInt(dt.Rows(0)(0)) > 0, ReturnStatus.ReturnTrue, ReturnStatus.ReturnFalse), ReturnStatus))
                End Select
            Catch ex As Exception
                ' Any failure during dispatch is logged and returned as SafeError with the
                ' exception attached, instead of being thrown to the caller.
                LogManager.WriteError(ex)
                Return New CommandResponse(ModuleId, ReturnStatus.SafeError) With {.Exception = ex}
            End Try

            Return New CommandResponse(ModuleId, ReturnStatus.NotImplemented)
        End Function

    End Class
End Namespace
