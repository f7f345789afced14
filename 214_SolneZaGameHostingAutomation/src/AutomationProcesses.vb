' Compiled only when GAMEPANELSERVER is not defined, these AutomationProcesses steps remove a
' service's run-as operating system account, insert rows into an external database for the game
' and TeamSpeak services of a user package, and serialise work between servers through a shared
' database value. DeleteRunAsUser and WaitForLock both read the shared _server field, so it must
' be assigned before either runs. RunCustomSqlQuery is driven entirely by the task's XML arguments
' and reports through WriteDebugLog and UpdateProgress. WaitForLock stores this server's id under
' the WaitForLock key and calls ReleaseLockAndContinue to clear that key once waiting passes a
' minute.
#If Not GAMEPANELSERVER Then
Imports System.IO
Imports CleverComponents.InetSuite.MailBuilding
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Web
Imports SolneZa.TaskScheduler.ModuleApi
Imports Utility = SolneZa.SDK.Utility

Partial Public Class AutomationProcesses
    Inherits StepBase

    ''' <summary>
    ''' Server this step runs on; DeleteRunAsUser uses its DisableVirtualServerUser flag, operating
    ''' system and real-server mapping, and WaitForLock writes its ServerId as the lock owner.
    ''' </summary>
    Private _server As GameHosting.SDK.Objects.Server

