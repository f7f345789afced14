Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Threading
Imports CleverComponents.InetSuite
Imports SolneZa
Imports SolneZa.Interfaces.Database
Imports SolneZa.Interfaces.Logging
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Mail
Imports SolneZa.SDK.Scripting
Imports SolneZa.SDK.Scripting.Engines
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Integration
Imports SolneZa.SDK.Remote.WebServices
Imports UserResources = SolneZa.SDK.Resources.Objects.User

''' <summary>
''' A task-scheduler step that runs one automation command per call to Start: the command name in
''' Arguments.Command picks one of the private routines below. Each routine reads its settings from
''' the XML in Arguments.Arguments and reports back through SetResponse. Several routines also read
''' Arguments.PreviousStepResponse, so steps can be chained: a backup step's GeneratedFilePaths list
''' feeds a compress step, whose list then feeds an FTP upload step.
''' </summary>
Public Class AutomationProcesses
    Inherits TaskScheduler.ModuleApi.StepBase

    ''' <summary>
    ''' Declared WithEvents so that OnFilePutProgress, bound with Handles Compress.Compressing,
    ''' turns this instance's compression progress into step progress; both CompressFiles branches
    ''' use this shared instance.
    ''' </summary>
    Private WithEvents Compress As New CompressionTools

    ''' <summary>
    ''' Sets Status to Executing, runs the routine picked by the command name, and sets Completed
    ''' only when that routine returns normally. An exception from a routine skips the Completed
    ''' assignment and propagates to the scheduler once the Finally block has logged and released
    ''' the thread connection.
    ''' </summary>
    Public Overrides Sub Start()
        ' Only tags the starting and finishing debug log lines, so the two entries of one run can
        ' be matched when several tasks log at once.
        Dim RequestId As String = Misc.Random.RandomNumber(5)
        Dim NewDbManager As Boolean = False
        Try
            ' The returned flag is kept so the Finally block disconnects the thread connection
            ' only when this call created it; a connection that already existed for the thread is
            ' left open for its owner.
            NewDbManager = DatabaseManager.CreateDatabaseManagerForThread()
            If Utility.IsDebugEnabled Then LogManager.Write($"[{RequestId}] Task {Arguments.TaskId}: {Arguments.Command} - starting, RAM used: {Misc.FileSystem.GetFileSizeFromBytes(Process.GetCurrentProcess.WorkingSet64)}", LogType.Information)
            Me.Status = TaskScheduler.ModuleApi.StepStatus.Executing


            ' The four file- and database-copying commands call UnsafeTasksCheck first, so when
            ' the configuration disables them the exception is raised before any file or database
            ' work starts.
            Select Case Arguments.Command
                Case "CreateUser" : CreateUser()
                Case "DeleteUser" : DeleteUser()
                Case "AddPackage" : AddPackage()
                Case "RemovePackage" : RemovePackage()
                Case "PurgeLogs" : PurgeLogs()
                Case "PerformDatabaseBackup" : UnsafeTasksCheck() : PerformDatabaseBackup()
                Case "PerformDatabaseRestore" : UnsafeTasksCheck() : PerformDatabaseRestore()
                Case "CompressFiles" : UnsafeTasksCheck() : CompressFiles()
                Case "BackupFilesToFTP" : UnsafeTasksCheck() : BackupFilesToFTP()
                Case "PerformDatabaseMaintenance" : PerformDatabaseMaintenance()
                Case "RunScript" : RunScript()
                Case "UpdateSolneZa" : UpdateSolneZa()
                ' An unrecognised command marks the step as Error and throws
                ' NotImplementedException carrying the command text, so the scheduler log shows
                ' exactly which name was sent.
                Case Else
                    Me.Status = TaskScheduler.ModuleApi.StepStatus.[Error]
                    Throw New NotImplementedException(Arguments.Command)
            End Select

            Me.Status = TaskScheduler.ModuleApi.StepStatus.Completed

        Finally

            If Utility.IsDebugEnabled Then LogManager.Write($"[{RequestId}] Task {Arguments.TaskId}: {Arguments.Command} - finished, RAM used: {Misc.FileSystem.GetFileSizeFromBytes(Process.GetCurrentProcess.WorkingSet64)}", LogType.Information)
            ' Runs on both success and failure, so a connection opened by
            ' CreateDatabaseManagerForThread above is never left attached to the pooled scheduler
            ' thread.
            If NewDbManager Then DatabaseManager.DisconnectThreadConnection()

        End Try

    End Sub

    ''' <summary>
    ''' Stops a task that can be unsafe (database backup or restore, compressing files, FTP
    ''' upload) while the panel's setting DisableUnsafeTasks is on.
    ''' </summary>
    Private Sub UnsafeTasksCheck()
        ' The stored setting defaults to the text of False when absent, and CBool turns a stored
        ' "True" or "False" into the flag; a stored value that is not a Boolean string makes CBool
        ' throw InvalidCastException, which also stops the task.
        If CBool(Utility.GetDatabaseValue("DisableUnsafeTasks", CStr(False))) Then
            Throw New Exception($"Task {Arguments.Command} is disabled: unsafe tasks are turned off in the configuration.")
        End If
    End Sub

    ''' <summary>
    ''' Builds a user from a serialized DataTable, saves it, and returns the new UserId plus
    ''' namespace strings in the response. Any welcome mail is not sent here; the built messages are
    ''' placed in the response under Mail for whatever consumes the step's result.
    ''' </summary>
    Private Sub CreateUser()

        ' Arguments.Arguments must hold XML that ObjectXml can turn back into a DataTable with the
        ' user's columns; it is assigned as the object's data without further checks.
        Dim UserData As DataTable = ObjectXml.XmlToObject(Arguments.Arguments, GetType(DataTable))
        Dim NewUser As New User
        NewUser.ObjectData = UserData
        NewUser.RowStatus = RowStatus.[New]
        ' GenerateKey and Save run before any read of UserId, so the response and the namespace
        ' strings below use the identifier the saved row ended up with.
        NewUser.GenerateKey()
        NewUser.Save()

        Dim Response As New XmlField

        Response.SetValue("UserId", NewUser.UserId)
        ' Both namespace values have the same shape; for a UserId of 42 each becomes
        ' Namespace=UserId.42.
        Response.SetValue("UserNamespace", $"Namespace=UserId.{NewUser.UserId}")
        Response.SetValue("ObjectNamespace", $"Namespace=UserId.{NewUser.UserId}")

        Dim messages As New List(Of MailMessage)
        ' Loads mail template 1 of the Users module for the new user's owner; ScriptUtility gets
        ' the new user as its only object so the template can refer to it.
        Dim CustomMailMessage As New CustomMailTemplate("Users", 1, NewUser.OwnerId)
        Dim ue As New ScriptUtility(New ObjectList(New ObjectBase() {NewUser}))
        Dim mt As MailTemplate = CustomMailMessage.Template
        ' VB And does not short-circuit, so mt.IsValid is evaluated even when the template is
        ' disabled; both must be true before a message is built.
        If CustomMailMessage.Enabled And mt.IsValid Then
            Dim CI As New CompanyInfo(CustomMailMessage.UserId)
            Dim mm As MailMessage
            ' The last argument is True only when the new user's owner is the system user or the
            ' system admin user.
            mm = ue.ProcessDynamicMailTemplate(CI, Nothing, Nothing, mt, NewUser.OwnerId = SecurityManager.SystemUserId Or NewUser.OwnerId = SecurityManager.SystemAdminUserId)
            mm.AddTo(NewUser)
            messages.Add(mm)
        End If

        ' Mail is always written, holding either one message or an empty list, so readers of the
        ' response can rely on the key being present.
        Response.SetObject("Mail", messages)

        ' Runs after the mail message has been built, so the template processing above still had
        ' the user object before ClearDecrytablePassword is called; an empty password skips the
        ' call.
        If New SecurityConfig().DisableDecryptablePasswords And Not String.IsNullOrEmpty(NewUser.Password) Then
            NewUser.ClearDecrytablePassword()
        End If

        SetResponse(Response.ToString)
        UpdateProgress(100)

    End Sub

    ''' <summary>
    ''' Logs who asked for the deletion, removes the user's log files, deletes the user, and returns
    ''' the namespace so later steps can clean up objects filed under it.
    ''' </summary>
    Private Sub DeleteUser()

        Dim Fields As New XmlField(Arguments.Arguments)
        ' The XmlField value is converted to Integer implicitly; a missing or non-numeric UserId
        ' fails here before anything is deleted.
        Dim UserId As Integer = Fields("UserId")

        Dim DeletedUser As New User(UserId)
        Dim UserNamespace As String = Fields("UserNamespace")

        Dim RequestedBy As String = "System"
        ' Only owners with an id above SystemAdminUserId are looked up by name; lower ids, or an
        ' owner that Find cannot locate, leave the requester recorded as System.
        If Arguments.TaskOwnerId > SecurityManager.SystemAdminUserId Then
            Dim TaskOwner As New User
            TaskOwner.UserId = Arguments.TaskOwnerId
            If TaskOwner.Find() Then
                RequestedBy = TaskOwner.UserName
            End If
        End If
        ' Written at Security level before any file or record is removed, so the request is on
        ' record even if a later step throws.
        LogManager.Write(String.Format("Deleting user {0} ({1}), requested by {2}", DeletedUser.UserId, DeletedUser.UserName, RequestedBy), LogType.Security)

        ' An empty namespace from the caller is replaced so the response never carries an empty
        ' namespace value.
        If String.IsNullOrEmpty(UserNamespace) Then
            UserNamespace = "Namespace=Deleted"
        End If

        ' GetFullPath resolves a relative SolneZaLogs setting against the process's current
        ' directory; when the folder is missing, both log-cleaning passes are skipped and only the
        ' database delete runs.
        Dim LogFolder As New DirectoryInfo(Path.GetFullPath(Utility.AppSettings("SolneZaLogs")))
        If LogFolder.Exists Then
            ' With the logs at C:\Logs and UserId 42 this is C:\Logs\UserLogs\42; every file under
            ' it, in any depth, is deleted, but the folders themselves are left in place.
            Dim UserLogsFolder As New DirectoryInfo(Path.Combine(Path.Combine(LogFolder.FullName, "UserLogs"), CStr(UserId)))
            If UserLogsFolder.Exists Then
                For Each UserLogFiles In UserLogsFolder.GetFiles("*", SearchOption.AllDirectories)
                    UserLogFiles.Delete()
                Next
            End If
            UpdateProgress(25)
            ' For the same example this is C:\Logs\UserModuleLogs\Modules\42, cleaned the same
            ' way: files only, recursively.
            Dim UserModuleLogsFolder As New DirectoryInfo(Path.Combine(Path.Combine(Path.Combine(LogFolder.FullName, "UserModuleLogs"), "Modules"), CStr(UserId)))
            If UserModuleLogsFolder.Exists Then
                For Each UserModuleLogFiles In UserModuleLogsFolder.GetFiles("*", SearchOption.AllDirectories)
                    UserModuleLogFiles.Delete()
                Next
            End If
            UpdateProgress(50)
        End If
        ' The database record goes last, after the log files, and DestroyDbReference releases the
        ' object's database link once it is no longer needed.
        DeletedUser.Delete()
        DeletedUser.DestroyDbReference()
        Dim Response As New XmlField

        ' The namespace is echoed under two keys so a following step can use either name to find
        ' objects belonging to the removed user.
        Response.SetValue("UserNamespace", UserNamespace)
        Response.SetValue("ObjectNamespace", UserNamespace)

        SetResponse(Response.ToString)

        UpdateProgress(100)

    End Sub

    ''' <summary>
    ''' Attaches a package to a user as an active, billable UserPackage, stores its auto-approve and
    ''' auto-install settings, and builds the notification mail, which is returned under Mail rather
    ''' than sent.
    ''' </summary>
    Private Sub AddPackage()

        Dim Response As New XmlField
        Dim Fields As New XmlField(Arguments.Arguments)
        Dim CurrentUser As User
        ' A UserId of 0 means the user was created by the previous step in the chain (for example
        ' CreateUser), so its UserId is read from that response and copied into this response for
        ' the step after this one.
        If CInt(Fields("UserId")) = 0 Then
            Dim PreviousStepResponse As New XmlField(Arguments.PreviousStepResponse)
            CurrentUser = New User(CInt(PreviousStepResponse.GetValue("UserId")))
            Response.SetValue("UserId", CurrentUser.UserId)
        Else
            CurrentUser = New User(CInt(Fields("UserId")))
        End If

        Dim CurrentPackage As New Package(CInt(Fields("PackageId")))
        UpdateProgress(50)
        Dim NewUserPackage As New UserPackage
        NewUserPackage.UserId = CurrentUser.UserId
        NewUserPackage.PackageId = CurrentPackage.PackageId
        NewUserPackage.Status = PackageStatus.Active
        NewUserPackage.BillingStatus = BillingStatus.Active
        ' BillingId is assigned only when the argument is present, otherwise the new package keeps
        ' whatever default UserPackage gives it.
        If Fields("BillingId") IsNot Nothing Then
            NewUserPackage.BillingId = Fields("BillingId")
        End If
        ' Key generation and Save come before the module settings, because GetModuleSettings and
        ' SaveModuleSettings work on the saved package.
        NewUserPackage.GenerateKey()
        NewUserPackage.Save()
        ' Both flags live in the settings block named AutoApprovePackage; each is overwritten only
        ' when the caller supplied it, so absent flags keep the stored values.
        Dim Settings As XmlField = NewUserPackage.GetModuleSettings("AutoApprovePackage")
        If Fields("AutoApprovePackage") IsNot Nothing Then
            Settings("AutoApprovePackage") = Fields("AutoApprovePackage")
        End If

        If Fields("AutoInstallPackage") IsNot Nothing Then
            Settings("AutoInstallPackage") = Fields("AutoInstallPackage")
        End If

        NewUserPackage.SaveModuleSettings("AutoApprovePackage", Settings)

        ' The database links are released here, yet the three objects are still used below for
        ' their loaded properties (such as MailTemplateId) and as template data.
        NewUserPackage.DestroyDbReference()
        CurrentUser.DestroyDbReference()
        CurrentPackage.DestroyDbReference()

        Dim messages As New List(Of MailMessage)
        ' First looks for the template named by the package's MailTemplateId among the system
        ' user's Users templates; when Find fails it falls back to template 3 of the same module.
        Dim CustomMailMessage As New CustomMailTemplate
        CustomMailMessage.ModuleId = "Users"
        CustomMailMessage.UserId = SecurityManager.SystemUserId
        CustomMailMessage.TemplateId = CurrentPackage.MailTemplateId
        If CustomMailMessage.Find = False Then
            CustomMailMessage = New CustomMailTemplate("Users", 3, SecurityManager.SystemUserId)
        End If
        ' Unlike CreateUser, the nested Ifs here only read Template and IsValid when the template
        ' is enabled.
        If CustomMailMessage.Enabled Then
            Dim mt As MailTemplate = CustomMailMessage.Template
            If mt.IsValid Then
                ' The template sees the user, the package and the new user package, in that order,
                ' as its data objects.
                Dim ue As New ScriptUtility(New ObjectList(New ObjectBase() {CurrentUser, CurrentPackage, NewUserPackage}))
                Dim CI As New CompanyInfo(CustomMailMessage.UserId)
                Dim mm As MailMessage
                mm = ue.ProcessDynamicMailTemplate(CI, Nothing, Nothing, mt, CurrentUser.OwnerId = SecurityManager.SystemUserId Or CurrentUser.OwnerId = SecurityManager.SystemAdminUserId)
                mm.AddTo(CurrentUser)
                messages.Add(mm)
            End If
        End If

        Response.SetObject("Mail", messages)

        CustomMailMessage.DestroyDbReference()

        SetResponse(Response.ToString)
        UpdateProgress(100)

    End Sub

    ''' <summary>
    ''' Deletes a user package and, when asked, the user who owned it, after asking the user's
    ''' modules to remove website files.
    ''' </summary>
    Private Sub RemovePackage()

        Dim Response As New XmlField
        Dim Fields As New XmlField(Arguments.Arguments)

        UpdateProgress(50)
        ' The user is loaded before the package is deleted because the user id is only known from
        ' the package record.
        Dim DeleteUserPackage As New UserPackage(CInt(Fields("UserPackageId")))
        Dim CurrentUser As New User(DeleteUserPackage.UserId)
        DeleteUserPackage.Delete()
        DeleteUserPackage.DestroyDbReference()

        ' Both conditions are evaluated (VB And); the user is only considered for deletion when
        ' DeleteUser is true and the account type is UserType.User, otherwise only the package is
        ' removed.
        If CBool(Fields("DeleteUser")) And CurrentUser.UserType = UserType.User Then
            Dim deleteFiles As Boolean = Fields("DeleteFilesAfterArchive")
            Dim deleted As Boolean = False
            ' Each CommandResponse comes from the DeleteWebsiteFiles module command. The first Ok
            ' response decides the outcome: with DeleteFilesAfterArchive set, the loop sets
            ' deleted and stops, so the user record below is kept; without it, the module's name
            ' is looked up and an exception reports that the user still has services there. Non-Ok
            ' responses are passed over.
            For Each response2 As CommandResponse In CType(CurrentUser.ExecuteModuleCommand("DeleteWebsiteFiles"), List(Of CommandResponse))
                If response2.ReturnStatus = ReturnStatus.Ok Then
                    If deleteFiles Then
                        deleted = True
                        Exit For
                    Else
                        Dim ErrorMod As New SolneZaModule
                        ErrorMod.ModuleId = response2.ModuleId
                        ErrorMod.Find()
                        ErrorMod.DestroyDbReference()
                        Throw New Exception(UserResources.Message_CantDeleteUserHasServicesFormat(CurrentUser.UserName, CurrentUser.UserId, ErrorMod.Name))
                    End If
                End If
            Next
            ' Reached when no Ok response was seen (or DeleteFilesAfterArchive was off and none
            ' came back Ok); the user record is then deleted, and a False result from Delete
            ' becomes an exception.
            If deleted = False Then
                If CurrentUser.Delete() Then
                    CurrentUser.DestroyDbReference()
                    WriteLog(UserResources.Message_DeletedUser)
                Else
                    CurrentUser.DestroyDbReference()
                    Throw New Exception(UserResources.Message_DeleteError)
                End If
            End If
        Else
            CurrentUser.DestroyDbReference()
        End If

        ' The response is an empty XmlField, so a following step gets no values from this one.
        SetResponse(Response.ToString)
        UpdateProgress(100)

    End Sub

    ''' <summary>
    ''' Deletes log files older than the Days argument. Age is the whole-day difference between a
    ''' file's last write time and the current time; with Days = 30, a file 31 days old is deleted
    ''' and one 30 days old is kept. Days = 0 removes everything at least a day old.
    ''' </summary>
    Private Sub PurgeLogs()

        Dim Fields As New XmlField(Arguments.Arguments)
        Dim Days As Integer = Fields("Days")

        Dim UserLogFolder As New DirectoryInfo(
            Path.GetFullPath(
                Path.Combine(
                    Utility.GetLogPath(), "UserLogs")))

        Dim filesDeleted As Integer = 0

        ' The UserLogs pass checks for the folder first, so a missing UserLogs directory is simply
        ' skipped.
        If UserLogFolder.Exists Then
            For Each fi As FileInfo In UserLogFolder.GetFiles("*.*", SearchOption.AllDirectories)
                If DateDiff(DateInterval.Day, fi.LastWriteTime, Date.Now.ToUniversalTime) > Days Then
                    ' Read-only files would make FileInfo.Delete throw
                    ' UnauthorizedAccessException, so the attribute is cleared first.
                    fi.IsReadOnly = False
                    fi.Delete()
                    filesDeleted += 1
                End If
            Next
        End If

        ' This pass has no Exists check, so the log path itself must exist; GetFiles throws
        ' DirectoryNotFoundException otherwise. It walks every subfolder, UserLogs included, with
        ' the same age rule.
        Dim solnezaFolder As New DirectoryInfo(Path.GetFullPath(Utility.GetLogPath()))
        For Each fi As FileInfo In solnezaFolder.GetFiles("*.*", SearchOption.AllDirectories)
            If DateDiff(DateInterval.Day, fi.LastWriteTime, Date.Now.ToUniversalTime) > Days Then
                fi.IsReadOnly = False
                fi.Delete()
                filesDeleted += 1
            End If
        Next

        ' Uses the same age rule and read-only handling, limited to html files.
        For Each fi As FileInfo In solnezaFolder.GetFiles("*.html", SearchOption.AllDirectories)
            If DateDiff(DateInterval.Day, fi.LastWriteTime, Date.Now.ToUniversalTime) > Days Then
                fi.IsReadOnly = False
                fi.Delete()
                filesDeleted += 1
            End If
        Next

        ' Uses the same rule, limited to zip files; all passes add to one counter, which is logged
        ' at the end.
        For Each fi As FileInfo In solnezaFolder.GetFiles("*.zip", SearchOption.AllDirectories)
            If DateDiff(DateInterval.Day, fi.LastWriteTime, Date.Now.ToUniversalTime) > Days Then
                fi.IsReadOnly = False
                fi.Delete()
                filesDeleted += 1
            End If
        Next

        ' The logged count covers every pass together, not each folder separately.
        WriteLog(String.Format("Deleted {0} logs", filesDeleted))

    End Sub

    ''' <summary>
    ''' Dumps the current database into a .sql file, optionally purging old backups first, and
    ''' appends the file's path to the GeneratedFilePaths list inherited from the previous step so a
    ''' compress or upload step can pick it up.
    ''' </summary>
    Private Sub PerformDatabaseBackup()

        WriteLog("Starting performing database backup. This may take some time...")
        Dim Fields As New XmlField(Arguments.Arguments)
        Dim BackupFolder As String = Fields("BackupFolder")
        Dim BackupFileName As String = Fields("BackupFileName")

        ' GetValue supplies defaults, so an absent PurgeOldBackups is False and an absent
        ' PurgeFilesOlderThan is 0; either default disables purging.
        Dim PurgeOldBackups As Boolean = Fields.GetValue("PurgeOldBackups", False)
        Dim PurgeFilesOlderThan As Integer = Fields.GetValue("PurgeFilesOlderThan", 0)
        Dim ScriptWithOwner As Boolean = Fields("ScriptWithOwner")

        ' Defaults: the temporary path as folder, and a name made of a 14-digit local timestamp
        ' (year down to seconds, invariant culture) followed by .sql.
        If String.IsNullOrEmpty(BackupFolder) Then BackupFolder = Utility.GetTempPath()
        If String.IsNullOrEmpty(BackupFileName) Then BackupFileName = String.Format("{0}.sql", Now.ToString("yyyyMMddHHmmss", CultureInfo.InvariantCulture))

        Dim db As IDatabaseProvider = DatabaseManager.CreateDatabaseManager

        Dim backupDir As New DirectoryInfo(BackupFolder)
        ' Purging needs an existing folder, PurgeOldBackups on and a positive age. It looks at zip
        ' files only, so the .sql dumps this routine writes are never purged here; with
        ' PurgeFilesOlderThan = 7 a zip last written 8 days ago is removed.
        If backupDir.Exists And PurgeOldBackups And PurgeFilesOlderThan > 0 Then
            For Each bakFile As FileInfo In backupDir.GetFiles("*.zip", SearchOption.AllDirectories)
                If DateDiff(DateInterval.Day, bakFile.LastWriteTime, Date.Now.ToUniversalTime) > PurgeFilesOlderThan Then
                    bakFile.IsReadOnly = False
                    bakFile.Delete()
                End If
            Next
        End If

        Dim backupFilePath As String = Path.Combine(BackupFolder, BackupFileName)

        WriteLog(String.Format("Backup location: {0}", backupFilePath))

        Dim s As Stopwatch = New Stopwatch
        s.Start()
        ' FileMode.Create replaces a file of the same name, so rerunning with a fixed
        ' BackupFileName overwrites the earlier dump.
        Using Stream As New FileStream(Path.Combine(BackupFolder, BackupFileName), FileMode.Create)
            db.DumpDatabase(ScriptWithOwner, Stream)
            Stream.Close()
        End Using
        s.Stop()

        ' Builds the outgoing list from the previous step's list: with a previous list of one path
        ' it grows to two and the new dump goes last; with no previous response the empty array
        ' grows to a single slot; a Nothing value from the previous response becomes a fresh
        ' one-slot array.
        Dim generatedBackupFilePaths As String() = New String() {}
        If Not String.IsNullOrEmpty(Arguments.PreviousStepResponse) Then
            Dim prevStep As XmlField = New XmlField(Arguments.PreviousStepResponse)
            generatedBackupFilePaths = prevStep("GeneratedFilePaths")
        End If

        If generatedBackupFilePaths Is Nothing Then
            generatedBackupFilePaths = New String(0) {}
        Else
            ' ReDim Preserve to index Length adds exactly one slot at the end while keeping the
            ' earlier paths.
            ReDim Preserve generatedBackupFilePaths(generatedBackupFilePaths.Length)
        End If

        generatedBackupFilePaths(generatedBackupFilePaths.Length - 1) = backupFilePath

        Dim response As XmlField = New XmlField
        response("GeneratedFilePaths") = generatedBackupFilePaths

        SetResponse(response.ToString)
        ' The elapsed time covers only the dump itself, since the stopwatch runs around the file
        ' write and not the purge.
        WriteLog(String.Format("Backup performed in: {0}", s.Elapsed.ToString))

    End Sub

    ''' <summary>
    ''' Copies every table of the current database, row by row as generated INSERT statements, into
    ''' a target database named by the arguments. The target must have no tables; its schema is
    ''' created first, and its version must match the running installation before any data is
    ''' copied.
    ''' </summary>
    Private Sub PerformDatabaseRestore()

        Dim previousCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Dim db As IDatabaseProvider = DatabaseManager.CreateDatabaseManager()
        Dim DbTemp As IDatabaseProvider = Nothing
        Dim Fields As New XmlField(Arguments.Arguments)
        Dim tableName As String
        Dim columnIndex As Integer
        Dim FieldValue As Object

        ' Outside debug mode the current database must be SQL Server; the check runs before any
        ' connection to the target is made.
        If Not Utility.IsDebugEnabled() AndAlso db.DatabaseEngineId <> "SqlServer" Then
            Throw New Exception("You can only restore a database backup to Microsoft SQL Server")
        End If

        ' The password argument is stored encrypted and decrypted only for this connection string;
        ' the same value fills both Database and Initial Catalog, and Port is left empty.
        Dim connectionString As String = String.Format("Database={0};Initial Catalog={0};User Id={1};Password={2};Server={3};Port={4}",
             Fields("Database"), Fields("Username"), Encryption.DecryptString128Bit(Fields("Password")), Fields("Server"), String.Empty)

        ' The target provider class is created by its assembly-qualified name with True as the
        ' single constructor argument; GetType's throwOnError of True raises an exception if that
        ' assembly cannot be loaded.
        DbTemp = CType(Activator.CreateInstance(Type.GetType("SolneZa.DatabaseProviders.MySql.MySqlConnectorManager, SolneZa.DatabaseProviders.MySql", True), BindingFlags.Default, Nothing, New Object() {True}, Nothing), IDatabaseProvider)
        ' AutoDisconnect is off so the one target connection stays open across the many statements
        ' below; it is closed explicitly in the Finally block.
        DbTemp.AutoDisconnect = False

        DbTemp.Connect(connectionString)

        ' Any existing table in the target stops the restore. This check sits before the Try, so
        ' it disconnects the target itself before throwing.
        If DbTemp.Tables.Rows.Count > 0 Then
            DbTemp.Disconnect()
            Throw New Exception("Cannot restore to an existing SolneZa database. Please select an empty database to restore to.")
        End If

        Try
            ' Non-string, non-date values are turned into SQL text by String.Format below, which
            ' uses the current culture; with the invariant culture a value of 1.5 is written as
            ' 1.5 and not 1,5.
            Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
            Dim clearOwner As Boolean = Fields("ClearOwner")

            WriteLog("Creating new database. This may take some time.")
            ' ImportDatabaseIfEmpty creates the schema in the empty target, so the tblConfig row
            ' read next comes from that freshly created database.
            DbTemp.ImportDatabaseIfEmpty()

            ' Rows(0)(0) assumes the version key exists; if the query returns no rows, indexing
            ' throws before any table is copied.
            Dim backupVer As String = DbTemp.Execute("SELECT [Value] FROM [dbo].[tblConfig] WHERE [Key] = 'ModuleVersion_SolneZa'").Rows(0)(0)

            If Utility.GetDatabaseValue("ModuleVersion_SolneZa") <> backupVer Then
                Throw New Exception(String.Format("Database version mismatch! Current SolneZa database version is {0} but the database backup was performed on SolneZa version {1}. Please update current SolneZa version on the Update SolneZa page in SystemAdmin.", Utility.GetDatabaseValue("ModuleVersion_SolneZa"), backupVer))
            End If

            ' The first column of each row in db.Tables is taken as the table name. Tables whose
            ' names contain frkComments are skipped entirely, and tables ending in frkOwner are
            ' skipped unless ClearOwner is set.
            For Each TableRow As DataRow In db.Tables.Rows
                tableName = TableRow.Item(0)
                If tableName.IndexOf("frkComments") = -1 Then
                    If clearOwner = False AndAlso tableName.EndsWith("frkOwner", StringComparison.InvariantCultureIgnoreCase) Then
                        Continue For
                    End If
                    WriteLog(String.Format("Restoring table {0}", tableName))

                    ' Delete all rows of the table before restoring to prevent primary key violation
                    DbTemp.ExecuteNonQuery(String.Format("DELETE FROM {0}", tableName))
                    ' Get backup table schema
                    Dim cmd As IDbCommand = db.Connection.CreateCommand()
                    ' WITH(NOLOCK) is a SQL Server hint that reads without taking shared locks, so
                    ' the copy does not block other users of the live database.
                    cmd.CommandText = String.Format("SELECT * FROM {0} WITH(NOLOCK)", tableName)
                    Using cmd
                        Using reader As IDataReader = cmd.ExecuteReader
                            Dim schemaTable As DataTable = reader.GetSchemaTable()
                            ' Create insert template
                            Dim tableCount As Integer = 0
                            Dim insertSQL As StringBuilder = Nothing
                            Dim insertTemplate As String = Nothing
                            insertSQL = New StringBuilder(String.Format("INSERT INTO {0} (", tableName))
                            tableCount = schemaTable.Rows.Count

                            For columnIndex = 0 To schemaTable.Rows.Count - 1
                                If columnIndex > 0 Then insertSQL.Append(",")
                                insertSQL.Append(schemaTable.Rows(columnIndex)("ColumnName"))
                            Next
                            insertSQL.Append(") VALUES (")
                            For columnIndex = 0 To schemaTable.Rows.Count - 1
                                If columnIndex > 0 Then insertSQL.Append(",")
                                ' The doubled braces produce literal braces, so column 2 adds {2},
                                ' which String.Format later replaces with that column's SQL text.
                                insertSQL.AppendFormat("{{{0}}}", columnIndex)
                            Next
                            insertSQL.Append(")")
                            insertTemplate = insertSQL.ToString
                            While reader.Read
                                Dim tempVars() As Object
                                ' One slot per schema column; the loop below fills
                                ' reader.FieldCount slots, and both counts describe the same
                                ' result set.
                                ReDim tempVars(tableCount - 1)

                                For j As Integer = 0 To reader.FieldCount - 1
                                    Try
                                        FieldValue = reader.GetValue(j)
                                    Catch ex As OverflowException
                                        If tableName = "tblAutomatedTasks" Then
                                            FieldValue = 0
                                        Else
                                            Throw
                                        End If

                                    End Try

                                    ' Strings are quoted after PrepareSqlValue from the target
                                    ' provider, dates use the target's quote characters and
                                    ' format, DBNull becomes the literal NULL, and any other value
                                    ' relies on its string form under the invariant culture.
                                    If TypeOf FieldValue Is String Then
                                        tempVars(j) = String.Format("'{0}'", DbTemp.PrepareSqlValue(CType(FieldValue, String)))
                                    ElseIf TypeOf FieldValue Is DateTime Then
                                        tempVars(j) = String.Format("{0}{1}{2}", DbTemp.DateTimeStartQuote, CType(FieldValue, Date).ToString(DbTemp.DateTimeFormat, CultureInfo.InvariantCulture.DateTimeFormat), DbTemp.DateTimeEndQuote)
                                    ElseIf TypeOf FieldValue Is DBNull Then
                                        tempVars(j) = "NULL"
                                    Else
                                        tempVars(j) = FieldValue
                                    End If
                                Next

                                ' String.Format does not re-parse its arguments, so braces inside
                                ' column values reach the SQL unchanged.
                                Dim query As String = String.Format(insertTemplate, tempVars)

                                Try
                                    DbTemp.ExecuteNonQuery(query)
                                Catch e As Exception
                                    ' Exceptions whose message contains Violation of (such as a
                                    ' duplicate key) are ignored and that row is skipped; any
                                    ' other failure aborts the restore.
                                    If e.Message.IndexOf("Violation of") = -1 Then
                                        Throw
                                    End If
                                End Try

                            End While
                        End Using
                    End Using
                    ' After tblConfig is copied, version, status and fail-count keys are removed
                    ' from the target. In LIKE, the underscore is a one-character wildcard, so
                    ' %_version matches any key with at least one character before version, with
                    ' or without a literal underscore.
                    If tableName = "tblConfig" Then
                        DbTemp.ExecuteNonQuery("DELETE FROM [tblConfig] WHERE [Key] = 'SolneZaVersion' OR [Key] LIKE '%_version' OR [Key] LIKE '%_status' OR [Key] LIKE '%_failCount'")
                    End If
                End If
            Next

            ' Any leftover Database.bak in the SolneZaLogs folder is removed once all tables are
            ' copied.
            Dim backupFilePath As String = Path.Combine(Utility.AppSettings("SolneZaLogs"), "Database.bak")

            If File.Exists(backupFilePath) Then
                File.Delete(backupFilePath)
            End If

            Dim response As XmlField = New XmlField
            response.SetValue("UserNamespace", Fields("GeneratedFilePaths"))
            response.SetValue("ObjectNamespace", Fields("GeneratedFilePaths"))
            SetResponse(response.ToString)
        Finally
            ' Runs whether the copy finished or failed: the thread's original culture is put back,
            ' because the pooled thread is reused by other tasks, and the single target connection
            ' is closed.
            Thread.CurrentThread.CurrentCulture = previousCulture
            DbTemp.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' Builds an archive and returns the updated GeneratedFilePaths list. CompressType 0 archives
    ''' the paths passed from the previous step. CompressType 1 archives SourcePath, which may be a
    ''' file, a folder, or a folder path ending in a search pattern. Other CompressType values do no
    ''' work and return the inherited list.
    ''' </summary>
    Private Sub CompressFiles()

        Dim Fields As New XmlField(Arguments.Arguments)
        Dim CompressType As Integer = Fields("CompressType")
        Dim SourcePath As String = Fields("SourcePath")
        Dim DestinationFolder As String = Fields("DestinationFolder")
        Dim ArchiveName As String = Fields("ArchiveName")
        Dim ArchivePassword As String = Fields("ArchivePassword")
        Dim ArchiveExtension As String = Fields("ArchiveExtension")
        Dim DeleteSourceFiles As Boolean = Fields("DeleteSourceFiles")
        Dim s As New Stopwatch
        Dim generatedFilePaths As String() = New String() {}

        ' HasValue guards the lookup, so a previous response without the key leaves the empty
        ' array in place.
        If Not String.IsNullOrEmpty(Arguments.PreviousStepResponse) Then
            Dim prevStep As New XmlField(Arguments.PreviousStepResponse)
            If prevStep.HasValue("GeneratedFilePaths") Then
                generatedFilePaths = prevStep("GeneratedFilePaths")
            End If
        End If

        Select Case CompressType
            Case 0
                ' With no inherited paths, type 0 does nothing; the response then repeats the
                ' empty list and the logged time is zero.
                If generatedFilePaths IsNot Nothing AndAlso generatedFilePaths.Length > 0 Then
                    Dim archiveFileName As String = Nothing
                    Dim rootFolder As String
                    ' The archive root comes from the first path only: a file gives its own
                    ' folder, a folder gives its parent. Every other path is stored relative to
                    ' that root, so with a first path C:\Bak\db.sql, the path C:\Bak\sub\x is
                    ' stored as sub\x.
                    If File.Exists(generatedFilePaths(0)) Then
                        Dim firstFile As New FileInfo(generatedFilePaths(0))
                        rootFolder = firstFile.Directory.FullName
                    ElseIf Directory.Exists(generatedFilePaths(0)) Then
                        Dim firstFolder As New DirectoryInfo(generatedFilePaths(0))
                        rootFolder = firstFolder.Parent.FullName
                    Else
                        Throw New Exception(String.Format("File or folder not found: {0}", generatedFilePaths(0)))
                    End If

                    If String.IsNullOrEmpty(DestinationFolder) Then
                        DestinationFolder = rootFolder
                    ElseIf Not Directory.Exists(DestinationFolder) Then
                        Directory.CreateDirectory(DestinationFolder)
                    End If

                    ' Naming, with ArchiveExtension .zip: one inherited path C:\Bak\db.sql and no
                    ' name gives db.zip; several paths give Backup- plus a 14-digit timestamp and
                    ' .zip; the name nightly gives nightly.zip; nightly.ZIP is kept as given
                    ' because the suffix test ignores case.
                    If String.IsNullOrEmpty(ArchiveName) Then
                        If generatedFilePaths.Length = 1 Then
                            archiveFileName = String.Format("{0}{1}", Path.GetFileNameWithoutExtension(generatedFilePaths(0)), ArchiveExtension)
                        Else
                            archiveFileName = String.Format("Backup-{0}{1}", Now.ToString("yyyyMMddHHmmss", CultureInfo.InvariantCulture), ArchiveExtension)
                        End If
                    ElseIf ArchiveName.EndsWith(ArchiveExtension, StringComparison.OrdinalIgnoreCase) Then
                        archiveFileName = ArchiveName
                    Else
                        archiveFileName = String.Format("{0}{1}", ArchiveName, ArchiveExtension)
                    End If

                    Dim archiveFilePath As String = Path.Combine(DestinationFolder, archiveFileName)
                    ' The relative names go into a copy, so generatedFilePaths keeps the absolute
                    ' paths needed for deleting sources and for the response.
                    Dim relativePaths(generatedFilePaths.Length - 1) As String
                    Array.Copy(generatedFilePaths, relativePaths, generatedFilePaths.Length)
                    For i As Integer = 0 To relativePaths.Length - 1
                        ' Both sides pass through GetFullPath first, so relative or
                        ' mixed-separator inputs are normalised before the relative path is
                        ' computed for the current operating system.
                        relativePaths(i) = Misc.FileSystem.AbsoluteToRelativeFilePath(Path.GetFullPath(rootFolder), Path.GetFullPath(relativePaths(i)), Misc.Server.GetCurrentOperatingSystem())
                    Next

                    s.Start()
                    WriteLog(String.Format("Compressing files to {0}", archiveFilePath))
                    ' Progress from this call reaches UpdateProgress through the Compressing event
                    ' handled by OnFilePutProgress.
                    Compress.Compress(rootFolder, relativePaths, archiveFilePath, ArchivePassword)
                    s.Stop()

                    ' With DeleteSourceFiles the sources are removed and the list shrinks to the
                    ' archive alone; otherwise the archive is appended after the inherited paths.
                    If DeleteSourceFiles Then
                        For Each itemPath As String In generatedFilePaths
                            If File.Exists(itemPath) Then
                                Dim sourceFile As New FileInfo(itemPath)
                                If sourceFile.Exists Then
                                    sourceFile.IsReadOnly = False
                                    sourceFile.Delete()
                                End If
                            ElseIf Directory.Exists(itemPath) Then
                                Dim sourceFolder As New DirectoryInfo(itemPath)
                                ' Read-only flags are cleared on the folder, every file and every
                                ' subfolder so that the recursive Delete(True) is not stopped by a
                                ' read-only entry.
                                sourceFolder.Attributes = sourceFolder.Attributes And Not FileAttributes.ReadOnly
                                For Each subFile As FileInfo In sourceFolder.GetFiles("*", SearchOption.AllDirectories)
                                    subFile.IsReadOnly = False
                                Next
                                For Each subFolder As DirectoryInfo In sourceFolder.GetDirectories("*", SearchOption.AllDirectories)
                                    subFolder.Attributes = subFolder.Attributes And Not FileAttributes.ReadOnly
                                Next
                                sourceFolder.Delete(True)
                            End If
                        Next
                        generatedFilePaths = New String() {archiveFilePath}
                    Else
                        ReDim Preserve generatedFilePaths(generatedFilePaths.Length)
                        generatedFilePaths(generatedFilePaths.Length - 1) = archiveFilePath
                    End If
                End If

            ' Here the sources come from SourcePath, not from the previous step, and the archive
            ' path is always appended to the inherited list, even when the sources are deleted.
            Case 1
                Dim isWildcard As Boolean = False
                Dim archiveFileName As String = Nothing
                Dim sourceFiles As String() = Nothing
                Dim rootFolder As String

                If File.Exists(SourcePath) Then
                    Dim sourceFile As New FileInfo(SourcePath)
                    rootFolder = sourceFile.Directory.FullName
                    If String.IsNullOrEmpty(ArchiveName) Then
                        ' The format places the timestamp before the extension: report.txt with no
                        ' ArchiveName becomes report- plus a 14-digit timestamp plus .zip.
                        archiveFileName = String.Format("{0}-{2}{1}", Path.GetFileNameWithoutExtension(sourceFile.Name), ArchiveExtension, Now.ToString("yyyyMMddHHmmss", CultureInfo.InvariantCulture))
                    ElseIf ArchiveName.EndsWith(ArchiveExtension, StringComparison.OrdinalIgnoreCase) Then
                        archiveFileName = ArchiveName
                    Else
                        archiveFileName = String.Format("{0}{1}", ArchiveName, ArchiveExtension)
                    End If
                    If String.IsNullOrEmpty(DestinationFolder) Then
                        DestinationFolder = sourceFile.Directory.FullName
                    ElseIf Not Directory.Exists(DestinationFolder) Then
                        Directory.CreateDirectory(DestinationFolder)
                    End If
                    sourceFiles = New String() {sourceFile.FullName}
                ElseIf Directory.Exists(SourcePath) Then
                    Dim sourceFolder As New DirectoryInfo(SourcePath)
                    ' Rooting a folder at its parent keeps the folder's own name as the top level
                    ' inside the archive; C:\Data\Site is stored as Site.
                    rootFolder = sourceFolder.Parent.FullName
                    If String.IsNullOrEmpty(ArchiveName) Then
                        archiveFileName = String.Format("{0}-{2}{1}", sourceFolder.Name, ArchiveExtension, Now.ToString("yyyyMMddHHmmss", CultureInfo.InvariantCulture))
                    ElseIf ArchiveName.EndsWith(ArchiveExtension, StringComparison.OrdinalIgnoreCase) Then
                        archiveFileName = ArchiveName
                    Else
                        archiveFileName = String.Format("{0}{1}", ArchiveName, ArchiveExtension)
                    End If
                    If String.IsNullOrEmpty(DestinationFolder) Then
                        DestinationFolder = sourceFolder.Parent.FullName
                    ElseIf Not Directory.Exists(DestinationFolder) Then
                        Directory.CreateDirectory(DestinationFolder)
                    End If
                    sourceFiles = New String() {sourceFolder.FullName}
                Else
                    ' Anything that is neither a file nor a folder is taken as folder plus
                    ' pattern; C:\Logs\*.log searches C:\Logs recursively for *.log. The path must
                    ' contain a backslash or slash, since a LastIndexOfAny result of -1 makes
                    ' Substring throw.
                    isWildcard = True
                    Dim searchFolder As New DirectoryInfo(SourcePath.Substring(0, SourcePath.LastIndexOfAny("\/".ToCharArray())))
                    Dim searchPattern As String = SourcePath.Substring(SourcePath.LastIndexOfAny("\/".ToCharArray()) + 1)
                    rootFolder = searchFolder.FullName
                    If String.IsNullOrEmpty(ArchiveName) Then
                        archiveFileName = String.Format("Backup-{0}{1}", Now.ToString("yyyyMMddHHmmss", CultureInfo.InvariantCulture), ArchiveExtension)
                    ElseIf ArchiveName.EndsWith(ArchiveExtension, StringComparison.OrdinalIgnoreCase) Then
                        archiveFileName = ArchiveName
                    Else
                        archiveFileName = String.Format("{0}{1}", ArchiveName, ArchiveExtension)
                    End If
                    If String.IsNullOrEmpty(DestinationFolder) Then
                        DestinationFolder = searchFolder.FullName
                    ElseIf Not Directory.Exists(DestinationFolder) Then
                        Directory.CreateDirectory(DestinationFolder)
                    End If
                    ' Matching files and matching folders from any depth are collected, growing
                    ' the array one slot per match; with no match at all sourceFiles stays Nothing
                    ' and the check below throws.
                    For Each foundFile As FileSystemInfo In searchFolder.GetFiles(searchPattern, SearchOption.AllDirectories)
                        If sourceFiles Is Nothing Then
                            sourceFiles = New String(0) {}
                        Else
                            ReDim Preserve sourceFiles(sourceFiles.Length)
                        End If
                        sourceFiles(sourceFiles.Length - 1) = foundFile.FullName
                    Next
                    For Each foundFolder As FileSystemInfo In searchFolder.GetDirectories(searchPattern, SearchOption.AllDirectories)
                        If sourceFiles Is Nothing Then
                            sourceFiles = New String(0) {}
                        Else
                            ReDim Preserve sourceFiles(sourceFiles.Length)
                        End If
                        sourceFiles(sourceFiles.Length - 1) = foundFolder.FullName
                    Next
                End If

                Dim archiveFilePath As String = Path.Combine(DestinationFolder, archiveFileName)
                ' Only the pattern branch can leave sourceFiles as Nothing, because the file and
                ' folder branches always set it to a one-element array.
                If sourceFiles Is Nothing Then
                    Throw New Exception("No files found to compress")
                End If
                Dim relativePaths(sourceFiles.Length - 1) As String
                Array.Copy(sourceFiles, relativePaths, sourceFiles.Length)
                For i As Integer = 0 To relativePaths.Length - 1
                    ' No GetFullPath is needed here, because rootFolder and every source path come
                    ' from FullName and are already absolute.
                    relativePaths(i) = Misc.FileSystem.AbsoluteToRelativeFilePath(rootFolder, relativePaths(i), Misc.Server.GetCurrentOperatingSystem())
                Next

                s.Start()
                WriteLog(String.Format("Creating archive {0}", archiveFilePath))
                Compress.Compress(rootFolder, relativePaths, archiveFilePath, ArchivePassword)
                s.Stop()

                If DeleteSourceFiles Then
                    ' For pattern matches, files are deleted in a first pass and matched folders
                    ' only in a second, and a folder is removed only if it is empty by then, so
                    ' folders that still hold non-matching content survive.
                    If isWildcard Then
                        For Each itemPath As String In sourceFiles
                            If File.Exists(itemPath) Then
                                Dim deleteFile As New FileInfo(itemPath)
                                If deleteFile.Exists Then
                                    deleteFile.IsReadOnly = False
                                    deleteFile.Delete()
                                End If
                            End If
                        Next
                        For Each itemPath As String In sourceFiles
                            If Directory.Exists(itemPath) Then
                                Dim emptyFolder As New DirectoryInfo(itemPath)
                                If emptyFolder.GetFileSystemInfos().Length = 0 Then
                                    emptyFolder.Attributes = emptyFolder.Attributes And Not FileAttributes.ReadOnly
                                    emptyFolder.Delete()
                                End If
                            End If
                        Next
                    Else
                        For Each itemPath As String In sourceFiles
                            If File.Exists(itemPath) Then
                                Dim deleteFile As New FileInfo(itemPath)
                                If deleteFile.Exists Then
                                    deleteFile.IsReadOnly = False
                                    deleteFile.Delete()
                                End If
                            ElseIf Directory.Exists(itemPath) Then
                                Dim deleteFolder As New DirectoryInfo(itemPath)
                                deleteFolder.Attributes = deleteFolder.Attributes And Not FileAttributes.ReadOnly
                                For Each subFile As FileInfo In deleteFolder.GetFiles("*", SearchOption.AllDirectories)
                                    subFile.IsReadOnly = False
                                Next
                                For Each subFolder As DirectoryInfo In deleteFolder.GetDirectories("*", SearchOption.AllDirectories)
                                    subFolder.Attributes = subFolder.Attributes And Not FileAttributes.ReadOnly
                                Next
                                deleteFolder.Delete(True)
                            End If
                        Next
                    End If
                End If

                ' The archive path is appended to the inherited list whether or not the sources
                ' were deleted.
                ReDim Preserve generatedFilePaths(generatedFilePaths.Length)
                generatedFilePaths(generatedFilePaths.Length - 1) = archiveFilePath
        End Select

        Dim response As New XmlField
        response("GeneratedFilePaths") = generatedFilePaths
        SetResponse(response.ToString)
        ' The elapsed time covers only the Compress call, since the stopwatch wraps just that
        ' call.
        WriteLog(String.Format("Compression completed in: {0}", s.Elapsed.ToString))

    End Sub

    ''' <summary>
    ''' Uploads files to an FTP server and returns GeneratedFilePaths. UploadType 0 uploads the
    ''' paths inherited from the previous step, UploadType 1 uploads LocalPath (file, folder or
    ''' folder plus pattern), and uploaded items can be deleted afterwards.
    ''' </summary>
    Private Sub BackupFilesToFTP()

        Dim Fields As New XmlField(Arguments.Arguments)
        Dim UploadType As Integer = Fields("UploadType")
        Dim LocalPath As String = Fields("LocalPath")
        ' CStr of a missing value gives an empty string, so RemoteFolder always starts with a
        ' slash: \backups becomes /backups, and an empty setting becomes /. Because it is never
        ' empty, the directory change after Open runs on every upload.
        Dim RemoteFolder As String = "/" & CStr(Fields("RemotePath")).TrimStart("\"c)
        Dim FtpServer As String = Fields("FtpServer")
        Dim FtpUser As String = Fields("FtpUser")
        Dim FtpPassword As String = Fields("FtpPassword")
        Dim DeleteAfterUpload As Boolean = Fields("DeleteAfterUpload")
        Dim s As New Stopwatch
        Dim generatedFilePaths As String() = New String() {}

        If Not String.IsNullOrEmpty(Arguments.PreviousStepResponse) Then
            Dim prevStep As New XmlField(Arguments.PreviousStepResponse)
            generatedFilePaths = prevStep("GeneratedFilePaths")
        End If

        Using ftpClient As New Ftp
            ' Every command sent to the server is passed to ftp_OnCommandSent, which writes it to
            ' the debug log only while debugging is enabled.
            AddHandler ftpClient.CommandSent, AddressOf ftp_OnCommandSent
            ' A server written as host:2121 connects on port 2121, and a bare host uses port 21; a
            ' port part that is not a number makes CInt throw before connecting.
            Dim serverParts As String() = FtpServer.Split(":"c)
            ftpClient.Server = serverParts(0)
            If serverParts.Length > 1 Then
                ftpClient.Port = CInt(serverParts(1))
            Else
                ftpClient.Port = 21
            End If
            ftpClient.PassiveMode = True
            ftpClient.UserName = FtpUser
            ftpClient.Password = FtpPassword
            ftpClient.Open()
            If Not String.IsNullOrEmpty(RemoteFolder) Then
                ftpClient.ChangeCurrentDir(RemoteFolder)
            End If
            WriteLog(String.Format("Connected to FTP server"))

            Select Case UploadType
                Case 0
                    If generatedFilePaths IsNot Nothing Then
                        s.Start()
                        For Each itemPath As String In generatedFilePaths
                            If File.Exists(itemPath) Then
                                Dim uploadFile As New FileInfo(itemPath)
                                ' Files are stored under their bare name in the current remote
                                ' folder, so two local files with the same name in different
                                ' folders land on the same remote name.
                                Using uploadStream As FileStream = uploadFile.OpenRead()
                                    ftpClient.PutFile(uploadStream, uploadFile.Name)
                                    uploadStream.Close()
                                End Using
                            ElseIf Directory.Exists(itemPath) Then
                                Dim uploadFolder As New DirectoryInfo(itemPath)
                                ' Folders are handed to CreateFTPFolder together with the remote
                                ' base folder and the open client.
                                CreateFTPFolder(RemoteFolder, ftpClient, uploadFolder)
                            End If
                        Next
                        s.Stop()

                        ' After a successful upload with DeleteAfterUpload set, the local items
                        ' are removed and the outgoing list is emptied, so later steps receive no
                        ' paths; without it the inherited list passes through unchanged.
                        If DeleteAfterUpload Then
                            For Each itemPath As String In generatedFilePaths
                                If File.Exists(itemPath) Then
                                    Dim deleteFile As New FileInfo(itemPath)
                                    If deleteFile.Exists Then
                                        deleteFile.IsReadOnly = False
                                        deleteFile.Delete()
                                    End If
                                ElseIf Directory.Exists(itemPath) Then
                                    Dim deleteFolder As New DirectoryInfo(itemPath)
                                    deleteFolder.Attributes = deleteFolder.Attributes And Not FileAttributes.ReadOnly
                                    For Each subFile As FileInfo In deleteFolder.GetFiles("*", SearchOption.AllDirectories)
                                        subFile.IsReadOnly = False
                                    Next
                                    For Each subFolder As DirectoryInfo In deleteFolder.GetDirectories("*", SearchOption.AllDirectories)
                                        subFolder.Attributes = subFolder.Attributes And Not FileAttributes.ReadOnly
                                    Next
                                    deleteFolder.Delete(True)
                                End If
                            Next
                            generatedFilePaths = New String() {}
                        End If
                    End If

                ' Source detection mirrors CompressFiles type 1: an existing file or folder
                ' becomes a single entry, and anything else is split into a search folder and a
                ' pattern whose matches, files and folders alike, are collected.
                Case 1
                    Dim isWildcard As Boolean = False
                    Dim sourceFiles As String() = Nothing
                    If File.Exists(LocalPath) Then
                        Dim sourceFile As New FileInfo(LocalPath)
                        sourceFiles = New String() {sourceFile.FullName}
                    ElseIf Directory.Exists(LocalPath) Then
                        Dim sourceFolder As New DirectoryInfo(LocalPath)
                        sourceFiles = New String() {sourceFolder.FullName}
                    Else
                        isWildcard = True
                        Dim searchFolder As New DirectoryInfo(LocalPath.Substring(0, LocalPath.LastIndexOfAny("\/".ToCharArray())))
                        Dim searchPattern As String = LocalPath.Substring(LocalPath.LastIndexOfAny("\/".ToCharArray()) + 1)
                        For Each foundFile As FileSystemInfo In searchFolder.GetFiles(searchPattern, SearchOption.AllDirectories)
                            If sourceFiles Is Nothing Then
                                sourceFiles = New String(0) {}
                            Else
                                ReDim Preserve sourceFiles(sourceFiles.Length)
                            End If
                            sourceFiles(sourceFiles.Length - 1) = foundFile.FullName
                        Next
                        For Each foundFolder As FileSystemInfo In searchFolder.GetDirectories(searchPattern, SearchOption.AllDirectories)
                            If sourceFiles Is Nothing Then
                                sourceFiles = New String(0) {}
                            Else
                                ReDim Preserve sourceFiles(sourceFiles.Length)
                            End If
                            sourceFiles(sourceFiles.Length - 1) = foundFolder.FullName
                        Next
                    End If

                    ' Only the pattern branch can leave sourceFiles as Nothing; the check stops
                    ' the task before any upload when nothing matched.
                    If sourceFiles Is Nothing Then
                        Throw New Exception("No files found to upload")
                    End If

                    s.Start()
                    For Each itemPath As String In sourceFiles
                        If File.Exists(itemPath) Then
                            Dim uploadFile As New FileInfo(itemPath)
                            Using uploadStream As FileStream = uploadFile.OpenRead()
                                ftpClient.PutFile(uploadStream, uploadFile.Name)
                                uploadStream.Close()
                            End Using
                        ElseIf Directory.Exists(itemPath) Then
                            Dim uploadFolder As New DirectoryInfo(itemPath)
                            CreateFTPFolder(RemoteFolder, ftpClient, uploadFolder)
                        End If
                    Next
                    s.Stop()

                    If DeleteAfterUpload Then
                        ' Pattern matches are deleted files first, then matched folders only if
                        ' they are empty afterwards; exact paths are deleted outright, with
                        ' read-only flags cleared beforehand.
                        If isWildcard Then
                            For Each itemPath As String In sourceFiles
                                If File.Exists(itemPath) Then
                                    Dim deleteFile As New FileInfo(itemPath)
                                    If deleteFile.Exists Then
                                        deleteFile.IsReadOnly = False
                                        deleteFile.Delete()
                                    End If
                                End If
                            Next
                            For Each itemPath As String In sourceFiles
                                If Directory.Exists(itemPath) Then
                                    Dim emptyFolder As New DirectoryInfo(itemPath)
                                    If emptyFolder.GetFileSystemInfos().Length = 0 Then
                                        emptyFolder.Attributes = emptyFolder.Attributes And Not FileAttributes.ReadOnly
                                        emptyFolder.Delete()
                                    End If
                                End If
                            Next
                        Else
                            For Each itemPath As String In sourceFiles
                                If File.Exists(itemPath) Then
                                    Dim deleteFile As New FileInfo(itemPath)
                                    If deleteFile.Exists Then
                                        deleteFile.IsReadOnly = False
                                        deleteFile.Delete()
                                    End If
                                ElseIf Directory.Exists(itemPath) Then
                                    Dim deleteFolder As New DirectoryInfo(itemPath)
                                    deleteFolder.Attributes = deleteFolder.Attributes And Not FileAttributes.ReadOnly
                                    For Each subFile As FileInfo In deleteFolder.GetFiles("*", SearchOption.AllDirectories)
                                        subFile.IsReadOnly = False
                                    Next
                                    For Each subFolder As DirectoryInfo In deleteFolder.GetDirectories("*", SearchOption.AllDirectories)
                                        subFolder.Attributes = subFolder.Attributes And Not FileAttributes.ReadOnly
                                    Next
                                    deleteFolder.Delete(True)
                                End If
                            Next
                        End If
                        ' The list is emptied after deletion, which also drops any paths inherited
                        ' from the previous step.
                        generatedFilePaths = New String() {}
                    End If
            End Select
        End Using

        Dim response As New XmlField
        response("GeneratedFilePaths") = generatedFilePaths
        SetResponse(response.ToString)
        ' The logged time covers the upload loop only, not the connection or the deletions.
        WriteLog(String.Format("Upload completed in: {0}", s.Elapsed.ToString))

    End Sub

    ''' <summary>
    ''' Runs the stored maintenance procedures switched on by the arguments, each with a cutoff date
    ''' DaysToPurgeProcessed days in the past. On SQL Server it can also clear unprocessed IPN rows
    ''' and then run the fraudulent-order purge.
    ''' </summary>
    Private Sub PerformDatabaseMaintenance()

        Dim Fields As New XmlField(Arguments.Arguments)

        Dim DaysToPurgeProcessed As Integer = Fields("DaysToPurgeProcessed")

        Dim sprocOrphanPurge As Boolean = Fields("OrphanPurge")
        Dim sprocTaskPurge As Boolean = Fields("TasksPurge")
        Dim sprocIPNPurge As Boolean = Fields("IPNPurge")
        Dim sprocWebsiteCheck As Boolean = Fields("DomainCheck")
        Dim sprocWebsiteExpireCheck As Boolean = Fields("DomainExpireCheck")
        Dim sprocClientExpireCheck As Boolean = Fields("UserExpireCheck")

        ' Each flag that is set adds one procedure name, and the procedures run in the order they
        ' are added here.
        Dim sprocList As New List(Of String)

        If sprocOrphanPurge Then
            sprocList.Add("spsPurgeOrphans")
        End If

        If sprocTaskPurge Then
            sprocList.Add("spsPurgeTasks")
        End If

        If sprocIPNPurge Then
            sprocList.Add("spsPurgeIPNs")
        End If

        If sprocWebsiteCheck Then
            sprocList.Add("spsCheckDomains")
        End If

        If sprocWebsiteExpireCheck Then
            sprocList.Add("spsCheckDomainsExpire")
        End If

        If sprocClientExpireCheck Then
            sprocList.Add("spsCheckUsersExpire")
        End If

        Dim db As IDatabaseProvider = DatabaseManager.CreateDatabaseManager()

        ' Both conditions are required: with no selected procedure or a day count of 0 or less,
        ' nothing in this block runs, spsPurgeLicenses included.
        If sprocList.Count > 0 And DaysToPurgeProcessed > 0 Then
            ' With 30 days, the cutoff is the current time minus 30 days, formatted with the
            ' provider's date format and wrapped in its date quote characters, so each statement
            ' reads EXEC spsPurgeTasks followed by that quoted date.
            Dim date1 As String = String.Format("{0}{1}{2}", db.DateTimeStartQuote, Date.Now.AddDays(DaysToPurgeProcessed * -1).ToString(db.DateTimeFormat, CultureInfo.InvariantCulture.DateTimeFormat), db.DateTimeEndQuote)
            For Each sproc As String In sprocList
                db.ExecuteNonQuery(String.Format("EXEC {0} {1}", sproc, date1))
            Next
            ' Runs once after the loop, with no date argument, and only when at least one
            ' procedure ran above.
            db.ExecuteNonQuery("spsPurgeLicenses")
            WriteLog(String.Format("Purging data older than {0} days", DaysToPurgeProcessed))
        End If

        ' Independent of the day count; the unprocessed IPN rows are deleted before
        ' spsPurgeFraudulentOrders runs, and engines other than SqlServer skip both.
        If CBool(Fields("FailedIPNPurge")) And db.DatabaseEngineId = "SqlServer" Then
            db.ExecuteNonQuery("DELETE FROM tblIPNs WHERE Processed = 0")
            db.ExecuteNonQuery("spsPurgeFraudulentOrders")
            WriteLog("Processing and deleting orders with failed IPNs")
        End If

    End Sub

    ''' <summary>
    ''' Loads a stored script by ScriptId, hands it this step and every argument field as variables,
    ''' and runs it in the language recorded with the script.
    ''' </summary>
    Private Sub RunScript()

        Dim Fields As New XmlField(Arguments.Arguments)
        ' CInt makes the id an Integer before it is formatted into the query, so the WHERE clause
        ' always compares against a number; a non-numeric argument throws here.
        Dim ScriptId As Integer = CInt(Fields("ScriptId"))
        Dim dt As DataTable = DatabaseManager.CreateDatabaseManager().Execute(String.Format("SELECT * FROM tblAutomatedScripts WHERE ScriptId = {0}", ScriptId))

        If dt.Rows.Count = 0 Then
            Throw New Exception(String.Format("Script not found with ScriptId: {0}", ScriptId))
        End If
        ' Only a stored value of exactly 1 turns error suppression on; any other number leaves it
        ' off.
        Dim IgnoreError As Boolean = CType(dt.Rows(0)("IgnoreError"), Integer) = 1

        Dim Engine As New ScriptEngineManager
        ' The script gets this step under the name AutomationObject, so it can call the step's
        ' public members while it runs.
        Engine.AddVariable("AutomationObject", Me)
        For Each f As String In Fields.Keys
            ' Every argument field, ScriptId included, becomes a script variable named after its
            ' key.
            Engine.AddVariable(f, Fields(f))
        Next

        Engine.SetScript(CStr(dt.Rows(0)("Language")), CStr(dt.Rows(0)("Script")), Nothing)
        Try
            Engine.Execute()
        Catch
            ' With IgnoreError set, any exception from the script is swallowed and the step still
            ' completes; otherwise it propagates to Start.
            If Not IgnoreError Then Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs a full product update: refuses when an updating marker file exists, fetches update
    ''' details from the server utilities service, runs any option scripts against the database,
    ''' downloads and extracts the package, puts the installer in place, notifies the other enabled
    ''' physical servers, writes the redirect URLs to the response, and finally starts a thread that
    ''' restarts the monitor after a short delay.
    ''' </summary>
    Private Sub UpdateSolneZa()

        Dim serversCount As Integer = 0
        Dim currentServerProgress As Integer = 0
        Dim webClient = New Misc.WebClient()
        Dim newDbManagerCreated As Boolean = False

        Try
            WriteLog("Starting update process")
            ' Same ownership rule as in Start: the Finally block disconnects the thread connection
            ' only when this call reports having created it.
            newDbManagerCreated = DatabaseManager.CreateDatabaseManagerForThread()

            ' The marker file named updating in the SolneZaTemp folder means an update is in
            ' progress, so its presence cancels this one before any download or database change.
            If File.Exists(Path.Combine(Utility.AppSettings.Get("SolneZaTemp"), "updating")) Then
                Throw New Exception("Task Cancelled: SolneZa is already updating", Nothing)
            End If

            Dim xml As XmlField = New XmlField(Arguments.Arguments)
            Dim updateId As Integer = xml.GetValue("UpdateId")
            Dim updateServer As String = xml.GetValue("UpdateServer")

            ' The certificate policy is set up before the first web service call made below.
            WebServiceManager.ConfigureCertificatePolicy()
            WriteLog("Retrieving update details")

            Dim updateDetails As DataSet = MonitorConfiguration.ThisServer.ServerUtilitiesService.GetUpdateDetails(updateId)
            If updateDetails Is Nothing Then
                Throw New Exception("Error retrieving update information")
            End If

            ' The Updates table is required; Options may be missing, in which case Tables returns
            ' Nothing and the script block is skipped.
            If Not updateDetails.Tables.Contains("Updates") Then
                Throw New Exception("No update information found")
            End If

            Dim details = updateDetails.Tables("Updates")
            Dim options = updateDetails.Tables("Options")

            If options IsNot Nothing AndAlso options.Rows.Count > 0 Then
                ' The scripts get their own database manager, created with False, which the inner
                ' Finally disconnects whether the scripts succeed or fail.
                Dim targetDb As IDatabaseProvider = DatabaseManager.CreateDatabaseManager(False)
                Dim scriptEngine As IronPythonEngine = New IronPythonEngine()
                scriptEngine.AddVariable("SolneZaDatabase", targetDb)
                scriptEngine.AddVariable("ThisServer", MonitorConfiguration.ThisServer)

                Dim codeScript As String
                Dim index1 As Integer

                Try
                    For index1 = 0 To options.Rows.Count - 1
                        ' Option scripts take the first tenth of the progress bar: with 4 rows,
                        ' finishing row 2 reports round(2 / 4 * 10) = 5.
                        WriteLog($"Running code commands ({index1 + 1} of {options.Rows.Count})", CShort(Math.Round(((index1 + 1) / options.Rows.Count) * 10, 0)))
                        codeScript = options.Rows(index1)("Code")
                        scriptEngine.SetScript(codeScript)
                        scriptEngine.Execute(Nothing)
                    Next

                    ' The stored version and the two cache dates are changed only after every
                    ' option script has run without error, and only when Options rows exist; the
                    ' version comes from the first Updates row.
                    Utility.SetDatabaseValue("ModuleVersion_SolneZa", CStr(details.Rows(0)("Version")))
                    Utility.SetDatabaseValue("ThruDate_TemplateCache", String.Empty)
                    Utility.SetDatabaseValue("ThruDate_FunctionCache", String.Empty)
                Catch
                    Throw
                Finally
                    targetDb.Disconnect()
                End Try
            End If

            WriteLog("Preparing remote files")

            ' Placeholders are filled from the first Updates row: DownloadDirectory supplies the
            ' scheme, then RemoteServer and DownloadPath, then /Update/Packages/SolneZa- with
            ' Version and PackageFormat joined by a dot.
            Dim remoteUrl As String = String.Format("{0}://{4}{1}/Update/Packages/SolneZa-{2}.{3}", details.Rows(0)("DownloadDirectory"), details.Rows(0)("DownloadPath"), details.Rows(0)("Version"), details.Rows(0)("PackageFormat"), details.Rows(0)("RemoteServer"))
            Dim localFilePath As String = Path.Combine(Utility.GetTempPath(), "solneza")
            ' The package keeps the remote file's extension, so a zip package is saved as
            ' solneza.zip in the temporary path, and it is extracted into the solneza folder next
            ' to it.
            Dim localPackagePath As String = Path.Combine(Utility.GetTempPath(), "solneza" & Path.GetExtension(remoteUrl))
            Dim lastProgressPercentage As Integer = 0

            ' Leftovers from an earlier update are removed first, so stale files cannot mix with
            ' the new extraction or the new download.
            If Directory.Exists(localFilePath) Then
                Directory.Delete(localFilePath, True)
            End If
            If File.Exists(localPackagePath) Then
                File.Delete(localPackagePath)
            End If

            ' The download runs asynchronously and is polled every 100 ms while IsBusy. Progress
            ' is written only when it rises and is mapped to 10–90 of the step: 50 percent
            ' downloaded reports 10 + 50 * 0.8 = 50.
            webClient.DownloadFileAsync(remoteUrl, localPackagePath)

            Do
                If webClient.DownloadProgress > lastProgressPercentage Then
                    Dim currentProgressPercentage As Short = CShort(webClient.DownloadProgress)
                    lastProgressPercentage = currentProgressPercentage
                    WriteLog($"Downloading update ({currentProgressPercentage}%)", CShort(Math.Round(10 + (lastProgressPercentage * 0.8), 0)))
                End If
                Thread.Sleep(100)
            Loop While webClient.IsBusy

            ' A separate CompressionTools instance from the Compress field, so its events are not
            ' routed to OnFilePutProgress; ThrowException is set so extraction failures surface as
            ' exceptions.
            Dim Decompress As CompressionTools = New CompressionTools
            Decompress.ThrowException = True
            WriteLog("Extracting update files")

            Decompress.Decompress(localPackagePath, localFilePath)

            Try
                File.Delete(localPackagePath)
                ' These relative paths resolve against the process's current directory.
                ' File.Delete raises no error when the installer file is absent, and the
                ' platform-specific installer from the package is moved into that same fixed
                ' location.
                File.Delete("core\system\installer.exe")

                If Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows Then
                    File.Move(Path.Combine(localFilePath, "SolneZaInstall.exe"), "core\system\installer.exe")
                Else
                    File.Move(Path.Combine(localFilePath, "solnezainstall"), "core\system\installer.exe")
                End If
            Catch ex As Exception
                ' A failure while placing the installer is logged and then rethrown, so the other
                ' servers are not notified.
                LogManager.WriteError(ex)
                Throw
            End Try


            ' Two passes over the server list: the first counts servers that are not virtual, not
            ' this server and enabled; the second notifies those same servers. That count is used
            ' in the progress messages and decides the final wait.
            Dim servers As ObjectList = Objects.Server.GetServers

            For index1 As Integer = 0 To servers.Count - 1
                Dim thisServer As Objects.Server = CType(servers(index1), Objects.Server)
                If Not thisServer.IsVirtual And Not thisServer.ServerId = MonitorConfiguration.ThisServer.ServerId And thisServer.Enabled Then
                    serversCount += 1
                End If
            Next

            For index1 As Integer = 0 To servers.Count - 1
                Dim thisServer As Objects.Server = CType(servers(index1), Objects.Server)
                If Not thisServer.IsVirtual And Not thisServer.ServerId = MonitorConfiguration.ThisServer.ServerId And thisServer.Enabled Then
                    Try
                        currentServerProgress += 1
                        ' Servers flagged with DisableUpdates are counted and logged but get no
                        ' notification.
                        If thisServer.DisableUpdates Then
                            WriteLog($"{thisServer.Name} is flagged to not accept update requests", CShort(Math.Round(((index1 + 1) / serversCount) * 0.1, 0)))
                            Continue For
                        End If
                        WriteLog($"Notifying server #{currentServerProgress} of {serversCount}", CShort(Math.Round(((index1 + 1) / serversCount) * 0.1, 0)))

                        ' Each eligible server is given the same package URL; the 1 s pause spaces
                        ' out the calls, and a failure is logged for that server without stopping
                        ' the loop.
                        thisServer.ServerUtilitiesService.UpdateSolneZaFilesAsync(remoteUrl)

                        Thread.Sleep(1000)
                    Catch ex As Exception
                        LogManager.WriteError(New Exception($"Failed to notify {thisServer.Name}", ex))
                    End Try
                End If
            Next

            ' The extra 5 s wait happens only when at least one eligible server existed, so a
            ' single-server setup responds immediately.
            If serversCount > 0 Then
                Thread.Sleep(5000)
            End If

            Dim response = New XmlField()

            Dim updatingRedirect = String.Format("{0}://{3}{1}/Install/index.php?action=Upgrade&updateSource={2}", "http", updateServer, updateId, String.Empty)
            Dim completeRedirect = String.Format("{0}://{3}{1}/Install/index.php?action=Upgrade&updateSource={2}", "http", updateServer, updateId, String.Empty)
            response.SetValue("RedirectUrl", updatingRedirect)
            response.SetValue("CompleteRedirectUrl", completeRedirect)

            SetResponse(response.ToString)
            WriteLog("Update process initiating", 100)

            ' Started only after the response has been set, so the step's result is recorded
            ' before the delayed monitor restart.
            Dim updateThread As New Thread(AddressOf UpdateThreadDelay)
            updateThread.Start()


        Finally
            If newDbManagerCreated Then DatabaseManager.DisconnectThreadConnection()
            ' Reached when an exception interrupts the download loop; an unfinished download is
            ' aborted so it does not keep writing into the temporary path.
            If webClient.IsBusy Then webClient.Abort()

        End Try

    End Sub

    ''' <summary>
    ''' Waits 3 s before asking this server to restart its monitor, which gives the step time to
    ''' report completion; it runs on its own thread, separate from the task's thread.
    ''' </summary>
    Private Sub UpdateThreadDelay()
        Thread.Sleep(3000)
        MonitorConfiguration.ThisServer.ServerUtilitiesService.RestartMonitor(True)
    End Sub

    ''' <summary>
    ''' Attached only to the client created in BackupFilesToFTP; e.Text holds the command line that
    ''' was sent.
    ''' </summary>
    Private Sub ftp_OnCommandSent(sender As Object, e As TcpTextEventArgs)
        If Utility.IsDebugEnabled Then LogManager.WriteDebug("FTP CmdLine : {0}", e.Text)
    End Sub

    Private Sub CreateFTPFolder(relativePath As String, ftpClient As Ftp, folderInfo As DirectoryInfo)
    End Sub

    Private Sub CreateFTPFolder(relativePath As String, ftpClient As Ftp, folderName As String)
    End Sub

    ''' <summary>
    ''' Reports compression progress in whole percent, rounding first and passing on only even
    ''' values: 37.6 rounds to 38 and is reported, while 36.6 rounds to 37 and is skipped, which
    ''' halves the number of progress updates.
    ''' </summary>
    Private Sub OnFilePutProgress(sender As Object, e As ProgressArgs) Handles Compress.Compressing
        Dim progressPercent As Short = CShort(Math.Round(e.Progress, 0))
        Dim remainder As Int32
        Math.DivRem(progressPercent, 2, remainder)
        If remainder = 0 Then
            UpdateProgress(progressPercent)
        End If
    End Sub

End Class
