' Mirrors selected files from a game service's directory to a fast download file provider,
' uploading new or changed files (optionally compressed) and deleting remote copies of files that
' vanished locally. A local SQLite index next to the service tracks each uploaded file's name,
' stored size, modification date and compression state. On a service's first run it is seeded from
' an XML index fetched from the provider. StartSync drives the whole run and reports progress
' through MessageNotification, which also feeds LastMessage. The shared helpers read and write
' that index and the Properties table, which holds the running TotalSize.
Imports System.IO
Imports System.Text.RegularExpressions
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc

Public Class FastDownload
    ''' <summary>
    ''' Shared by every instance, so only one sync at a time fetches and converts the remote index
    ''' when a service has no local SQLite index yet.
    ''' </summary>
    Private Shared syncObj As New Object
    ''' <summary>
    ''' Shared lock taken only by UpdateDbProperty, so its update-then-insert pair runs as one step
    ''' across all instances and two callers can't both insert the same key.
    ''' </summary>
    Private Shared syncObjQueue As New Object
    ''' <summary>
    ''' Statements on the Files table of the index, filled with String.Format from values already
    ''' passed through PrepareSqlValue (name; name, size, date quotes; name, compressed name, size,
    ''' date quotes), as StartSync writes them.
    ''' </summary>
    Friend Const DeleteFileQuery As String = "DELETE FROM Files WHERE FileName={0}"
    Friend Const InsertFileESQuery As String = "INSERT INTO Files (FileName, FileSize, DateModified) VALUES ({0}, {1}, {2}{3}{4})"
    Friend Const InsertFileCompressedQuery As String = "INSERT INTO Files (FileName, FileCompressName, FileSize, DateModified) VALUES ({0},{1}, {2}, {3}{4}{5})"
    ''' <summary>
    ''' Full local paths of the files that passed the filters in the current StartSync; a new list
    ''' is made at the start of every run.
    ''' </summary>
    Private _currentFiles As System.Collections.Generic.List(Of String)
    Private _service As Service
    Private _server As Objects.Server
    Private _game As Game
    ''' <summary>
    ''' Cleared when StartSync begins and set in its Finally block, so it means the last run has
    ''' ended, whether it finished, left early because fast download is disabled, or failed.
    ''' </summary>
    Private _syncStarted As Boolean = False
    ''' <summary>
    ''' Used by Dequote to strip bracketed tags from paths before they are sent to the provider.
    ''' </summary>
    Private _removeTagRegEx As Regex

    Public ReadOnly Property LastMessage As String
        Get
            Return _lastMessage
        End Get
    End Property
    Private _lastMessage As String = String.Empty


    ''' <summary>
    ''' False before the first run and while StartSync is running; true once StartSync has left by
    ''' any path.
    ''' </summary>
    Public ReadOnly Property Completed As Boolean
        Get
            Return _syncStarted
        End Get
    End Property

    ''' <summary>
    ''' Only gates the "saved new" and "saved modified" messages; deleted-file, quota, compression
    ''' and summary messages are raised either way.
    ''' </summary>
    Public Property NotifyEachFile As Boolean
        Get
            Return _notifyEachFile
        End Get
        Set(value As Boolean)
            _notifyEachFile = value
        End Set
    End Property
    Private _notifyEachFile As Boolean = True


    ''' <summary>
    ''' The handler is attached here so LastMessage tracks every message this instance raises, even
    ''' when nothing outside subscribes to the event.
    ''' </summary>
    Public Sub New(service As Service)
        _service = service
        _server = Objects.Server.GetServerFromCache(service.ServerId)
        _game = New Game(service.GameId)
        ' Matches a bracketed run with any spaces around it, so "sound/a [v2].wav" becomes
        ' "sound/a.wav" once Dequote removes the match.
        _removeTagRegEx = New Regex(" *\[[^\]]*\] *")
        AddHandler MessageNotification, AddressOf MessageChanged
    End Sub

    ''' <summary>
    ''' Looks up one file row by exact FileName, either in the SQLite Files table or by scanning the
    ''' given in-memory table, and returns Nothing when there is none.
    ''' </summary>
    Friend Shared Function CheckIfFileExistsInDB(db As IDatabaseProvider, fileTable As DataTable, filename As String, useSQL As Boolean) As DataRow
        If useSQL Then
            Dim dbFileQuery As DataTable = db.Execute($"SELECT * from Files WHERE FileName={db.PrepareSqlValue(filename)}")

            If dbFileQuery.Rows.Count = 0 Then
                Return Nothing
            Else
                Dim dbFileRow = fileTable.NewRow

                ' Only the columns of fileTable are copied, and each must exist in the query
                ' result; the row comes from NewRow and is never added, so edits to it do not
                ' reach fileTable.
                For Each column As DataColumn In fileTable.Columns
                    dbFileRow(column.ColumnName) = dbFileQuery.Rows(0)(column.ColumnName)
                Next

                Return dbFileRow
            End If
        Else
            ' Unlike the SQL path, this returns the table's own row, so a caller that edits it
            ' changes fileTable directly; the comparison is exact and case-sensitive and the first
            ' match wins.
            For Each dbFileRow As DataRow In fileTable.Rows
                If CStr(dbFileRow("FileName")) = filename Then
                    Return dbFileRow
                End If
            Next
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Sums FileSize over all file rows, from SQLite or from the in-memory table, giving 0 when
    ''' there are no rows.
    ''' </summary>
    Friend Shared Function GetTotalUsage(db As IDatabaseProvider, fileTable As DataTable, useSQL As Boolean) As Long
        If useSQL Then
            Dim dbFileQuery As DataTable = db.Execute("SELECT SUM(FileSize) FROM Files")

            If dbFileQuery.Rows.Count = 0 Then
                Return 0
            ElseIf IsDBNull(dbFileQuery.Rows(0)(0)) Then
                Return 0
            Else
                Return CLng(dbFileQuery.Rows(0)(0))
            End If
        Else
            ' DataTable.Compute over zero rows returns DBNull, which CLng can't convert, so an
            ' empty table is answered before calling it.
            If fileTable.Rows.Count = 0 Then
                Return 0
            Else
                Return CLng(fileTable.Compute("SUM(FileSize)", String.Empty))
            End If
        End If
    End Function

    ''' <summary>
    ''' Upsert on Properties: the UPDATE's affected-row count tells whether the key exists, and only
    ''' a count of 0 leads to the INSERT.
    ''' </summary>
    Friend Shared Sub UpdateDbProperty(db As IDatabaseProvider, key As String, value As String)
        SyncLock syncObjQueue
            If db.ExecuteNonQuery($"UPDATE Properties SET PropertyValue={db.PrepareSqlValue(value)} WHERE PropertyName={db.PrepareSqlValue(key)}") = 0 Then
                db.ExecuteNonQuery($"INSERT INTO Properties (PropertyName, PropertyValue) VALUES ({db.PrepareSqlValue(key)},{db.PrepareSqlValue(value)})")
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Reads the first row for the key from Properties and returns defaultValue when the key is
    ''' absent.
    ''' </summary>
    Friend Shared Function GetDbProperty(db As IDatabaseProvider, key As String, defaultValue As String) As String
        Dim dbQuery As DataTable = db.Execute($"SELECT * FROM Properties WHERE PropertyName={db.PrepareSqlValue(key)}")
        If dbQuery.Rows.Count = 0 Then
            Return defaultValue
        End If
        Return CStr(dbQuery.Rows(0).Item("PropertyValue"))
    End Function

    ''' <summary>
    ''' Opens or creates the local index without any XML, so no migration or file deletion happens,
    ''' but tables are still created and the final cleanup still runs.
    ''' </summary>
    Friend Shared Function CreateOrFillDbFromXml(currentDbFilename As String) As IDatabaseProvider
        Return CreateOrFillDbFromXml(currentDbFilename, Nothing, Nothing, Nothing, Nothing, False)
    End Function

    ''' <summary>
    ''' Opens the SQLite file, creates whichever of the Files and Properties tables is missing,
    ''' optionally migrates an XML file list into Files and sets TotalSize, then deletes the XML
    ''' copies. The connection is returned still open and the caller disconnects it.
    ''' </summary>
    Friend Shared Function CreateOrFillDbFromXml(currentDbFilename As String, xDBFile As XmlField, currentDownloadedDBFilename As String, downloadedDbFilename As String, provider As SolneZa.SDK.FileProviders.IFileProviderClientWriteExtension, skipDeletionOfDownloadedDb As Boolean) As IDatabaseProvider
        Dim db As IDatabaseProvider = DatabaseManager.CreateCustomSqliteConnection(currentDbFilename, False)
        ' Connect must come before db.Tables is read below.
        db.Connect()

        Dim filesExists As Boolean = False
        Dim propertiesExists As Boolean = False
        ' Each row of db.Tables carries a table name in its first column; creating only missing
        ' tables lets an existing index keep its data.
        For Each row As DataRow In db.Tables.Rows
            If CStr(row.Item(0)) = "Files" Then
                filesExists = True
            ElseIf CStr(row.Item(0)) = "Properties" Then
                propertiesExists = True
            End If
        Next

        If Not filesExists Then
            ' FileName is indexed because every lookup, delete and update keys on it; Compressed
            ' defaults to 0 for rows inserted without it.
            db.ExecuteNonQuery("CREATE TABLE Files (FileName Text, FileCompressName Text, FileSize Int64, DateModified Text, Compressed Integer DEFAULT 0)")
            db.ExecuteNonQuery($"CREATE INDEX Files_FileName on Files (FileName)")
        End If
        If Not propertiesExists Then
            db.ExecuteNonQuery("CREATE TABLE Properties (PropertyName Text, PropertyValue Text)")
        End If

        ' With no XML object, migration, the TotalSize write and both deletions are skipped.
        If xDBFile IsNot Nothing Then
            Dim initialFiles As New List(Of SolneZa.SDK.Web.References.FileSystem.FileInfo)
            ' A missing or empty Files value leaves the list empty, yet TotalSize is still written
            ' and the downloaded copies are still deleted.
            Dim fileData As String = CStr(xDBFile.GetValue("Files"))
            If Not String.IsNullOrEmpty(fileData) Then
                initialFiles = DirectCast(SolneZa.SDK.Misc.ObjectXml.XmlToObject(fileData, GetType(List(Of SolneZa.SDK.Web.References.FileSystem.FileInfo))), List(Of SolneZa.SDK.Web.References.FileSystem.FileInfo))
            End If

            ' Migrate files into the SQLite database
            For i As Integer = initialFiles.Count - 1 To 0 Step -1
                Dim initialFile As SolneZa.SDK.Web.References.FileSystem.FileInfo = initialFiles(i)
                ' Delete-then-insert keeps one row per FileName; since the loop runs from the last
                ' entry to the first, the earliest of several entries with the same FullName is
                ' written last and wins.
                db.ExecuteNonQuery($"DELETE FROM Files WHERE FileName={db.PrepareSqlValue(initialFile.FullName)}")
                ' Migrated rows leave FileCompressName NULL and Compressed at its default of 0.
                db.ExecuteNonQuery($"INSERT INTO Files (FileName, FileSize, DateModified) VALUES ({db.PrepareSqlValue(initialFile.FullName)}, {initialFile.Length}, {db.DateTimeStartQuote}{initialFile.LastWriteTimeUtc.ToString(db.DateTimeFormat)}{db.DateTimeEndQuote})")
            Next

            ' Save meta information in the database
            If xDBFile.HasValue("TotalSize") Then
                ' TotalSize is taken from the XML as it stands, not recomputed from the rows just
                ' inserted.
                UpdateDbProperty(db, "TotalSize", CStr(xDBFile("TotalSize")))
            Else
                UpdateDbProperty(db, "TotalSize", "0")
            End If

            ' Delete XML database
            File.Delete(currentDownloadedDBFilename)

            ' StartSync passes isLocalProvider as the skip flag, so the remote index is removed
            ' only for non-local providers; a failed delete is ignored.
            If Not skipDeletionOfDownloadedDb Then
                Try
                    provider.DeleteFile(downloadedDbFilename)
                Catch
                End Try
            End If
        End If

        ' Rows are read first, then one DELETE runs per row, removing every row whose FileName
        ' equals that row's second column, which under the schema created above is
        ' FileCompressName.
        Dim tables As DataTable = db.Execute("SELECT * FROM Files")
        For Each row As DataRow In tables.Rows
            db.ExecuteNonQuery($"DELETE FROM Files WHERE FileName={db.PrepareSqlValue(Convert.ToString(row(1)))}")
        Next

        Return db
    End Function

    ''' <summary>
    ''' Runs one full sync: checks that fast download is enabled on server, provider and game,
    ''' collects matching local files, opens the index, removes remote files whose local source is
    ''' gone, uploads new or changed files within the disk quota, then stores usage on the service
    ''' and reports totals.
    ''' </summary>
    Public Sub StartSync()
        ' Only tags the start and end debug lines so the two can be paired in the log.
        Dim syncId As String = SolneZa.SDK.Misc.Random.RandomNumber(5)
        If SolneZa.SDK.Utility.IsDebugEnabled Then SolneZa.SDK.LogManager.WriteDebug("FastDownload Lookup Started ({0}): {1}", syncId, _service.ConnectionInfo)

        Dim compression As SolneZa.SDK.Misc.CompressionTools = Nothing
        Dim compressFileExtension As String = Nothing
        ' A Nothing compression object is the "compression off" flag tested throughout;
        ' ThrowException makes compression failures reach the catch blocks.
        If _game.FastDownload.CompressFiles Then
            compression = New CompressionTools
            compression.ThrowException = True
            compressFileExtension = "." & _game.FastDownload.CompressFormat
        End If

        Dim fastDownloadProviderClient As SolneZa.SDK.FileProviders.IFileProviderClient = Nothing
        Dim sqlite As IDatabaseProvider = Nothing
        Try
            Dim watch = Stopwatch.StartNew()
            ' The run's state is reset here, so Completed turns false and _currentFiles is rebuilt
            ' from scratch.
            _syncStarted = False
            _currentFiles = New List(Of String)

            ' Check if fast download is enabled on the server
            If Not _server.EnableFastDownload Then
                SolneZa.SDK.LogManager.WriteDebug(Resources.FastDownload.Message_FastDownloadDisabledServerFormat(_server.Name))
                RaiseEvent MessageNotification(Resources.FastDownload.Message_FastDownloadDisabledServerFormat(_server.Name))
                Exit Sub
            End If

            ' Check if fast download provider is enabled
            fastDownloadProviderClient = _server.GetFastDownloadProviderClient
            ' The provider attribute must convert with CBool; a value that can't is thrown and
            ' reported by the outer catch.
            If Not CBool(fastDownloadProviderClient.Attributes("EnableFastDownload")) Then
                SolneZa.SDK.LogManager.WriteDebug(Resources.FastDownload.Message_FastDownloadDisabledProvider)
                RaiseEvent MessageNotification(Resources.FastDownload.Message_FastDownloadDisabledProvider)
                Exit Sub
            End If

            ' Check if fast downlaod is enabled on the game
            If Not _game.FastDownload.EnableFastDownload Then
                SolneZa.SDK.LogManager.WriteDebug(Resources.FastDownload.Message_FastDownloadDisabledGameFormat(_game.Name))
                RaiseEvent MessageNotification(Resources.FastDownload.Message_FastDownloadDisabledGameFormat(_game.Name))
                Exit Sub
            End If

            ' Calculate the fast download service root directory
            Dim serverDirectory As String
            ' An empty RelativeRootDirectory makes the service root itself the fast download root;
            ' otherwise the relative part is normalised for the server OS and joined to it.
            If String.IsNullOrEmpty(_game.FastDownload.RelativeRootDirectory) Then
                serverDirectory = _service.RootDirectory
            Else
                serverDirectory = FileSystem.FixAbsolutePath(
                    Path.Combine(_service.RootDirectory, FileSystem.FixRelativePath(_game.FastDownload.RelativeRootDirectory, _server.OperatingSystem)),
                    _server.OperatingSystem)
            End If

            Dim serverDirectoryInfo As New DirectoryInfo(serverDirectory)
            ' Matching ignores case only when the game's OS is Windows; otherwise the Singleline
            ' option is used, which keeps matching case-sensitive.
            Dim matchOptions = RegexOptions.IgnoreCase
            If _game.OperatingSystem <> SolneZa.SDK.Objects.OperatingSystem.Windows Then
                matchOptions = RegexOptions.Singleline
            End If

            Dim currentOsSeparator As String = FileSystem.GetOperatingSystemDirectorySeparator(SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem())
            Dim invalidSeparator As String
            ' The host's own OS decides which separator gets replaced in the filter lists with the
            ' separator FileSystem gives for the host.
            If SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Linux Then
                invalidSeparator = "/"
            Else
                invalidSeparator = "\"
            End If

            ' These split lists feed only the non-Windows FileIsMatch branch; the Windows branch
            ' uses the regexes below.
            Dim includeFiles As String() = _game.FastDownload.Files.Replace(invalidSeparator, currentOsSeparator).Split(";"c)
            Dim excludeFiles As String() = _game.FastDownload.ExcludeFiles.Replace(invalidSeparator, currentOsSeparator).Split(";"c)

            ' The regexes are built from the filter strings before the separator replacement,
            ' using the server's OS.
            Dim includeRegEx = FileSystem.GetRegExFromFilters(_game.FastDownload.Files, _server.OperatingSystem)
            Dim excludeRegEx = FileSystem.GetRegExFromFilters(_game.FastDownload.ExcludeFiles, _server.OperatingSystem)
            Dim includeFileList As New Regex(includeRegEx, matchOptions)
            Dim excludeFileList As New Regex(excludeRegEx, matchOptions)

            ' Get a list for all the files to be put in the fast download directory
            RaiseEvent MessageNotification(Resources.FastDownload.Message_SearchingFiles)
            Dim fileIndex As Integer = 0
            ' Every file under the root is listed up front across all subdirectories; the count is
            ' used in the progress log.
            Dim foundFiles As FileInfo() = serverDirectoryInfo.GetFiles("*", SearchOption.AllDirectories)
            For Each foundFile In foundFiles
                fileIndex += 1
                ' The progress line shows each path with the service root removed.
                SolneZa.SDK.LogManager.WriteDebug(Resources.FastDownload.Message_ProcessingFormat(fileIndex, foundFiles.Length, foundFile.FullName.Replace(_service.RootDirectory, String.Empty)))
                ' Only handle files inside the server directory
                If foundFile.FullName.StartsWith(serverDirectory, _server.FileSystemComparison) Then
                    ' Calculate the path of the file relative to the fast download root.
                    Dim filePathWithoutFastDownloadRoot = FileSystem.FixRelativeFilePath(foundFile.FullName.Substring(serverDirectory.Length), _server.OperatingSystem)
                    ' Windows servers are filtered with the include and exclude regexes; other
                    ' servers go through FileIsMatch, which also understands bracket tags such as
                    ' IgnoreDate.
                    If _server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows Then
                        ' First check if it's ignored. If it is, move on to the next file.
                        If Not includeFileList.IsMatch(filePathWithoutFastDownloadRoot) Then Continue For
                        ' An empty pattern would match every path, so the exclude regex is applied
                        ' only when its filter produced text.
                        If Not String.IsNullOrEmpty(excludeRegEx) AndAlso excludeFileList.IsMatch(filePathWithoutFastDownloadRoot) Then Continue For
                    Else
                        ' First check if it's ignored. If it is, move on to the next file.
                        If Not FileIsMatch(_server, _game, includeFiles, foundFile.FullName, filePathWithoutFastDownloadRoot) OrElse
                            FileIsMatch(_server, _game, excludeFiles, foundFile.FullName, filePathWithoutFastDownloadRoot) Then Continue For
                    End If

                    ' Files named Changelog.txt or Version.txt, in any letter case, are never
                    ' uploaded, whatever folder they sit in.
                    If Not foundFile.Name.Equals("Changelog.txt", StringComparison.InvariantCultureIgnoreCase) And Not foundFile.Name.Equals("Version.txt", StringComparison.InvariantCultureIgnoreCase) Then
                        _currentFiles.Add(foundFile.FullName)
                    End If
                End If
            Next

            RaiseEvent MessageNotification(Resources.FastDownload.Message_FoundFilesFormat(_currentFiles.Count))

            ' Needed only to expand dynamic values in the provider's FileListDirectory attribute
            ' using the game, service and user variables.
            Dim scriptUtility As New SolneZa.SDK.Scripting.ScriptUtility(
                New SolneZa.SDK.Objects.ObjectList(_server, _game, New SolneZa.SDK.Objects.User(_service.UserId), _service)
            )

            ' Connected once here; each upload below reconnects first if the connection has
            ' dropped.
            fastDownloadProviderClient.Connect()
            ' The provider client must implement the write extension, or CType throws and the run
            ' ends in the outer catch.
            Dim provider As SolneZa.SDK.FileProviders.IFileProviderClientWriteExtension = CType(fastDownloadProviderClient, SolneZa.SDK.FileProviders.IFileProviderClientWriteExtension)
            Dim isLocalProvider As Boolean = TypeOf fastDownloadProviderClient Is SolneZa.SDK.FileProviders.LocalFileSystem

            ' Remote paths and index keys are built by plain concatenation of this value with
            ' relative paths, so changing the attribute changes every FileName key and the
            ' deleted-file detection below.
            Dim fileListDirectory As String = CStr(scriptUtility.ProcessDynamicValues(_game.CustomVariables, _service.Variables,
                CStr(fastDownloadProviderClient.Attributes("FileListDirectory")), True))

            ' The local index sits in the service root under a fixed name, and whether it exists
            ' decides if the remote index is fetched.
            Dim currentDbFilename As String = Path.Combine(_service.RootDirectory, "cstrike_fast_download.db")

            If Not File.Exists(currentDbFilename) Then
                ' Only allow one server to download the database initially
                SyncLock syncObj
                    'Get the XML database file and add the data to the new SQLite database
                    RaiseEvent MessageNotification(Resources.FastDownload.Message_DownloadingCurrentConfig)

                    Dim xDBFile As New XmlField
                    ' The remote index is looked up under the same file name inside the file list
                    ' directory.
                    Dim fastDownloadDbFile As String = $"{fileListDirectory}cstrike_fast_download.db"
                    Dim downloadedDbFilename As String = Nothing
                    Try
                        ' A local provider returns a path to the file through GetFile; other
                        ' providers copy it into a temp file with a random eight-character name.
                        If isLocalProvider Then
                            downloadedDbFilename = fastDownloadProviderClient.GetFile(fastDownloadDbFile)
                        Else
                            downloadedDbFilename = Path.Combine(SolneZa.SDK.Utility.GetTempPath, $"cstrike_fast_download_{SolneZa.SDK.Misc.Random.RandomString(8)}.xml")
                            fastDownloadProviderClient.CopyFile(fastDownloadDbFile, downloadedDbFilename)
                        End If
                    Catch ex As Exception
                        If SolneZa.SDK.Utility.IsDebugEnabled Then
                            SolneZa.SDK.LogManager.WriteError(ex)
                        End If
                    End Try
                    If (downloadedDbFilename IsNot Nothing AndAlso File.Exists(downloadedDbFilename)) Then
                        RaiseEvent MessageNotification(Resources.FastDownload.Message_ConvertingDatabase)

                        ' Calling GetValue forces the Files entry to be read so unreadable content
                        ' fails here; the empty XmlField that replaces it is still not Nothing, so
                        ' conversion runs with no files and TotalSize "0".
                        Try
                            xDBFile.LoadFromFile(downloadedDbFilename)
                            xDBFile.GetValue("Files")
                        Catch
                            xDBFile = New XmlField
                        End Try

                        sqlite = CreateOrFillDbFromXml(currentDbFilename, xDBFile, downloadedDbFilename, fastDownloadDbFile, provider, isLocalProvider)
                    Else
                        sqlite = CreateOrFillDbFromXml(currentDbFilename)
                    End If
                End SyncLock
            Else
                sqlite = CreateOrFillDbFromXml(currentDbFilename)
            End If

            ' Check current files against the database and the file system
            Dim tables As DataTable = sqlite.Execute("SELECT * FROM Files")
            If tables.Rows.Count > 0 Then

                ' Delete files from the database that have been deleted from disk.
                Dim deletedCount As Integer = 0
                RaiseEvent MessageNotification(Resources.FastDownload.Message_DeletingFiles)

                Dim fastDownloadFileStart = FileSystem.FixRelativePath(fileListDirectory, _server.OperatingSystem)

                ' Walking backwards lets RemoveAt drop the current row without shifting rows not
                ' yet visited.
                For i As Integer = tables.Rows.Count - 1 To 0 Step -1
                    Dim dbFileRow As DataRow = tables.Rows(i)
                    ' Replace removes every occurrence of the file list directory in the stored
                    ' name, not only a leading one, before the name is rebased onto the local
                    ' root.
                    Dim filePathWithoutFastDownloadRoot = FileSystem.FixRelativeFilePath(CStr(dbFileRow("FileName")).Replace(fastDownloadFileStart, String.Empty), _server.OperatingSystem)
                    Dim savedFileName As String = Path.Combine(serverDirectory, filePathWithoutFastDownloadRoot)
                    If Not File.Exists(savedFileName) Then
                        Try
                            ' The remote path is rebuilt from the local relative path and the file
                            ' list directory, with bracketed tags removed by Dequote.
                            Dim savedFileNameRelative = SolneZa.SDK.Misc.FileSystem.FixRelativeFilePath(savedFileName.Substring(serverDirectory.Length), _server.OperatingSystem)
                            Dim catchRelativeBasedFileName = FileSystem.FixRelativeFilePath(fileListDirectory & savedFileNameRelative, _server.OperatingSystem)
                            catchRelativeBasedFileName = Dequote(catchRelativeBasedFileName)

                            Try
                                ' Each remote delete has its own catch, so a missing remote file
                                ' doesn't stop removal of its compressed copy, the empty folders
                                ' or the index row.
                                provider.DeleteFile(catchRelativeBasedFileName)
                            Catch ex As Exception
                                If SolneZa.SDK.Utility.IsDebugEnabled Then
                                    SolneZa.SDK.LogManager.WriteError(ex)
                                End If
                            End Try
                            If compression IsNot Nothing Then
                                Try
                                    provider.DeleteFile(catchRelativeBasedFileName & compressFileExtension)
                                Catch ex As Exception
                                    If SolneZa.SDK.Utility.IsDebugEnabled Then
                                        SolneZa.SDK.LogManager.WriteError(ex)
                                    End If
                                End Try
                            End If
                            Try
                                ' The directory part ends at the last slash or backslash; a path
                                ' with neither gives Substring a length of -1, which throws and is
                                ' caught here.
                                provider.DeleteEmptyDirectories(fileListDirectory, catchRelativeBasedFileName.Substring(0, catchRelativeBasedFileName.LastIndexOfAny({"\"c, "/"c})))
                            Catch ex As Exception
                                If SolneZa.SDK.Utility.IsDebugEnabled Then
                                    SolneZa.SDK.LogManager.WriteError(ex)
                                End If
                            End Try

                            'Delete from the database
                            sqlite.ExecuteNonQuery($"DELETE FROM Files WHERE FileName={sqlite.PrepareSqlValue(CStr(dbFileRow("FileName")))}")
                            ' The row leaves the working table too, so the in-memory total below
                            ' no longer counts it.
                            tables.Rows.RemoveAt(i)

                            ' Totals are recomputed and pushed to the service after every
                            ' deletion, so they stay current even if the run stops part-way.
                            Dim totalSize As Long = GetTotalUsage(sqlite, tables, False)
                            UpdateDbProperty(sqlite, "TotalSize", CStr(totalSize))
                            _service.FastDownloadUsage = totalSize
                            _service.FastDownloadFileCount = tables.Rows.Count
                            If compression Is Nothing Then
                                RaiseEvent MessageNotification(Resources.FastDownload.Message_DeletedFileFormat(Dequote(filePathWithoutFastDownloadRoot)))
                            Else
                                RaiseEvent MessageNotification(Resources.FastDownload.Message_DeletedFileFormat(Dequote(filePathWithoutFastDownloadRoot) & compressFileExtension))
                            End If
                            deletedCount += 1
                        Catch ex As Exception
                            If SolneZa.SDK.Utility.IsDebugEnabled Then
                                SolneZa.SDK.LogManager.WriteError(ex)
                                RaiseEvent MessageNotification(ex.ToString)
                            End If
                        End Try
                    End If
                Next
                If deletedCount = 0 Then RaiseEvent MessageNotification(Resources.FastDownload.Message_NoFilesDeleted)
            End If

            ' Check files that need to be modified or saved
            If _currentFiles.Count > 0 Then
                Dim fileSavedCount As Integer = 0
                RaiseEvent MessageNotification(Resources.FastDownload.Message_SearchingNewModifiedFiles)

                For Each filename In _currentFiles
                    Dim localFile As New FileInfo(filename)
                    ' dbNewFilePath keeps any bracketed tags and is the index key, while
                    ' newFilePath has them removed and is the remote name, so for "maps/a
                    ' [v2].bsp" the key keeps "[v2]" and the upload goes to "maps/a.bsp".
                    Dim filePathWithoutFastDownloadRoot As String = FileSystem.FixRelativeFilePath(filename.Substring(serverDirectory.Length), _server.OperatingSystem)
                    Dim newFilePath As String = FileSystem.FixRelativeFilePath($"{fileListDirectory}{filePathWithoutFastDownloadRoot}", _server.OperatingSystem)
                    Dim dbNewFilePath = newFilePath
                    newFilePath = Dequote(newFilePath)

                    ' The lookup scans the working table, so rows added earlier in this loop are
                    ' found and the returned row can be edited in place.
                    Dim dbFileRow = CheckIfFileExistsInDB(sqlite, tables, dbNewFilePath, False)
                    ' A new file is refused when the quota is set and current usage plus its
                    ' uncompressed length exceeds the quota; with 100 MB (104,857,600 bytes) and
                    ' 104,000,000 used, a 900,000-byte file gives 104,900,000 and is refused.
                    If dbFileRow Is Nothing Then
                        ' Save a new file
                        If _game.FastDownload.DiskQuotaMB > 0 AndAlso (
                            _service.FastDownloadUsage + localFile.Length) > (_game.FastDownload.DiskQuotaMB * 1024L * 1024L) Then
                            ' Can't save the file since it exceeds the quota.
                            RaiseEvent MessageNotification(Resources.FastDownload.Message_CantSaveFileExceedQuotaFormat(filePathWithoutFastDownloadRoot))
                        Else
                            ' Save new text data
                            Dim newFileRow = tables.NewRow

                            ' Files are uploaded raw when compression is off or when they exceed
                            ' MaxCompressSize, counted in KB; with 2048 that limit is 2,097,152
                            ' bytes.
                            If compression Is Nothing OrElse (_game.FastDownload.MaxCompressSize > 0 AndAlso
                                                              localFile.Length > (_game.FastDownload.MaxCompressSize * 1024)) Then

                                ' Reconnecting before each write covers a provider connection that
                                ' dropped during an earlier upload.
                                If Not fastDownloadProviderClient.Connected Then
                                    fastDownloadProviderClient.Connect()
                                End If
                                provider.WriteFile(filename, newFilePath)

                                newFileRow("FileSize") = localFile.Length
                                newFileRow("Compressed") = 0
                            Else
                                ' The archive is built in a temp file with a GUID name plus the
                                ' compression extension and deleted after upload.
                                Dim fileTempPath As String = Path.Combine(SolneZa.SDK.Utility.GetTempPath, Guid.NewGuid.ToString & compressFileExtension)
                                RaiseEvent MessageNotification(Resources.FastDownload.Message_CompressingFileFormat(localFile.Name, FileSystem.GetFileSizeFromBytes(localFile.Length)))
                                compression.Compress(localFile.Directory.FullName, New String() {localFile.FullName}, fileTempPath)

                                If Not fastDownloadProviderClient.Connected Then
                                    fastDownloadProviderClient.Connect()
                                End If
                                ' The compressed copy is stored remotely under the dequoted path
                                ' plus the extension.
                                provider.WriteFile(fileTempPath, $"{newFilePath}{compressFileExtension}")
                                Dim fileLocalCompressInfo As New FileInfo(fileTempPath)
                                newFileRow("FileCompressName") = $"{newFilePath}{compressFileExtension}"
                                ' FileSize holds the compressed size, so quota totals count the
                                ' bytes actually stored remotely.
                                newFileRow("FileSize") = fileLocalCompressInfo.Length
                                newFileRow("Compressed") = 1
                                fileLocalCompressInfo.Delete()
                            End If

                            ' The prior delete keeps FileName unique even if a row with the same
                            ' key exists in SQLite but not in the working table.
                            sqlite.ExecuteNonQuery($"DELETE FROM Files WHERE FileName={sqlite.PrepareSqlValue(dbNewFilePath)}")
                            ' When compression is on, FileCompressName is filled even for a file
                            ' uploaded raw because of MaxCompressSize; only the Compressed value
                            ' of 0 marks that case.
                            If compression Is Nothing Then
                                sqlite.ExecuteNonQuery($"INSERT INTO Files (FileName, FileSize, DateModified) VALUES ({sqlite.PrepareSqlValue(dbNewFilePath)}, {localFile.Length}, {sqlite.DateTimeStartQuote}{localFile.LastWriteTimeUtc.ToString(sqlite.DateTimeFormat)}{sqlite.DateTimeEndQuote})")
                            Else
                                sqlite.ExecuteNonQuery($"INSERT INTO Files (FileName, FileCompressName, FileSize, DateModified, Compressed) VALUES ({sqlite.PrepareSqlValue(dbNewFilePath)},{sqlite.PrepareSqlValue(dbNewFilePath & compressFileExtension)}, {newFileRow("FileSize")}, {sqlite.DateTimeStartQuote}{localFile.LastWriteTimeUtc.ToString(sqlite.DateTimeFormat)}{sqlite.DateTimeEndQuote}, {newFileRow("Compressed")})")
                            End If

                            ' The working row mirrors the insert, with DateModified kept as a
                            ' DateTime instead of the formatted text written to SQLite.
                            newFileRow("FileName") = dbNewFilePath
                            newFileRow("DateModified") = localFile.LastWriteTimeUtc
                            tables.Rows.Add(newFileRow)

                            ' Recomputed from the working table after each upload so the service's
                            ' usage and file count stay current mid-run.
                            Dim totalSize As Long = GetTotalUsage(sqlite, tables, False)
                            UpdateDbProperty(sqlite, "TotalSize", CStr(totalSize))

                            _service.FastDownloadUsage = totalSize
                            _service.FastDownloadFileCount = tables.Rows.Count
                            If compression Is Nothing Then
                                If NotifyEachFile Then
                                    RaiseEvent MessageNotification(Resources.FastDownload.Message_SavedNewFileFormat(Dequote(filePathWithoutFastDownloadRoot)))

                                End If
                            Else
                                If NotifyEachFile Then
                                    RaiseEvent MessageNotification(Resources.FastDownload.Message_SavedNewFileFormat(Dequote(filePathWithoutFastDownloadRoot & compressFileExtension)))

                                End If
                            End If
                            fileSavedCount += 1
                        End If
                    ElseIf _game.FastDownload.DiskQuotaMB > 0 AndAlso (
                        _service.FastDownloadUsage + localFile.Length - CLng(dbFileRow("FileSize"))) > (_game.FastDownload.DiskQuotaMB * 1024L * 1024L) Then

                        ' Can't save the file since it exceeds the quota.
                        RaiseEvent MessageNotification(Resources.FastDownload.Message_CantSaveFileExceedQuotaFormat(filePathWithoutFastDownloadRoot))
                    Else
                        ' Reached only when the quota allows the net growth, meaning usage plus
                        ' the new length minus the stored FileSize. The file is skipped when the
                        ' dates match at the index's date format and, with compression off, sizes
                        ' also match; with compression on, size isn't compared because FileSize
                        ' holds the compressed size, but a row with Compressed 0 is always
                        ' re-sent.
                        If (CLng(dbFileRow("FileSize")) = localFile.Length OrElse compression IsNot Nothing) AndAlso (
                            CDate(dbFileRow("DateModified")).ToString(sqlite.DateTimeFormat) = localFile.LastWriteTimeUtc.ToString(sqlite.DateTimeFormat) AndAlso
                            Not (CInt(dbFileRow("Compressed")) = 0 And compression IsNot Nothing)) Then
                            ' File size and date unchanged and if compression is on is it compressed?
                            Continue For
                        End If
                        ' With compression off, the file overwrites the remote copy under the
                        ' dequoted path.
                        If compression Is Nothing Then
                            If Not fastDownloadProviderClient.Connected Then
                                fastDownloadProviderClient.Connect()
                            End If
                            provider.WriteFile(filename, newFilePath)
                            dbFileRow("FileSize") = localFile.Length

                            dbFileRow("Compressed") = 0
                        Else
                            ' A file stored raw that now gets compressed has its raw remote copy
                            ' removed first, so only the compressed copy remains.
                            If CInt(dbFileRow("Compressed")) = 0 And compression IsNot Nothing Then
                                ' File currently isn't compressed but when saving the file, we compress it.
                                ' Remove current file
                                Try
                                    provider.DeleteFile(newFilePath)
                                Catch ex As Exception
                                    If SolneZa.SDK.Utility.IsDebugEnabled Then
                                        SolneZa.SDK.LogManager.WriteError(ex)
                                    End If
                                End Try
                            End If
                            ' In this branch a file is compressed whenever compression is on,
                            ' without the MaxCompressSize check used for new files.
                            Dim fileTempPath As String = Path.Combine(SolneZa.SDK.Utility.GetTempPath, Guid.NewGuid.ToString & compressFileExtension)
                            RaiseEvent MessageNotification(Resources.FastDownload.Message_CompressingFileFormat(localFile.Name, FileSystem.GetFileSizeFromBytes(localFile.Length)))
                            compression.Compress(localFile.Directory.FullName, New String() {filename}, fileTempPath)

                            If Not fastDownloadProviderClient.Connected Then
                                fastDownloadProviderClient.Connect()
                            End If

                            provider.WriteFile(fileTempPath, $"{newFilePath}{compressFileExtension}")
                            Dim fileLocalCompressInfo As New FileInfo(fileTempPath)
                            ' The working row's FileCompressName is built from the tagged key,
                            ' while the upload above went to the dequoted path.
                            dbFileRow("FileCompressName") = $"{dbNewFilePath}{compressFileExtension}"

                            dbFileRow("FileSize") = fileLocalCompressInfo.Length
                            dbFileRow("Compressed") = 1
                            fileLocalCompressInfo.Delete()
                        End If
                        ' The SQL update mirrors the working-row edits; the compressed form also
                        ' rewrites FileCompressName and stores the compressed size.
                        If compression Is Nothing Then
                            sqlite.ExecuteNonQuery($"UPDATE Files SET FileSize={localFile.Length}, DateModified={sqlite.DateTimeStartQuote}{localFile.LastWriteTimeUtc.ToString(sqlite.DateTimeFormat)}{sqlite.DateTimeEndQuote}, Compressed=0 WHERE FileName={sqlite.PrepareSqlValue(dbNewFilePath)}")
                        Else
                            sqlite.ExecuteNonQuery($"UPDATE Files SET FileCompressName={sqlite.PrepareSqlValue($"{dbNewFilePath}{compressFileExtension}")}, FileSize={dbFileRow("FileSize")}, DateModified={sqlite.DateTimeStartQuote}{localFile.LastWriteTimeUtc.ToString(sqlite.DateTimeFormat)}{sqlite.DateTimeEndQuote}, Compressed=1 WHERE FileName={sqlite.PrepareSqlValue(dbNewFilePath)}")
                        End If
                        ' Set after the SQL update so the next unchanged check compares against
                        ' this date.
                        dbFileRow("DateModified") = localFile.LastWriteTimeUtc

                        Dim totalSize As Long = GetTotalUsage(sqlite, tables, False)
                        UpdateDbProperty(sqlite, "TotalSize", CStr(totalSize))

                        _service.FastDownloadUsage = totalSize
                        _service.FastDownloadFileCount = tables.Rows.Count
                        If compression Is Nothing Then
                            If NotifyEachFile Then
                                RaiseEvent MessageNotification(Resources.FastDownload.Message_SavedModifiedFileFormat(filePathWithoutFastDownloadRoot))
                            End If
                        Else
                            If NotifyEachFile Then
                                RaiseEvent MessageNotification(Resources.FastDownload.Message_SavedModifiedFileFormat(filePathWithoutFastDownloadRoot & compressFileExtension))
                            End If
                        End If
                        fileSavedCount += 1
                    End If
                Next
                If fileSavedCount = 0 Then RaiseEvent MessageNotification(Resources.FastDownload.Message_NoFilesSaved)
            End If

            ' Find runs before the final usage and count are assigned and saved below.
            _service.Find()

            ' Final usage comes from the stored TotalSize property, defaulting to "0", and the
            ' file count from the working table.
            _service.FastDownloadUsage = CLng(GetDbProperty(sqlite, "TotalSize", "0"))
            _service.FastDownloadFileCount = tables.Rows.Count
            _service.SaveAppDataColumn()

            If _game.FastDownload.DiskQuotaMB > 0 Then
                RaiseEvent MessageNotification(Resources.FastDownload.Message_UsedSpaceLimitFormat(FileSystem.GetFileSizeFromBytes(_service.FastDownloadUsage), FileSystem.GetFileSizeFromBytes(_game.FastDownload.DiskQuotaMB * 1024L * 1024L)))
                ' The remaining space is clamped at zero; with a 50 MB quota and 60 MB in use it
                ' shows 0.
                Dim remaining As Long = (_game.FastDownload.DiskQuotaMB * 1024L * 1024L) - _service.FastDownloadUsage
                If remaining < 0 Then remaining = 0
                RaiseEvent MessageNotification(Resources.FastDownload.Message_AvailableSpaceFormat(FileSystem.GetFileSizeFromBytes(remaining)))
            Else
                RaiseEvent MessageNotification(Resources.FastDownload.Message_UsedSpaceFormat(FileSystem.GetFileSizeFromBytes(_service.FastDownloadUsage)))
            End If

            ' Elapsed time is reported only in debug mode.
            If SolneZa.SDK.Utility.IsDebugEnabled Then
                RaiseEvent MessageNotification($"Time Taken: {watch.Elapsed.ToString}")
            End If
            watch.Stop()

            RaiseEvent MessageNotification(Resources.FastDownload.Message_FastDownloadSyncComplete)

            If SolneZa.SDK.Utility.IsDebugEnabled Then SolneZa.SDK.LogManager.WriteDebug("FastDownload Lookup Complete ({0}): {1}", syncId, _service.ConnectionInfo)
        Catch ex As System.Threading.ThreadAbortException
            ' Do nothing
        Catch ex As Exception
            ' Any other failure is always logged and its full text raised as a message; the
            ' ThreadAbortException catch above ends the run without either.
            SolneZa.SDK.LogManager.WriteError(ex)
            RaiseEvent MessageNotification(ex.ToString)
        Finally
            Try
                ' Set first so Completed turns true even if a disconnect below throws.
                _syncStarted = True

                ' The index connection is closed whenever one was opened, including after a
                ' failure part-way through.
                If sqlite IsNot Nothing Then
                    sqlite.Disconnect()
                    sqlite = Nothing
                End If
                ' The provider is disconnected only when it is still connected; errors here are
                ' swallowed.
                If fastDownloadProviderClient IsNot Nothing AndAlso fastDownloadProviderClient.Connected Then fastDownloadProviderClient.Disconnect()
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Tests one file against a filter list: an entry equal to the relative path matches at once.
    ''' Otherwise a trimmed entry without a separator is matched against the bare file name using
    ''' the game's OS, and one with a separator against the relative path using the server's OS.
    ''' </summary>
    Public Shared Function FileIsMatch(server As Objects.Server, game As Game, ByRef files As String(), filename As String, filePathWithoutFastDownloadRoot As String) As Boolean
        ' The exact lookup uses the raw entries, so an entry with spaces or a tag never matches
        ' here.
        If Array.IndexOf(files, filePathWithoutFastDownloadRoot) <> -1 Then
            Return True
        Else
            Dim osSeparator As String = FileSystem.GetOperatingSystemDirectorySeparator(server.OperatingSystem)
            For Each filePattern As String In files
                filePattern = filePattern.Trim
                If Not String.IsNullOrEmpty(filePattern) Then
                    Dim hasDate = False
                    If filePattern.IndexOf(" ") <> -1 Then
                        Dim tagArr = filePattern.Split({" "c})
                        Dim tag = tagArr(1)
                        If tag.StartsWith("[") Then
                            filePattern = tagArr(0)
                            hasDate = Not tag.IndexOf("IgnoreDate", StringComparison.InvariantCultureIgnoreCase) = -1
                        End If
                    End If
                    filePattern = FileSystem.FixRelativeFilePath(filePattern, server.OperatingSystem)

                    If filePattern.IndexOf(osSeparator) = -1 Then
                        ' Only check the file name
                        If FileSystem.IsFileMatch(filePattern, Path.GetFileName(filename), game.OperatingSystem) Then
                            Return True
                        End If
                    Else
                        ' The server's own separator and the hasDate flag are passed on to the
                        ' path matcher.
                        If FileSystem.IsFilePathMatch(filePattern, filePathWithoutFastDownloadRoot, server.OperatingSystem, CChar(server.FileSystemDirectorySeparator), hasDate) Then
                            Return True
                        End If
                    End If
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Removes every match of _removeTagRegEx from the value; each match's text is replaced
    ''' everywhere it occurs, so a repeated tag goes in one pass.
    ''' </summary>
    Private Function Dequote(value As String) As String
        For Each m As Match In _removeTagRegEx.Matches(value)
            value = value.Replace(m.Value, String.Empty)
        Next
        Return value
    End Function

    ''' <summary>
    ''' Raised for each progress, warning and error message in StartSync; the constructor's handler
    ''' copies each one into LastMessage.
    ''' </summary>
    Public Event MessageNotification(message As String)

    ''' <summary>
    ''' Keeps only the latest message; earlier ones reach only external subscribers.
    ''' </summary>
    Private Sub MessageChanged(message As String)
        _lastMessage = message
    End Sub
End Class