#Region "DeleteRunAsUser"

    ''' <summary>
    ''' Deletes the run-as account of removedService unless another service still needs it.
    ''' serviceGame decides sharing: with RunAs.UserPerUser one account serves all of a user's such
    ''' services, so it is kept while any other of them runs on the same physical server.
    ''' </summary>
    Private Sub DeleteRunAsUser(serviceGame As Game, removedService As Service)
        ' Virtual-server accounts are only removed when this becomes True, either from the
        ' settings file or from the server's own flag; either source alone is enough.
        Dim disableVirtualServerUser As Boolean = False

        If File.Exists("") Then
            Dim settings As New SolneZa.SDK.Database.XmlField()
            settings.LoadFromFile("")
            If CBool(settings.GetValue("", False)) Then
                disableVirtualServerUser = True
            End If
        End If

        If _server.DisableVirtualServerUser Then
            disableVirtualServerUser = True
        End If

        ' Proceeds when the removed service's server is physical, or when it is virtual and
        ' disableVirtualServerUser is True; a virtual server with the flag off keeps the account.
        If Not (GameHosting.SDK.Objects.Server.GetServerFromCache(removedService.ServerId).IsVirtual And Not disableVirtualServerUser) Then
            Dim removeAccount As Boolean = True

            If serviceGame.Identity.RunAs = RunAs.UserPerUser Then
                ' All of the owner's services are loaded, including the one being removed, which
                ' the loop below skips by ServiceId.
                Dim userServices As SolneZa.SDK.Objects.ObjectList = Service.GetServices(New SolneZa.SDK.Objects.User(removedService.UserId), False)
                Dim realServer As GameHosting.SDK.Objects.Server = _server
                ' Virtual servers are mapped to their RealServerId so services on different
                ' virtual servers of one host compare as the same machine.
                If realServer.IsVirtual Then
                    realServer = GameHosting.SDK.Objects.Server.GetServerFromCache(realServer.RealServerId)
                End If

                For Each userService As Service In userServices
                    ' Only other services whose game also uses UserPerUser can share the account.
                    ' Example: services 7 and 9 of one user, both UserPerUser, on virtual servers
                    ' backed by real server 3; removing 7 finds 9 on server 3, so removeAccount
                    ' becomes False.
                    If userService.ServiceId <> removedService.ServiceId AndAlso New Game(userService.GameId).Identity.RunAs = RunAs.UserPerUser Then
                        Dim otherServer As GameHosting.SDK.Objects.Server = GameHosting.SDK.Objects.Server.GetServerFromCache(userService.ServerId)
                        If otherServer.IsVirtual Then
                            otherServer = GameHosting.SDK.Objects.Server.GetServerFromCache(otherServer.RealServerId)
                        End If

                        If otherServer.ServerId = realServer.ServerId Then
                            removeAccount = False
                            Exit For
                        End If
                    End If
                Next
            End If

            If removeAccount Then
                ' Only Windows and Linux are handled; any other operating system leaves the
                ' account in place.
                Select Case _server.OperatingSystem
                    Case SolneZa.SDK.Objects.OperatingSystem.Windows
                        Dim windowsUser As String = removedService.RunAsUserName
                        ' Skips when no name was recorded, when the account no longer exists, or
                        ' when the name equals the stored database value, so that account is never
                        ' deleted.
                        If Not String.IsNullOrEmpty(windowsUser) AndAlso SolneZa.SDK.Misc.Windows.AccountExists(windowsUser) AndAlso Utility.GetDatabaseValue("", "") <> windowsUser Then
                            SolneZa.SDK.Misc.Windows.DeleteAccount(windowsUser, String.Format("", windowsUser, removedService.ServiceId))
                            ' After the account is deleted an external process runs with the user
                            ' name and is awaited, so the step finishes only once it has exited.
                            Using cleanupProcess As New Process()
                                cleanupProcess.StartInfo.FileName = ""
                                cleanupProcess.StartInfo.Arguments = String.Format("", windowsUser)
                                cleanupProcess.Start()
                                cleanupProcess.WaitForExit()
                            End Using
                        End If
                    Case SolneZa.SDK.Objects.OperatingSystem.Linux
                        Dim linuxUser As String = removedService.RunAsUserName
                        ' Same three guards as the Windows branch; Linux gets no follow-up
                        ' process.
                        If Not String.IsNullOrEmpty(linuxUser) AndAlso SolneZa.SDK.Misc.Linux.AccountExists(linuxUser) AndAlso Utility.GetDatabaseValue("", "") <> linuxUser Then
                            SolneZa.SDK.Misc.Linux.DeleteAccount(linuxUser, String.Format("", linuxUser, removedService.ServiceId))
                        End If
                End Select
            End If
        End If
    End Sub

#End Region

#Region "RunCustomSqlQuery"

    ''' <summary>
    ''' Creates rows in an external database for the game and TeamSpeak services of a user package,
    ''' using either the built-in snGamesUsers template or a query supplied in the task arguments.
    ''' The $TCA_SN_...$ tokens in the query are filled per service with values passed through
    ''' PrepareSqlValue.
    ''' </summary>
    Private Sub RunCustomSqlQuery()
        WriteDebugLog("Task Started: RunCustomSqlQuery")

        Dim vData As New SolneZa.SDK.Database.XmlField(Arguments.Arguments)
        Dim sqlQuery As String = Nothing

        Dim queryType As String = vData("QueryType")

        ' UserPackage uses the fixed template and later enables the existing-row check;
        ' UserPackageSQL takes the caller's query after UnsafeTasksCheck runs.
        If queryType = "UserPackage" Then
            sqlQuery = "INSERT INTO snGamesUsers (UserId,ConnectionInfo,Password,Port,GameId,AdminGame,BillingId,UserPackageId) VALUES (0,'RN','$TCA_SN_PASSWORD$','$TCA_SN_PORT$',1, 0,'$TCA_SN_BILLINGID$',$TCA_SN_USERPACKAGEID$);"
        ElseIf queryType = "UserPackageSQL" Then
            UnsafeTasksCheck()
            sqlQuery = vData("SqlQuery")
        End If

        Dim userCreationErrors As New List(Of String)

        ' The username argument is decrypted before use, while the password is inserted as given.
        Dim databaseConnectionInfo As String = String.Format("Provider=System.Data.SqlClient;Host={0};Port={1};Username={2};Password={3};Database={4};Encrypt=False", vData("DBHost"), vData("DBPort"), SolneZa.SDK.Security.Encryption.DecryptString128Bit(vData("DBUsername")), vData("DBPassword"), String.Empty)
        ' The provider is created by reflection from its type name, with True passed to its
        ' constructor; GetType's True argument makes a missing type throw rather than return
        ' Nothing.
        Dim tcaDbProvider As Interfaces.Database.IDatabaseProvider = CType(Activator.CreateInstance([Type].GetType("SolneZa.Database.Implementation.DatabaseProvider", True), System.Reflection.BindingFlags.Default, Nothing, New Object() {True}, Nothing), Interfaces.Database.IDatabaseProvider)
        ' AutoDisconnect is off so the one connection stays open across the select and every
        ' insert until the Finally block disconnects it.
        tcaDbProvider.AutoDisconnect = False
        tcaDbProvider.DisableReplication = True

        tcaDbProvider.Connect(databaseConnectionInfo)

        ' MySQL targets get all statements batched into one script file; other engines execute
        ' each statement as soon as it is built.
        Dim isMySqlDb As Boolean = tcaDbProvider.DatabaseEngineId = "MySql"

        Dim customTable As DataTable = Nothing
        Try
            If queryType = "UserPackage" Then
                ' Only template mode loads existing rows; keying the table on GameUserId lets
                ' Rows.Find look up a service by its numeric BillingId.
                customTable = tcaDbProvider.Execute("SELECT * FROM snGamesUsers")
                customTable.PrimaryKey = New DataColumn() {customTable.Columns("GameUserId")}
            End If

            Dim userPackageId As Integer = 0

            ' A missing or empty UserPackageId leaves the filter at 0, which the log below reports
            ' as not set.
            If vData.HasValue("UserPackageId") AndAlso Not String.IsNullOrEmpty(vData("UserPackageId")) Then userPackageId = CInt(vData("UserPackageId"))


            Dim countGSUsers = Service.GetServicesByUserPackageId(userPackageId)
            Dim countTSUsers = TeamSpeakService.GetTeamSpeakServicesByUserPackageId(userPackageId)
            ' totalUsers is the progress denominator; services with an empty BillingId are neither
            ' processed nor counted, so progress can finish below 100.
            Dim totalUsers = countGSUsers.Count + countTSUsers.Count
            Dim userCount As Integer = 0

            If userPackageId > 0 Then
                WriteDebugLog($"Found {countGSUsers.Count} gameservers and {countTSUsers.Count} teamspeak servers which matched the user packages with an id of {userPackageId}.")
            Else
                WriteDebugLog($"Found {countGSUsers.Count} gameservers and {countTSUsers.Count} teamspeak servers. User Package ID filter has not been properly set.")
            End If

            If isMySqlDb Then
                    Dim sqlUserAdded As Integer = 0
                    ' The task id in the file name gives each task its own script file in the temp
                    ' folder.
                    Dim filePath = Path.Combine(Utility.GetTempPath(), $"runcustomsqlquery-{Arguments.TaskId}.sql")
                Using fs As New FileStream(filePath, FileMode.Create)
                    Using sw As New StreamWriter(fs)
                        For Each tsservice As TeamSpeakService In countTSUsers
                            If String.IsNullOrEmpty(tsservice.BillingId) = False Then
                                Dim createUser As Boolean = True

                                ' The existing-row check runs only when rows were loaded and
                                ' BillingId is numeric; otherwise a statement is always written.
                                ' No row for the id records the service as an error and skips it,
                                ' while a row whose ConnectionInfo and Username both match means
                                ' it already exists.
                                If Not customTable Is Nothing And IsNumeric(tsservice.BillingId) Then


                                    Dim userRow = customTable.Rows.Find(CInt(tsservice.BillingId))

                                    If userRow Is Nothing Then
                                        userCreationErrors.Add(tsservice.ConnectionInfo)
                                        createUser = False
                                    Else
                                        If CStr(userRow("ConnectionInfo")) = tsservice.ConnectionInfo And CStr(userRow("Username")) = tsservice.UserName Then
                                            createUser = False
                                        End If
                                    End If
                                End If

                                If createUser Then
                                    ' Values are escaped with PrepareSqlValue before being
                                    ' substituted into the query text.
                                    Dim customSql = sqlQuery.Replace("$TCA_SN_USERNAME$", tcaDbProvider.PrepareSqlValue(tsservice.UserName)).Replace("$TCA_SN_CONNECTIONINFO$", tcaDbProvider.PrepareSqlValue(tsservice.ConnectionInfo)).Replace("$TCA_SN_BILLINGID$", tcaDbProvider.PrepareSqlValue(tsservice.BillingId))
                                    ' Each statement ends with a semicolon so the statements stay
                                    ' separate when the file runs as one script.
                                    If customSql.Trim.EndsWith(";") = False Then customSql = customSql.Trim + ";"
                                    sw.WriteLine(customSql)
                                    WriteDebugLog($"Found User for {tsservice.ConnectionInfo}. Creating SQL Query.")
                                    sqlUserAdded += 1
                                End If
                                userCount += 1
                                ' Example: 3 game servers and 1 TeamSpeak server give totalUsers
                                ' 4; after the first counted service, 1 / 4 * 100 rounds to 25.
                                UpdateProgress(CShort(Math.Round(userCount / totalUsers * 100, 0)))
                            End If
                        Next

                        ' Game servers get the same logic after the TeamSpeak servers, so
                        ' userCount keeps rising across both loops.
                        For Each gsService As Service In countGSUsers

                            If String.IsNullOrEmpty(gsService.BillingId) = False Then
                                Dim createUser As Boolean = True
                                If Not customTable Is Nothing And IsNumeric(gsService.BillingId) Then


                                    Dim userRow = customTable.Rows.Find(CInt(gsService.BillingId))

                                    If userRow Is Nothing Then
                                        userCreationErrors.Add(gsService.ConnectionInfo)
                                        createUser = False
                                    Else
                                        If CStr(userRow("ConnectionInfo")) = gsService.ConnectionInfo And CStr(userRow("Username")) = gsService.UserName Then
                                            createUser = False
                                        End If
                                    End If
                                End If

                                If createUser Then
                                    Dim customSql = sqlQuery.Replace("$TCA_SN_USERNAME$", tcaDbProvider.PrepareSqlValue(gsService.UserName)).Replace("$TCA_SN_CONNECTIONINFO$", tcaDbProvider.PrepareSqlValue(gsService.ConnectionInfo)).Replace("$TCA_SN_BILLINGID$", tcaDbProvider.PrepareSqlValue(gsService.BillingId))
                                    If customSql.Trim.EndsWith(";") = False Then customSql = customSql.Trim + ";"
                                    sw.WriteLine(customSql)
                                    WriteDebugLog($"Found User for {gsService.ConnectionInfo}. Creating SQL Query.")
                                    sqlUserAdded += 1
                                End If
                                userCount += 1
                                UpdateProgress(CShort(Math.Round(userCount / totalUsers * 100, 0)))
                            End If
                        Next
                    End Using
                End Using

                ' Services whose BillingId had no matching row are listed by ConnectionInfo.
                If userCreationErrors.Count > 0 Then WriteDebugLog($"Creating SQL Query has caused the imports of following users to fail. They either do not exist in SolneZa or they might be incorrect Package ID's. `{String.Join("`, `", userCreationErrors.ToArray)}`")
                If sqlUserAdded > 0 Then
                    WriteDebugLog($"We have {sqlUserAdded} gameusers who need to be created. Running SQL Query.")
                    ' The whole batch runs in one ExecuteScriptFile call, and the temp file is
                    ' deleted afterwards.
                    tcaDbProvider.ExecuteScriptFile(filePath)
                    WriteDebugLog("SQL Query completed. Deleting temp user sql file.")
                    File.Delete(filePath)
                    WriteDebugLog("Deleted temp user sql file.")
                Else
                    ' With nothing written, the file is removed without being run.
                    File.Delete(filePath)
                    WriteDebugLog("No new gameusers exist, exiting task.")
                End If
            Else
                ' Without MySQL each statement is sent through ExecuteNonQuery right away; this
                ' branch substitutes only the connection-info and billing-id tokens.
                For Each tsservice As TeamSpeakService In countTSUsers

                    If String.IsNullOrEmpty(tsservice.BillingId) = False Then
                        Dim createUser As Boolean = True
                        If Not customTable Is Nothing And IsNumeric(tsservice.BillingId) Then

                            Dim userRow = customTable.Rows.Find(CInt(tsservice.BillingId))

                            If userRow Is Nothing Then
                                userCreationErrors.Add(tsservice.ConnectionInfo)
                                createUser = False
                            Else
                                If CStr(userRow("ConnectionInfo")) = tsservice.ConnectionInfo And CStr(userRow("Username")) = tsservice.UserName Then
                                    createUser = False
                                End If
                            End If
                        End If

                        If createUser Then
                            Dim customSql = sqlQuery.Replace("$TCA_SN_CONNECTIONINFO$", tcaDbProvider.PrepareSqlValue(tsservice.ConnectionInfo)).Replace("$TCA_SN_BILLINGID$", tcaDbProvider.PrepareSqlValue(tsservice.BillingId))
                            tcaDbProvider.ExecuteNonQuery(customSql)
                            WriteDebugLog($"Found User for {tsservice.ConnectionInfo}. Creating SQL Query.")
                        End If
                        userCount += 1
                        UpdateProgress(CShort(Math.Round(userCount / totalUsers * 100, 0)))
                    End If
                Next

                For Each gsService As Service In countGSUsers

                    If String.IsNullOrEmpty(gsService.BillingId) = False Then
                        Dim createUser As Boolean = True
                        If Not customTable Is Nothing And IsNumeric(gsService.BillingId) Then

                            Dim userRow = customTable.Rows.Find(CInt(gsService.BillingId))

                            If userRow Is Nothing Then
                                userCreationErrors.Add(gsService.ConnectionInfo)
                                createUser = False
                            Else
                                If CStr(userRow("ConnectionInfo")) = gsService.ConnectionInfo And CStr(userRow("Username")) = gsService.UserName Then
                                    createUser = False
                                End If
                            End If
                        End If

                        If createUser Then
                            Dim customSql = sqlQuery.Replace("$TCA_SN_CONNECTIONINFO$", tcaDbProvider.PrepareSqlValue(gsService.ConnectionInfo)).Replace("$TCA_SN_BILLINGID$", tcaDbProvider.PrepareSqlValue(gsService.BillingId))
                            tcaDbProvider.ExecuteNonQuery(customSql)
                            WriteDebugLog($"Found User for {gsService.ConnectionInfo}. Creating SQL Query.")
                        End If
                        userCount += 1
                        UpdateProgress(CShort(Math.Round(userCount / totalUsers * 100, 0)))
                    End If
                Next

                If userCreationErrors.Count > 0 Then WriteDebugLog($"Creating SQL Query has caused the imports of following users to fail. They either do not exist in SolneZa or they might be incorrect Package ID's. `{String.Join("`, `", userCreationErrors.ToArray)}`")

            End If
        Finally
            ' Finally guarantees that the connection opened with AutoDisconnect off is closed even
            ' when a query or lookup throws.
            tcaDbProvider.Disconnect()
        End Try

        WriteDebugLog("Task Complete: RunCustomSqlQuery")
    End Sub

#End Region

#Region "WaitForLock"

    ''' <summary>
    ''' Blocks until this server owns the WaitForLock database value. An empty value means free; the
    ''' loop claims it, confirms ownership after two randomized pauses, and exits only if its
    ''' ServerId is still stored at the second check.
    ''' </summary>
    Private Sub WaitForLock()
        Dim watch As New Stopwatch()
        watch.Start()

        Do
            Dim currentServerId As String = Utility.GetDatabaseValue("WaitForLock", String.Empty)

            If String.IsNullOrEmpty(currentServerId) Then
                Utility.SetDatabaseValue("WaitForLock", _server.ServerId)

                'We write to the database twice, sleeping for a couple of seconds. 
                'This is done in case multiple servers try to set the value at the same time
                'Should only happen during a race condition and is unlikely to happen outside of a dev environment.

                For vLoop As Integer = 1 To 2
                    ' Random pauses spread competing servers apart, so a later writer overwrites
                    ' the value and the earlier one reads a different id and keeps waiting.
                    Threading.Thread.Sleep(Misc.Random.RandomNumber(3))

                    ' Only the second read decides; a server whose id was overwritten falls
                    ' through and keeps polling.
                    If Utility.GetDatabaseValue("WaitForLock", String.Empty) = CStr(_server.ServerId) AndAlso vLoop = 2 Then
                        Exit Do 'This server can now attain the lock
                    End If
                Next
            End If

            ' The stopwatch is never reset, so once 60 seconds have passed every failed round
            ' clears the value at once instead of sleeping; the next round then finds it empty and
            ' claims it.
            If watch.Elapsed.TotalSeconds >= 60.0 Then
                ReleaseLockAndContinue()
            Else
                Threading.Thread.Sleep(1000)
            End If

        Loop
    End Sub

    ''' <summary>
    ''' Clears the lock value whichever server holds it; the caller's loop carries on afterwards,
    ''' because the Return leaves only this method.
    ''' </summary>
    Private Sub ReleaseLockAndContinue()
        Utility.SetDatabaseValue("WaitForLock", String.Empty)
        Return
    End Sub

#End Region

End Class
#End If
