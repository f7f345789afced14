' Installs or updates one Steam Workshop item on a hosted game service, as a single scheduled
' automation step. The task reads XML arguments, marks the service as busy through custom fields,
' and fetches the item's metadata from the workshop web API. It then downloads the content in one
' of two ways: steamcmd, with progress polling and retries, or a direct file URL through a web
' client. Game event scripts run before and after the download, and both times they see the same
' named objects. The item, and optionally its collection, is then saved to the database, while the
' Finally block restarts a stopped service and clears the busy flag.
Imports System.IO
Imports System.Threading
Imports System.Web.Script.Serialization
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.Helper.Steam
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Security

Partial Public Class AutomationProcesses
    Inherits SolneZa.TaskScheduler.ModuleApi.StepBase

    ''' <summary>
    ''' Server used for file system calls, operating system checks and utility services. It is read
    ''' but never assigned in this file, so it must be set before Task_UpdateSteamWorkshop runs.
    ''' </summary>
    Dim server As SolneZa.GameHosting.SDK.Objects.Server
    ''' <summary>
    ''' Kept as a field so the direct-download wait loop can poll DownloadProgress and IsBusy. A new
    ''' instance replaces it on every direct download.
    ''' </summary>
    Dim webClient As SolneZa.SDK.Misc.WebClient
    ''' <summary>
    ''' Reset to False at the start of each run. Both retry checks treat True as a reason to stop
    ''' retrying, so if it becomes True during a steamcmd download, the loop exits as if the
    ''' download had succeeded.
    ''' </summary>
    Dim task_is_disposed As Boolean

    ''' <summary>
    ''' Nothing is caught at this level: any exception escapes to the caller after the Finally block
    ''' has restarted the service and cleared the busy flag.
    ''' </summary>
    Private Sub Task_UpdateSteamWorkshop()
        Me.task_is_disposed = False

        ' Starts as True and is cleared only after every step, including the database saves, has
        ' finished. Any exception therefore leaves it set, and the Finally block writes the error
        ' debug line.
        Dim errorOccurred As Boolean = True
        Dim currentService As SolneZa.GameHosting.SDK.Objects.Service = Nothing
        Dim selectedGame As SolneZa.GameHosting.SDK.Objects.Game = Nothing
        ' Placeholder until the real status is read just before the optional stop. The Finally
        ' block restarts the service only when this value equals Running.
        Dim initialServiceStatus As SolneZa.Interfaces.Server.ServiceStatus = CType(-1, SolneZa.Interfaces.Server.ServiceStatus)
        Dim isUpdate As Boolean = False

        Try
            ' Get the task arguments
            Dim taskArgs As New XmlField()
            ' The XML must hold ServiceId, FileId and IsUpdate. It may also hold CollectionId,
            ' which is read together with UpdateCollection. WorkshopId is read later for the
            ' response.
            taskArgs.LoadXml(Arguments.Arguments)

            ' Create an instance of the service for this automation task
            currentService = New SolneZa.GameHosting.SDK.Objects.Service(CInt(taskArgs("ServiceId")))

            ' Set that instance
            Me.SetCurrentServiceObject(currentService)

            ' Tell the web if we are running an automation task
            currentService.CustomFields("AutomationTaskIsRunning") = True
            ' The flag and the task id are saved before any download work starts, so other tasks
            ' see the service as taken for the whole run. The Finally block resets the flag.
            currentService.CustomFields("AutomationTaskId") = Me.Arguments.TaskId
            currentService.SaveAppDataColumn()
            Me.WriteDebugLog("Custom fields on this service set so other tasks don't tread on this one.")

            ' steamapps is created up front so the steamcmd workshop content path below has a
            ' parent folder.
            Dim gameDataDir As String = Path.Combine(currentService.RootDirectory, "steamapps")
            If Not Me.server.FileSystemService.DirectoryExists(gameDataDir) Then
                Me.server.FileSystemService.CreateDirectory(gameDataDir)

                ' If we are on linux then set files owner (to do that in windows we need administrator rights. this is why this step is done here and not in powershell script)
                If Me.server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux Then
                    ' Runs only for a newly created folder, so the folder belongs to the service's
                    ' owner rather than to the account running the task.
                    SolneZa.SDK.Misc.Linux.SetDirectoryOwnerAutoDetect(gameDataDir, False)
                End If
            End If

            ' Create an instance of the game for this automation task
            selectedGame = New SolneZa.GameHosting.SDK.Objects.Game(currentService.GameId)

            ' Get the workshop file details
            Dim workshopFileId As UInteger = CUInt(taskArgs("FileId"))
            ' A value of 0 means the item is not part of a collection. This value is saved as the
            ' CollectionId of the installed file row.
            Dim workshopCollectionId As UInteger = 0
            Dim updateCollection As Boolean = False

            ' Is the workshop file part of a collection?
            If taskArgs.HasValue("CollectionId") Then
                workshopCollectionId = CUInt(taskArgs("CollectionId"))
                updateCollection = CBool(taskArgs("UpdateCollection"))
            End If
            ' Chooses between the update and install event scripts, the stop and start messages,
            ' and the database save branch.
            isUpdate = CBool(taskArgs("IsUpdate"))

            ' Here, we want to get the details of the file to download
            Dim fileDetailsJson As String = WorkshopBrowser.GetFileDetails(workshopFileId)

            Dim serializer As New JavaScriptSerializer()

            ' The API reply must be a JSON object. A cast failure or a missing key throws, and
            ' that aborts the task before the service is stopped.
            Dim detailsSerialized As Dictionary(Of String, Object) = CType(serializer.DeserializeObject(fileDetailsJson), Dictionary(Of String, Object))
            Dim fileDetails As Dictionary(Of String, Object) = Nothing

            ' Lets get the file details from the dictionary object
            If detailsSerialized.ContainsKey("response") Then
                Dim responseDictionary As Dictionary(Of String, Object) = CType(detailsSerialized("response"), Dictionary(Of String, Object))
                If responseDictionary.ContainsKey("publishedfiledetails") Then
                    ' Only the first element is used, because a single file id was requested.
                    fileDetails = CType(CType(responseDictionary("publishedfiledetails"), Object())(0), Dictionary(Of String, Object))
                Else
                    Throw New Exception("Missing [publishedfiledetails]")
                End If
            Else
                Throw New Exception("Missing [response]")
            End If

            ' Holds creator_app_id, or "NO_FILE" if it is missing. Despite the variable name, this
            ' value is exposed to scripts as the app id and shown in progress log lines.
            Dim FilelocalPath As String = CStr(GetDictionaryValue(fileDetails, "creator_app_id", "NO_FILE"))
            ' An empty URL, or an empty filename further down, sends the download through steamcmd
            ' instead of the web client.
            Dim fileDownloadUrl As String = CStr(GetDictionaryValue(fileDetails, "file_url", String.Empty))
            ' This and the next two paths stay empty unless the direct-download branch fills them.
            ' Scripts run before the download therefore always receive empty strings for them.
            Dim zipFileName As String = String.Empty
            Dim zipFileExtractToPath As String = String.Empty
            Dim fileFinalDestination As String = String.Empty

            ' Defaults to 0 when the API gives no size. A size of 0 turns off the completion
            ' checks, so the first steamcmd attempt counts as success.
            Dim fileSize As Long = CLng(GetDictionaryValue(fileDetails, "file_size", 0))

            Dim serverFiles As New List(Of String)()

            ' Each tag entry is a dictionary whose "tag" value is collected. Scripts receive the
            ' tags both as an array and as a comma-joined string.
            If fileDetails.ContainsKey("tags") Then
                Dim tagsDictionary As Object() = CType(fileDetails("tags"), Object())
                For Each tagDictionary As Dictionary(Of String, Object) In tagsDictionary
                    serverFiles.Add(tagDictionary("tag").ToString())
                Next
            End If

            ' Get the path to download to
            Dim defaultDownloadDirectory As String = SolneZa.SDK.Misc.FileSystem.CombinePath(currentService.RootDirectory, String.Format("steamapps/workshop/content/{0}/{1}", selectedGame.Steam.SteamStoreGameId, workshopFileId), Me.server.OperatingSystem)
            ' A staging folder under downloads/. The progress helper checks it before the default
            ' folder.
            Dim tempDownloadDirectory As String = SolneZa.SDK.Misc.FileSystem.CombinePath(currentService.RootDirectory, String.Format("downloads/steamworkshop_{0}_{1}", selectedGame.Steam.SteamStoreGameId, workshopFileId), Me.server.OperatingSystem)

            ' Placeholders: {0} is the account, {1} is the "+password ..." fragment built below,
            ' {2} is the install dir, {3} is the Steam app id and {4} is the workshop file id. The
            ' password fragment therefore ends up on the same line as +login.
            Dim steamCmdScript As String = "+@ShutdownOnFailedCommand 1" & Environment.NewLine & "+@NoPromptForPassword 1" & Environment.NewLine & "+force_install_dir ""{2}""" & Environment.NewLine & "+login {0} {1}" & Environment.NewLine & "+workshop_download_item {3} {4}" & Environment.NewLine & "+quit"
            ' Same sequence but with an anonymous login. Format arguments {0} and {1} are ignored
            ' here.
            Dim anonymousSteamCmdScript As String = "+@ShutdownOnFailedCommand 1" & Environment.NewLine & "+@NoPromptForPassword 1" & Environment.NewLine & "+force_install_dir ""{2}""" & Environment.NewLine & "+login anonymous" & Environment.NewLine & "+workshop_download_item {3} {4}" & Environment.NewLine & "+quit"

            Dim steamAccountString As String
            Dim steamPasswordString As String

            ' Credentials are chosen in this order: the game's workshop account, then the game's
            ' Steam account, then the global database settings.
            If Not String.IsNullOrEmpty(selectedGame.Steam.WorkshopAcount) Then
                steamAccountString = selectedGame.Steam.WorkshopAcount
                steamPasswordString = selectedGame.Steam.WorkshopPassword
            ElseIf Not String.IsNullOrEmpty(selectedGame.Steam.SteamAcount) Then
                steamAccountString = selectedGame.Steam.SteamAcount
                steamPasswordString = selectedGame.Steam.SteamPassword
            Else
                steamAccountString = SolneZa.SDK.Utility.GetDatabaseValue("SteamWorkshop_Username")
                steamPasswordString = SolneZa.SDK.Utility.GetDatabaseValue("SteamWorkshop_Password")

                If Not String.IsNullOrEmpty(steamPasswordString) Then
                    ' Only the database password is decrypted. Per-game passwords are used exactly
                    ' as stored.
                    steamPasswordString = Encryption.DecryptString128Bit(steamPasswordString)
                End If
            End If

            If Not String.IsNullOrEmpty(steamPasswordString) Then
                ' An empty password stays empty, and that selects the anonymous script below.
                steamPasswordString = String.Format("+password {0}", steamPasswordString)
            End If

            ' The anonymous script is used when there is no password or when the account is
            ' literally "anonymous". Otherwise the logged-in script is used, with its five
            ' placeholders filled.
            Dim downloadArguments As String = String.Format(CStr(IIf(String.IsNullOrEmpty(steamPasswordString) Or steamAccountString = "anonymous", anonymousSteamCmdScript, steamCmdScript)), steamAccountString, steamPasswordString, currentService.RootDirectory, selectedGame.Steam.SteamStoreGameId, workshopFileId)

            Dim serviceCredentials = currentService.GetServiceCredentials()
            Dim scriptUtility = currentService.GetScriptUtility()
            ' Output from any script run through this engine, including the steamcmd download in
            ' the shared branch, is passed to Output_DataReceived.
            AddHandler scriptUtility.ScriptEngineManager.OutputReceived, AddressOf Output_DataReceived

            ' Credentials are fetched again, and this second result is the one the rest of the
            ' method uses.
            serviceCredentials = currentService.GetServiceCredentials()

            ' If no service credentials found, try to use default
            If serviceCredentials Is Nothing OrElse String.IsNullOrEmpty(serviceCredentials.User) Then
                ' Missing credentials or a blank user both become Nothing. The run-as-user branch
                ' below then only needs a single Nothing check.
                serviceCredentials = Nothing
            End If

            Dim workShopCollectionContent As String = String.Empty
            ' Doubles as a duplicate filter for the loop below and as the id array given to
            ' scripts.
            Dim fileIdsForDbUpdate As List(Of ULong) = New List(Of ULong)
            ' Get the service workshop file ids
            Dim servieCollectionIdList As SolneZa.SDK.Objects.ObjectList = SolneZa.GameHosting.SDK.Objects.ServiceWorkshopFile.GetServiceFileIds(currentService.ServiceId)
            ' Also, make sure the current file is included
            Dim serviceWorkshopFile As SolneZa.GameHosting.SDK.Objects.ServiceWorkshopFile = New SolneZa.GameHosting.SDK.Objects.ServiceWorkshopFile

            serviceWorkshopFile.ServiceId = currentService.ServiceId
            serviceWorkshopFile.FileId = workshopFileId
            serviceWorkshopFile.CollectionId = workshopCollectionId

            ' The current file is appended after the rows already stored for the service. If it is
            ' already stored, the duplicate check skips it.
            servieCollectionIdList.Add(serviceWorkshopFile)

            For Each workshopCollectionFile As SolneZa.GameHosting.SDK.Objects.ServiceWorkshopFile In servieCollectionIdList
                ' Keeps the first occurrence of each FileId, so a file listed under several
                ' collections appears once.
                If fileIdsForDbUpdate.Contains(workshopCollectionFile.FileId) Then
                    Continue For
                End If

                fileIdsForDbUpdate.Add(workshopCollectionFile.FileId)

                ' Collapses a "{0} {1}" pair in the game's format to a single "{0}". For example,
                ' a format of "{0} {1}" with id 42 yields "42".
                Dim tmpFileString As String = String.Format(selectedGame.Steam.WorkshopFileIdFormat.Replace("{0} {1}", "{0}"), workshopCollectionFile.FileId)

                If Not String.IsNullOrEmpty(workShopCollectionContent) Then
                    ' A literal "\n" in the configured separator becomes a real newline. For
                    ' example, ids 1 and 2 with separator "\n" produce two lines.
                    workShopCollectionContent += selectedGame.Steam.WorkshopFileIdSeparator.Replace("\n", Environment.NewLine)
                End If

                workShopCollectionContent += tmpFileString
            Next

            ' Named objects that the Before event scripts can read. They are set again after the
            ' download with any values filled in by then.
            scriptUtility.AddObject("Task_Object", Me)
            scriptUtility.AddObject("type_steamCmdWorkshopFileSource", fileDownloadUrl)
            scriptUtility.AddObject("type_steamCmdWorkshopFileDefaultDestination", defaultDownloadDirectory)
            scriptUtility.AddObject("type_steamCmdWorkshopFileName", zipFileName)
            scriptUtility.AddObject("type_steamCmdWorkshopFileNameInsideServer", zipFileExtractToPath)
            scriptUtility.AddObject("type_steamCmdWorkshopFileDestination", fileFinalDestination)
            scriptUtility.AddObject("type_steamCmdWorkshopFileId", workshopFileId)
            scriptUtility.AddObject("type_steamCmdWorkshopFileIdArray", fileIdsForDbUpdate.ToArray())
            scriptUtility.AddObject("type_steamCmdFileIdList", workShopCollectionContent)
            scriptUtility.AddObject("type_steamCmdServiceFileList", serverFiles.ToArray())
            scriptUtility.AddObject("type_steamCmdServiceSteamAppId", FilelocalPath)
            scriptUtility.AddObject("type_steamCmdServiceFileVariableList", String.Join(",", serverFiles.ToArray()))
            WriteLog("Finished preparing", 0)

            ' For an update, a game-specific BeforeWorkshopUpdate script replaces the install
            ' scripts. Without one, the install-event scripts run first and then the update-event
            ' scripts.
            If isUpdate Then
                ' Has the game its own update scripts
                Dim isUpdateScriptAvailable As Boolean = False

                For Each script As GameScript In selectedGame.Scripts
                    ' Scripts with GameId 0 or lower do not count as the game's own update script.
                    If script.ServiceEvent = ServiceEvent.BeforeWorkshopUpdate And script.GameId > 0 Then
                        isUpdateScriptAvailable = True
                        Exit For
                    End If
                Next

                ' Should have the update scripts or the normal ones
                If isUpdateScriptAvailable Then
                    GameScript.ExecuteEventScripts(scriptUtility.ScriptEngineManager, ServiceEvent.BeforeWorkshopUpdate, selectedGame.Scripts)
                Else
                    GameScript.ExecuteEventScripts(scriptUtility.ScriptEngineManager, ServiceEvent.BeforeWorkshopInstall, selectedGame.Scripts)
                    GameScript.ExecuteEventScripts(scriptUtility.ScriptEngineManager, ServiceEvent.BeforeWorkshopUpdate, selectedGame.Scripts)
                End If
            Else
                GameScript.ExecuteEventScripts(scriptUtility.ScriptEngineManager, ServiceEvent.BeforeWorkshopInstall, selectedGame.Scripts)
            End If

            ' Get the initial service status
            initialServiceStatus = currentService.Status.ServiceStatus

            ' The service is stopped only when the game opts in and the service was running. The
            ' Finally block uses the same two conditions to start it again.
            If selectedGame.Steam.WorkshopStopService AndAlso initialServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                If isUpdate Then
                    currentService.Stop("Updating steam workshop content")
                Else
                    currentService.Stop("Installing steam workshop content")
                End If
            End If

            Me.WriteLog(String.Format("Downloading steam workshop content ''{0}''.", workshopFileId))

            ' Download the file
            If (String.IsNullOrEmpty(fileDownloadUrl) Or String.IsNullOrEmpty(CStr(GetDictionaryValue(fileDetails, "filename", String.Empty)))) And Not selectedGame.Steam.WorkshopSkipDownload Then
                Me.WriteLog("Downloading from Steam..", 0)

                ' Running steamcmd under the service user's own copy needs usable credentials, and
                ' the game setting must ask for it.
                If selectedGame.Steam.RunAsServiceUser AndAlso serviceCredentials IsNot Nothing Then
                    Dim steamCmdPath As String
                    Dim steamCmdPlainPath As String
                    Dim tempFilePath As String
                    Select Case Me.server.OperatingSystem
                        Case SolneZa.SDK.Objects.OperatingSystem.Windows

                            steamCmdPath = Path.Combine(Me.server.UserFilesPath, "steamcmd")
                            steamCmdPlainPath = Path.Combine(steamCmdPath, "steamcmd.exe")

                            ' Relative path, so the archive is cached in the process's current
                            ' directory and reused on later runs.
                            tempFilePath = "steamcmd.zip"

                            If Not File.Exists(tempFilePath) Then
                                Dim tmpClient As New SolneZa.SDK.Misc.WebClient()
                                tmpClient.DownloadFile("https://steamcdn-a.akamaihd.net/client/installer/steamcmd.zip", tempFilePath)
                            End If

                        Case SolneZa.SDK.Objects.OperatingSystem.Linux

                            ' On Linux, steamcmd lives in the service user's home folder, so files
                            ' it writes belong to that user.
                            steamCmdPath = Path.Combine(SolneZa.SDK.Misc.Linux.GetUserHome(currentService.GetServiceCredentials().User), "steamcmd")
                            steamCmdPlainPath = Path.Combine(steamCmdPath, "steamcmd.sh")

                            tempFilePath = "steamcmd_linux.tar.gz"

                            If Not File.Exists(tempFilePath) Then
                                Dim tmpClient As New SolneZa.SDK.Misc.WebClient()
                                tmpClient.DownloadFile("https://steamcdn-a.akamaihd.net/client/installer/steamcmd_linux.tar.gz", tempFilePath)
                            End If

                            ' The steamcmd folder is given to its detected owner before the
                            ' executable check, so the service user can run the script.
                            SolneZa.SDK.Misc.Linux.SetDirectoryOwnerAutoDetect(steamCmdPath, True)

                            'make file executalbe if not
                            If Not SolneZa.SDK.Misc.Linux.IsExecutable(steamCmdPlainPath) Then
                                SolneZa.SDK.Misc.Linux.MakeExecutable(steamCmdPlainPath)
                            End If

                        Case Else
                            Throw New NotImplementedException(Me.server.OperatingSystem.ToString())
                    End Select

                    ' The cached archive is extracted only when the executable is missing from the
                    ' user's steamcmd folder.
                    If Not File.Exists(steamCmdPlainPath) Then
                        Me.WriteLog("Missing steamcmd.exe/sh file from user home. Will try downloading it and decompress it there.")

                        Dim tmpDecompresstool As New SolneZa.SDK.Misc.CompressionTools()
                        tmpDecompresstool.SetFileOwnerAutomatically = True ' <-- enable automatically own all files / folders in zip file
                        tmpDecompresstool.Decompress(tempFilePath, steamCmdPath)
                    End If

                    Me.WriteLog("Starting download attempts", 0)

                    ' Loop the retries
                    Dim retryCount As Integer = 0

                    While True
                        ' The blocking script run is wrapped in a Task so this thread can poll
                        ' progress while steamcmd works.
                        Dim downloadWorkshopScriptTask As New Task(Sub() serviceCredentials.RunScriptAsUser(steamCmdPlainPath, steamCmdPath, downloadArguments))

                        downloadWorkshopScriptTask.Start()

                        ' Polls every 5 seconds while the task is waiting or running. The progress
                        ' value is only logged here and never ends the wait.
                        While downloadWorkshopScriptTask.Status = TaskStatus.WaitingToRun Or downloadWorkshopScriptTask.Status = TaskStatus.Running
                            ' Check if there have been any problems with the workshop download and update accordingly
                            Task_UpdateSteamWorkshop_CheckDownloadProgress(workshopFileId, FilelocalPath, fileSize, tempDownloadDirectory, defaultDownloadDirectory, retryCount)

                            Thread.Sleep(5000)
                        End While

                        ' Check that the download has succeeded and retry or fail accordingly
                        If Not Me.task_is_disposed AndAlso (fileSize > 0 And Task_UpdateSteamWorkshop_CheckDownloadProgress(workshopFileId, FilelocalPath, fileSize, tempDownloadDirectory, defaultDownloadDirectory, retryCount) < 100) Then
                            ' Lets keep trying!
                            retryCount = retryCount + 1

                            ' With SteamDownloadRetries = 3, retryCount reaches 4 on the fourth
                            ' failed attempt and the task throws. That allows one first attempt
                            ' plus three retries.
                            If retryCount <= selectedGame.Steam.SteamDownloadRetries Then
                                ' If this is the first error, delete the previous cached files and retry the download
                                If retryCount = 1 Then
                                    Try
                                        ' Do we want to delete the SteamApps folder?
                                        If selectedGame.Steam.DeleteSteamAppsOnFirstWorkshopError Then
                                            Thread.Sleep(2000)
                                            ' Deletes the whole steamapps tree, including other
                                            ' workshop content, and then recreates the folder
                                            ' empty.
                                            Directory.Delete(Path.Combine(currentService.RootDirectory, "steamapps"), True)

                                            Me.server.FileSystemService.CreateDirectory(gameDataDir)

                                            ' If we are on linux then set files owner (to do that in windows we need administrator rights. this is why this step is done here and not in powershell script)
                                            If Me.server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux Then
                                                ' Ownership has to be set again because the
                                                ' recreated folder is new.
                                                SolneZa.SDK.Misc.Linux.SetDirectoryOwnerAutoDetect(gameDataDir, False)
                                            End If
                                        End If
                                    Catch ex As Exception
                                        ' Catches any errors if there are any issues deleting files
                                    End Try
                                End If
                            Else
                                Throw New Exception(String.Format("Could not successfully download the steam workshop file after {0} attempts.", selectedGame.Steam.SteamDownloadRetries))
                            End If
                        Else
                            ' Successful download
                            Exit While
                        End If
                    End While
                Else
                    ' In this branch the shared steamcmd copy is run through the script engine, so
                    ' user credentials are not used.
                    serviceCredentials = Nothing

                    ' Set the shared script settings
                    server.GameHostingUtilitiesService.PrepareSteamCmd()
                    Me.WriteLog("Starting download attempts", 0)

                    Dim steamCmdAppPath As String
                    Dim steamCmdPlainPath As String
                    Select Case Me.server.OperatingSystem
                        Case SolneZa.SDK.Objects.OperatingSystem.Windows

                            ' The executable is taken straight from the current directory, while
                            ' the working directory is its "steamcmd" subfolder.
                            steamCmdAppPath = Path.Combine(Directory.GetCurrentDirectory(), "steamcmd")
                            steamCmdPlainPath = Path.Combine(Directory.GetCurrentDirectory(), "steamcmd.exe")

                        Case SolneZa.SDK.Objects.OperatingSystem.Linux

                            steamCmdAppPath = Path.Combine(Directory.GetCurrentDirectory(), "steamcmd")
                            steamCmdPlainPath = Path.Combine(Directory.GetCurrentDirectory(), "steamcmd.sh")

                        Case Else
                            Throw New NotImplementedException(Me.server.OperatingSystem.ToString())
                    End Select

                    ' A plain "+quit" run lets steamcmd finish updating itself before the real
                    ' download. The WaitForExit call keeps the two runs from overlapping.
                    Dim scriptProcess As Process = New Process()
                    Using scriptProcess
                        ' Run steamcmd once so it is up to date
                        scriptProcess.StartInfo.FileName = steamCmdPlainPath
                        scriptProcess.StartInfo.WorkingDirectory = steamCmdAppPath
                        scriptProcess.StartInfo.Arguments = "+quit"

                        If Not scriptProcess.Start() Then
                            Throw New Exception(Resources.AutomationProcesses.Message_CouldNotStartProcessFormat(scriptProcess.StartInfo.FileName))
                        End If

                        scriptProcess.WaitForExit()
                    End Using

                    ' Short pause between the update run and the first download attempt.
                    Thread.Sleep(2000)
                    Dim retryCount As Integer = 0

                    Do
                        ' Same polling pattern as the run-as-user branch, but the script engine
                        ' runs steamcmd, so its output goes to Output_DataReceived.
                        Dim downloadWorkshopScriptTask As New Task(Sub() scriptUtility.ExecuteScript(steamCmdPlainPath, steamCmdAppPath, downloadArguments))

                        downloadWorkshopScriptTask.Start()

                        While downloadWorkshopScriptTask.Status = TaskStatus.WaitingToRun Or downloadWorkshopScriptTask.Status = TaskStatus.Running
                            ' Check the download progress
                            Task_UpdateSteamWorkshop_CheckDownloadProgress(workshopFileId, FilelocalPath, fileSize, tempDownloadDirectory, defaultDownloadDirectory, retryCount)

                            Thread.Sleep(5000)
                        End While

                        ' Check that the download has succeeded and retry or fail accordingly
                        If Not Me.task_is_disposed AndAlso fileSize > 0 AndAlso Task_UpdateSteamWorkshop_CheckDownloadProgress(workshopFileId, FilelocalPath, fileSize, tempDownloadDirectory, defaultDownloadDirectory, retryCount) < 100 Then
                            ' Lets keep trying!
                            retryCount = retryCount + 1

                            ' Unlike the first branch, the wipe happens before the limit check.
                            ' The number of attempts is still SteamDownloadRetries plus one.
                            If retryCount = 1 Then
                                Try
                                    ' Do we want to delete the SteamApps folder?
                                    If selectedGame.Steam.DeleteSteamAppsOnFirstWorkshopError Then
                                        Thread.Sleep(2000)
                                        Directory.Delete(Path.Combine(currentService.RootDirectory, "steamapps"), True)

                                        Me.server.FileSystemService.CreateDirectory(gameDataDir)

                                        ' If we are on linux then set files owner (to do that in windows we need administrator rights. this is why this step is done here and not in powershell script)
                                        If Me.server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux Then
                                            SolneZa.SDK.Misc.Linux.SetDirectoryOwnerAutoDetect(gameDataDir, False)
                                        End If
                                    End If
                                Catch ex As Exception
                                    ' Catches any errors if there are any issues deleting files
                                End Try
                            End If

                            ' For example, with 2 retries the third failure makes retryCount 3 and
                            ' the task throws.
                            If retryCount > selectedGame.Steam.SteamDownloadRetries Then
                                Throw New Exception("Could not successfully download the steam workshop file.")
                            End If
                        Else
                            ' Successful download
                            Exit Do
                        End If
                    Loop
                End If

            ElseIf Not selectedGame.Steam.WorkshopSkipDownload Then
                ' Reached only when both the URL and the filename are present and downloading is
                ' not skipped.
                Me.WriteLog(Resources.AutomationProcesses.Message_DownloadingFromUrl)

                ' Get the zipFileName against a file name
                zipFileName = CStr(fileDetails("filename"))

                If String.IsNullOrEmpty(zipFileName) Then
                    ' Fallback that takes the last URL segment. For example, ".../files/mod.zip"
                    ' gives "mod.zip".
                    zipFileName = fileDownloadUrl.Substring(fileDownloadUrl.LastIndexOf("/") + 1)
                    Console.WriteLine(" - [Steam.Workshop] Filename is missing, taken from the url: ¿[{0}]Ŀ..", zipFileName)
                End If

                ' Set the zip file name and path
                zipFileExtractToPath = Path.GetFileName(zipFileName)
                ' The API filename may contain subfolders, so it is combined under the workshop
                ' content folder and then checked.
                fileFinalDestination = SolneZa.SDK.Misc.FileSystem.CombinePath(defaultDownloadDirectory, zipFileName, Me.server.OperatingSystem)

                ' Rejects names that resolve outside the content folder, such as "../../x.zip",
                ' before anything is written.
                If Not Me.IsPathInsideDirectory(defaultDownloadDirectory, fileFinalDestination) Then
                    Throw New Exception(String.Format("Steam workshop file name ''{0}'' points outside of the download directory.", zipFileName))
                End If

                ' Create the download directories if they don't exist.
                Directory.CreateDirectory(Path.GetDirectoryName(fileFinalDestination))

                ' Initialize the web client
                Me.webClient = New SolneZa.SDK.Misc.WebClient()

                ' Start the download
                Me.webClient.DownloadFileAsync(fileDownloadUrl, fileFinalDestination)

                'wait while downloading, do status
                Do
                    ' Track the download progress
                    Dim downloadProgress As Short = CShort(Me.webClient.DownloadProgress)
                    ' The log entry is updated once per second with the client's reported
                    ' percentage.
                    RewriteLastLogEntry(Resources.AutomationProcesses.Message_DownloadingFromUrl, downloadProgress, False)
                    Thread.Sleep(1000)
                Loop While Me.webClient.IsBusy

                ' Build the file info to get the file length
                Dim fileInfo As New FileInfo(fileFinalDestination)

                ' check if file exists
                If fileInfo.Exists = False Then
                    ' A missing file is always an error. A size mismatch is an error only when the
                    ' API gave a size above 0.
                    Throw New Exception(String.Format("Steam workshop file ''{0}'' does not exist.", zipFileName))
                ElseIf fileSize > 0 And fileInfo.Length <> fileSize Then
                    ' For example, 1500 bytes against an expected 2000 is reported as 75%.
                    Throw New Exception(String.Format("Steam file ''{0}'' download doesn''t match in size. Currently downloaded {1}%", fileDownloadUrl, CShort(Math.Round(fileInfo.Length / fileSize * 100, 0))))
                End If

                ' If we are on windows we need to set/verify folder permissions correctly
                Select Case Me.server.OperatingSystem
                    ' On Windows, the steamapps tree is given the same owner as the service root
                    ' folder, so the service can read the downloaded file.
                    Case SolneZa.SDK.Objects.OperatingSystem.Windows
                        Dim serverPath As String = SolneZa.SDK.Misc.FileSystem.CombinePath(currentService.RootDirectory, "steamapps", Me.server.OperatingSystem)
                        Dim ownedUser As String = SolneZa.SDK.Misc.Windows.GetOwner(currentService.RootDirectory).ToString()

                        ' Set the file path permission and ownership
                        SolneZa.SDK.Misc.Windows.SetDirectoryOwner(serverPath, ownedUser, True)
                End Select
            End If

            ' Send the result back to the task
            Dim taskResponse As New XmlField()
            taskResponse.SetValue("ServiceId", currentService.ServiceId)
            taskResponse.SetValue("WorkshopFileId", taskArgs("WorkshopId"))
            taskResponse.SetValue("FileId", taskArgs("WorkshopId"))
            Me.SetResponse(taskResponse.ToString())
            Me.WriteLog("Download complete.", 0)

            ' The same names as before the download, now with the direct-download name and paths
            ' filled in when that branch ran.
            scriptUtility.AddObject("Task_Object", Me)
            scriptUtility.AddObject("type_steamCmdWorkshopFileSource", fileDownloadUrl)
            scriptUtility.AddObject("type_steamCmdWorkshopFileDefaultDestination", defaultDownloadDirectory)
            scriptUtility.AddObject("type_steamCmdWorkshopFileName", zipFileName)
            scriptUtility.AddObject("type_steamCmdWorkshopFileNameInsideServer", zipFileExtractToPath)
            scriptUtility.AddObject("type_steamCmdWorkshopFileDestination", fileFinalDestination)
            scriptUtility.AddObject("type_steamCmdWorkshopFileId", workshopFileId)
            scriptUtility.AddObject("type_steamCmdWorkshopFileIdArray", fileIdsForDbUpdate.ToArray())
            scriptUtility.AddObject("type_steamCmdFileIdList", workShopCollectionContent)
            scriptUtility.AddObject("type_steamCmdServiceFileList", serverFiles.ToArray())
            scriptUtility.AddObject("type_steamCmdServiceSteamAppId", FilelocalPath)
            scriptUtility.AddObject("type_steamCmdServiceFileVariableList", String.Join(",", serverFiles.ToArray()))

            ' Mirrors the Before step. An update runs only the game's AfterWorkshopUpdate script
            ' when one exists. Otherwise the install-event scripts run and then the update-event
            ' scripts.
            If isUpdate Then
                ' Has the game its own update scripts
                Dim isAfterUpdateScriptAvailable As Boolean = False

                For Each script As GameScript In selectedGame.Scripts
                    If script.ServiceEvent = ServiceEvent.AfterWorkshopUpdate And script.GameId > 0 Then
                        isAfterUpdateScriptAvailable = True
                        Exit For
                    End If
                Next

                ' Should have the update scripts or the normal ones
                If isAfterUpdateScriptAvailable Then
                    GameScript.ExecuteEventScripts(scriptUtility.ScriptEngineManager, ServiceEvent.AfterWorkshopUpdate, selectedGame.Scripts)
                Else
                    GameScript.ExecuteEventScripts(scriptUtility.ScriptEngineManager, ServiceEvent.AfterWorkshopInstall, selectedGame.Scripts)
                    GameScript.ExecuteEventScripts(scriptUtility.ScriptEngineManager, ServiceEvent.AfterWorkshopInstall, selectedGame.Scripts)
                    GameScript.ExecuteEventScripts(scriptUtility.ScriptEngineManager, ServiceEvent.AfterWorkshopUpdate, selectedGame.Scripts)
                End If
            Else
                GameScript.ExecuteEventScripts(scriptUtility.ScriptEngineManager, ServiceEvent.AfterWorkshopInstall, selectedGame.Scripts)
            End If

            ' On Linux, ownership is applied to the service as a whole after the After scripts,
            ' which covers files the scripts created.
            If Me.server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux Then
                Me.SetServiceOwner(currentService)
            End If

            Me.WriteLog("Saving steam workshop file details.", 0)

            ' Save the workshop file for this service
            Dim installedWorkshopFile As New SolneZa.GameHosting.SDK.Objects.ServiceWorkshopFile()
            installedWorkshopFile.ServiceId = currentService.ServiceId
            installedWorkshopFile.FileId = workshopFileId

            ' The non-short-circuit Or always calls Find. A new row, or any install, saves the
            ' collection id and the details. An update of an existing row refreshes the details
            ' and clears UpdateAvailable.
            If Not installedWorkshopFile.Find() Or Not isUpdate Then
                installedWorkshopFile.CollectionId = workshopCollectionId
                installedWorkshopFile.FileDetails = serializer.Serialize(fileDetails)
                installedWorkshopFile.Save()
            ElseIf isUpdate Then
                installedWorkshopFile.FileDetails = serializer.Serialize(fileDetails)
                installedWorkshopFile.UpdateAvailable = False
                installedWorkshopFile.Save()
            End If

            ' Save the collection details
            If updateCollection Then
                ' The collection gets its own row, using the collection id as FileId. Find's
                ' result is ignored, so a row is saved whether or not it already existed.
                Dim collectionWorkshopFile As New SolneZa.GameHosting.SDK.Objects.ServiceWorkshopFile()
                collectionWorkshopFile.ServiceId = currentService.ServiceId
                collectionWorkshopFile.FileId = workshopCollectionId
                collectionWorkshopFile.Find()
                collectionWorkshopFile.IsCollection = True
                collectionWorkshopFile.UpdateAvailable = False

                ' The collection's own published details are stored from the first element of the
                ' reply. A reply without the expected keys leaves FileDetails unchanged.
                fileDetailsJson = WorkshopBrowser.GetFileDetails(workshopCollectionId)
                detailsSerialized = CType(serializer.DeserializeObject(fileDetailsJson), Dictionary(Of String, Object))

                If detailsSerialized.ContainsKey("response") Then
                    Dim collectionResponse As Dictionary(Of String, Object) = CType(detailsSerialized("response"), Dictionary(Of String, Object))
                    If collectionResponse.ContainsKey("publishedfiledetails") Then
                        Dim collectionFiles As Object() = CType(collectionResponse("publishedfiledetails"), Object())
                        Dim collectionFileDetails As Dictionary(Of String, Object) = Nothing
                        collectionFileDetails = CType(collectionFiles(0), Dictionary(Of String, Object))
                        collectionWorkshopFile.FileDetails = serializer.Serialize(collectionFileDetails)
                    End If
                End If

                ' A second API call returns the collection's children, which are stored serialized
                ' in CollectionDetails when present.
                fileDetailsJson = WorkshopBrowser.GetCollectionDetails(workshopCollectionId)
                detailsSerialized = CType(serializer.DeserializeObject(fileDetailsJson), Dictionary(Of String, Object))

                If detailsSerialized.ContainsKey("response") Then
                    Dim collectionDetailsResponse As Dictionary(Of String, Object) = CType(detailsSerialized("response"), Dictionary(Of String, Object))
                    If collectionDetailsResponse.ContainsKey("collectiondetails") Then
                        Dim collectionDetails As Dictionary(Of String, Object) = CType(CType(collectionDetailsResponse("collectiondetails"), Object())(0), Dictionary(Of String, Object))
                        If collectionDetails.ContainsKey("children") Then
                            collectionWorkshopFile.CollectionDetails = serializer.Serialize(collectionDetails("children"))
                        End If
                    End If
                End If

                collectionWorkshopFile.Save()
            End If

            ' Cleared only after all downloads, scripts and saves have finished.
            errorOccurred = False

            If isUpdate Then
                Me.WriteLog(String.Format("Steam workshop content ''{0}'' has been updated on {1}.", workshopFileId, currentService.ConnectionInfo))
                ' Returning here still runs the Finally block, so the service restart and flag
                ' cleanup happen for updates too.
                Return
            End If

            Me.WriteLog(String.Format("Steam workshop content ''{0}'' has been installed on {1}.", workshopFileId, currentService.ConnectionInfo))

        Finally
            ' Restart the service if the task completes
            If selectedGame IsNot Nothing And currentService IsNot Nothing AndAlso (selectedGame.Steam.WorkshopStopService And initialServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running) Then
                If isUpdate Then
                    currentService.Start("Updating steam workshop content")
                Else
                    currentService.Start("Installing steam workshop content")
                End If
            End If

            ' Remove custom fields when we are done with them
            If Not currentService Is Nothing AndAlso CBool(currentService.CustomFields("AutomationTaskIsRunning")) Then
                currentService.CustomFields("AutomationTaskIsRunning") = False
                currentService.Save()
                Me.WriteDebugLog("Removing custom fields on this service so other tasks can run.")
            End If

            If errorOccurred Then
                ' Writes the error debug line only. The exception itself keeps propagating after
                ' this block.
                Me.WriteDebugLog(Resources.AutomationProcesses.DebugMessage_ErrorOccurredFormat("Err"))
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Both paths are resolved with GetFullPath, so ".." segments are collapsed before comparing.
    ''' The comparison ignores case only when the server runs Windows.
    ''' </summary>
    Private Function IsPathInsideDirectory(ByVal baseDirectory As String, ByVal candidatePath As String) As Boolean
        Dim comparison As StringComparison = StringComparison.Ordinal
        If Me.server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows Then
            comparison = StringComparison.OrdinalIgnoreCase
        End If

        ' A trailing separator is added so a sibling folder doesn't match. For example, base
        ' "C:\a\b" becomes "C:\a\b\", which "C:\a\bc\x" does not start with.
        Dim basePath As String = Path.GetFullPath(baseDirectory).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim fullPath As String = Path.GetFullPath(candidatePath)

        Return fullPath.StartsWith(basePath, comparison)
    End Function

    ''' <summary>
    ''' Estimates download progress as the folder size compared with the expected size. The second
    ''' parameter only appears in log text. The result is a rounded percent, which can exceed 100 if
    ''' the folder holds extra files.
    ''' </summary>
    Private Function Task_UpdateSteamWorkshop_CheckDownloadProgress(ByVal workshopFileId As UInteger, ByVal steamAccountString As String, ByVal downloadFileLength As Long, ByVal sourceDir As String, ByVal destDir As String, ByVal retryCount As Integer) As Short
        Dim downloadProgress As Short = 0

        Try
            Dim downloadDirectory As String = Nothing

            ' Find our location
            If Directory.Exists(sourceDir) Then
                ' The staging folder wins when both exist. If neither folder exists, the result
                ' stays 0.
                downloadDirectory = sourceDir
            ElseIf Directory.Exists(destDir) Then
                downloadDirectory = destDir
            End If

            If Not downloadDirectory Is Nothing Then
                ' Get the download directory length
                Dim downloadLength As Long = GetFolderSize(downloadDirectory)

                ' For example, 750 bytes against 1000 gives 75. An expected length of 0 produces a
                ' non-finite value that CShort rejects, and the Catch below returns 0.
                downloadProgress = CShort(Math.Round(downloadLength / downloadFileLength * 100, 0))

                ' Write to the log
                If retryCount > 0 Then
                    ' The log entry is updated in place, with the retry count appended once a
                    ' retry has started.
                    RewriteLastLogEntry(String.Format("Downloading workshop file id ''{0}'' ({2}%) from steam account ''{1}''. ... Retrying ({3}).", steamAccountString, retryCount, downloadLength, downloadFileLength), downloadProgress, False)
                Else
                    RewriteLastLogEntry(String.Format("Downloading workshop file id ''{0}'' ({1}%) from steam account ''{2}''..", steamAccountString, downloadLength, downloadFileLength), downloadProgress, False)
                End If
            End If
        Catch
            ' Nothing bad, we're still checking the progress!
        End Try

        ' 0 means either that no progress was measured or that an error occurred. Callers treat
        ' anything below 100 as incomplete.
        Return downloadProgress
    End Function

End Class
