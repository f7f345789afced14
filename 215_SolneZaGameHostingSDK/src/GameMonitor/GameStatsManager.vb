' Game statistics samples are appended as comma-separated GameStatsRecord lines to a file in the
' temp folder, then later bulk-loaded into the database for one server. WriteRecordToFile is the
' producer and WriteRecordsToDatabase the consumer; both use the FileHelpers layout of
' GameStatsRecord. Both switch the thread culture to invariant and restore it in Finally, so
' numbers and dates are written and parsed in the same format whatever the machine's locale.
Namespace GameMonitor
    Public Class GameStatsManager

        ''' <summary>
        ''' Appends one record, retrying for up to five attempts when the file is busy.
        ''' </summary>
        Public Shared Sub WriteRecordToFile(ByVal record As GameStatsRecord)
            Dim written As Boolean
            Dim attempts As Integer
            Dim currentCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
            ' Without the invariant culture a locale with comma decimals would write "1,5" for
            ' memory, breaking the comma-delimited layout.
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture
            Try
                Dim engine As New FileHelpers.FileHelperEngine(GetType(GameStatsRecord))
                written = False
                Dim maxAttempts As Integer = 5
                attempts = 0
                ' Control flow: an IOException (for example while the file is held open) sleeps
                ' one second and tries again. Any other exception is logged and ends the loop.
                ' After five IOExceptions, about five seconds of sleeping, the record is dropped.
                Do
                    Try
                        attempts += 1
                        engine.AppendToFile(System.IO.Path.Combine(SolneZa.SDK.Utility.GetTempPath(), ""), record)
                        written = True
                    Catch ex As System.IO.IOException
                        System.Threading.Thread.Sleep(1000)
                    Catch ex As System.Threading.ThreadAbortException
                    Catch ex As Exception
                        SolneZa.SDK.LogManager.WriteError(ex)
                        ' Setting written here only stops the retries; the record was not stored.
                        written = True
                    End Try
                Loop Until written Or attempts >= maxAttempts
            Finally
                System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture
            End Try
        End Sub

        ''' <summary>
        ''' Loads the pending stats for one server into the database and deletes the source file
        ''' afterwards.
        ''' </summary>
        Public Shared Sub WriteRecordsToDatabase(ByVal serverId As Integer)
            Dim server As SolneZa.SDK.Objects.Server = SolneZa.SDK.Objects.Server.GetServerFromCache(serverId)
            Dim database As SolneZa.SDK.Database.DatabaseManager = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager(False)
            Dim timer As Stopwatch
            Dim recordCount As Integer
            Dim data As String
            Dim processingFile As String = Nothing
            Dim currentCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
            ' The current DisableReplicationSync value is kept so Finally can restore it after the
            ' load turns it on.
            Dim disableReplicationSync As Boolean = database.DisableReplicationSync
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture
            Try
                database.DisableReplicationSync = True
                SolneZa.SDK.LogManager.WriteDebug("", server.Name)
                data = Nothing
                timer = New Stopwatch()
                ' The local server's file is read from disk; any other server's file is read
                ' through its file system service.
                If serverId = SolneZa.SDK.MonitorConfiguration.ThisServerId Then
                    Dim localFile As String = System.IO.Path.Combine(SolneZa.SDK.Utility.GetTempPath(), "")
                    Dim pendingFile As String = localFile & ".pending"
                    If System.IO.File.Exists(pendingFile) OrElse System.IO.File.Exists(localFile) Then
                        timer.Start()
                        ' The file is renamed before reading so that samples appended later go to a
                        ' fresh file. A file left by an earlier failed run is taken first, and it is
                        ' only deleted once its samples have been inserted.
                        If Not System.IO.File.Exists(pendingFile) Then System.IO.File.Move(localFile, pendingFile)
                        ' processingFile is set only on this path, so the delete after the insert
                        ' applies only to the local pending file.
                        data = SolneZa.SDK.Misc.FileSystem.ReadAllText(pendingFile)
                        processingFile = pendingFile
                    Else
                        SolneZa.SDK.LogManager.WriteDebug("", server.Name)
                    End If
                Else
                    ' The path uses the remote operating system's separator, not the local one.
                    Dim remoteFile As String = SolneZa.SDK.Misc.FileSystem.FixAbsoluteFilePath(server.ServerUtilitiesService.GetTemporaryDirectory() & SolneZa.SDK.Misc.FileSystem.GetOperatingSystemDirectorySeparator(server.OperatingSystem) & "", server.OperatingSystem)
                    If server.FileSystemService.FileExists(remoteFile) Then
                        timer.Start()
                        data = System.Text.Encoding.Default.GetString(server.FileSystemService.ReadFile(remoteFile))
                        ' The remote file is removed as soon as its bytes are read, before any
                        ' insert runs.
                        server.FileSystemService.DeleteFile(remoteFile)
                    Else
                        SolneZa.SDK.LogManager.WriteDebug("", server.Name)
                    End If
                End If

                If data IsNot Nothing Then
                    recordCount = 0
                    ' Depending on the database engine, the whole file is parsed into a DataTable
                    ' for a single bulk insert, or records are streamed one by one.
                    If database.DatabaseEngineId = "" Then
                        Dim table As DataTable = New FileHelpers.FileHelperEngine(GetType(GameStatsRecord)).ReadStringAsDT(data)
                        timer.Stop()
                        recordCount = database.Insert("", table, True)
                    Else
                        Using engine As New FileHelpers.FileHelperAsyncEngine(GetType(GameStatsRecord))
                            engine.BeginReadString(data)
                            For Each record As GameStatsRecord In engine
                                ' The timer is stopped around each SQL call and restarted
                                ' afterwards, so it measures parsing only; SQL time is logged
                                ' separately from SqlTime.
                                timer.Stop()
                                ' With insert-ignore support the count adds the rows affected, so
                                ' a skipped duplicate adds 0. Otherwise a failing insert is
                                ' swallowed and not counted.
                                If database.SupportsInsertIgnore Then
                                    recordCount += database.ExecuteNonQuery(String.Format("", record.service_id, record.detailed_date.ToString(database.DateTimeFormat), record.historical_date.ToString(database.DateTimeFormat), record.players, record.memory, record.processor, database.DateTimeStartQuote, database.DateTimeEndQuote, database.InsertIgnorePrefix))
                                Else
                                    Try
                                        database.ExecuteNonQuery(String.Format("", record.service_id, record.detailed_date.ToString(database.DateTimeFormat), record.historical_date.ToString(database.DateTimeFormat), record.players, record.memory, record.processor, database.DateTimeStartQuote, database.DateTimeEndQuote))
                                        recordCount += 1
                                    Catch
                                    End Try
                                End If
                                timer.Start()
                            Next
                        End Using
                        timer.Stop()
                    End If
                    SolneZa.SDK.LogManager.WriteDebug("", recordCount, Math.Round(timer.Elapsed.TotalSeconds, 3), database.DatabaseEngineName, Math.Round(database.SqlTime.TotalSeconds, 3))
                    If processingFile IsNot Nothing Then System.IO.File.Delete(processingFile)
                End If
            Catch ex As Exception
                SolneZa.SDK.LogManager.WriteError(ex)
            Finally
                ' Finally restores the replication flag and culture and releases the connection
                ' even when the load threw.
                database.DisableReplicationSync = disableReplicationSync
                System.Threading.Thread.CurrentThread.CurrentCulture = currentCulture
                database.Disconnect()
                database.Dispose()
            End Try
        End Sub

    End Class
End Namespace
