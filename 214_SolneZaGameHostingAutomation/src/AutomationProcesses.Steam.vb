' Keeps a game service's Steam Workshop content in sync with Steam and runs service start, stop
' and restart actions for one server. Workshop data comes from WorkshopBrowser as JSON, which the
' code walks as nested dictionaries under a "response" key. It compares that data with
' ServiceWorkshopFile records or stores it in them. Task input arrives as XML in
' Arguments.Arguments, and results go out through SetResponse and WriteLog. GetCollectionFileSteps
' writes step arguments with the serviceId, fileId, collectionId and shouldRestart keys that
' InstallWorkshopFile reads, and InstallWorkshopFile holds the service's IsBusy flag for its whole
' run.
Imports System.IO
Imports System.Web.Script.Serialization
Imports SolneZa.GameHosting.SDK.Automation
Imports SolneZa.GameHosting.SDK.GameMonitor
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Scripting
Imports SolneZa.TaskScheduler.ModuleApi

Partial Public Class AutomationProcesses
    Inherits StepBase


#Region " Private Variables "

#End Region

#Region " Steam "

    ''' <summary>
    ''' Builds steps without running them. For each stored file of the collection that Steam no
    ''' longer lists, it adds a details-update step (process 22). Then, for each listed file the
    ''' service has not stored at all, it adds a download step (process 21). Example: stored {1,2}
    ''' and Steam lists {2,3}, giving an update step for 1 and a download step for 3.
    ''' </summary>
    Private Function GetCollectionFileSteps(gameService As SolneZa.GameHosting.SDK.Objects.Service, collectionId As ULong) As List(Of StepInfo)

        Dim steps As New List(Of StepInfo)

        Dim filesFromCollection As New List(Of String)
        ' Only response.collectiondetails[0].children is read. If any level is missing, the list
        ' stays empty, so every stored file of the collection gets an update step.
        Dim collectionJson As String = SolneZa.Helper.Steam.WorkshopBrowser.GetCollectionDetails(collectionId)
        Dim jss As New System.Web.Script.Serialization.JavaScriptSerializer()

        Dim properties As Dictionary(Of String, Object) = CType(jss.DeserializeObject(collectionJson), Dictionary(Of String, Object))
        If (properties.ContainsKey("response")) Then
            Dim response As Dictionary(Of String, Object) = CType(properties("response"), Dictionary(Of String, Object))
            If (response.ContainsKey("collectiondetails")) Then
                Dim collectionDetails As Dictionary(Of String, Object) = CType(DirectCast(response("collectiondetails"), Object())(0), Dictionary(Of String, Object))
                If (collectionDetails.ContainsKey("children")) Then
                    Dim children As Object() = CType(collectionDetails("children"), Object())
                    For i As Integer = 0 To children.Length - 1
                        Dim child As Dictionary(Of String, Object) = CType(children(i), Dictionary(Of String, Object))
                        ' Ids are kept as strings, so the membership test below compares the text
                        ' form of FileId.
                        filesFromCollection.Add(child("publishedfileid").ToString())
                    Next
                End If
            End If
        End If

        ' The collection list drives the update steps. The wider service list stops a download
        ' from being scheduled for a file the service already holds in some other way.
        Dim dbFilesInCollection As SolneZa.SDK.Objects.ObjectList = ServiceWorkshopFile.GetCollectionFileIds(gameService.ServiceId, collectionId)
        Dim dbFilesInService As SolneZa.SDK.Objects.ObjectList = ServiceWorkshopFile.GetServiceFileIds(gameService.ServiceId)
        For Each workshopFile As ServiceWorkshopFile In dbFilesInCollection
            If Not filesFromCollection.Contains(workshopFile.FileId.ToString()) Then
                Dim step_workshopFileDetails As New StepInfo()
                Dim data As XmlField = New XmlField()
                data.SetValue("serviceId", gameService.ServiceId)
                data.SetValue("fileId", workshopFile.FileId)
                data.SetValue("collectionId", collectionId)
                step_workshopFileDetails.ModuleId = Arguments.ModuleId
                step_workshopFileDetails.ProcessId = 22
                step_workshopFileDetails.ServerId = gameService.ServerId
                step_workshopFileDetails.DisplayName = String.Format("[{0}] Update workshop file details", workshopFile.FileId)
                step_workshopFileDetails.Arguments = data.ToString()
                steps.Add(step_workshopFileDetails)
            End If
        Next

        For Each fileId As String In filesFromCollection

            ' Each Steam id is parsed as UInt32 to match the key type. A non-numeric or too-large
            ' id makes Parse throw, and then no steps are returned.
            If (dbFilesInCollection.FindByKey(gameService.ServiceId, UInt32.Parse(fileId)) Is Nothing AndAlso dbFilesInService.FindByKey(gameService.ServiceId, UInt32.Parse(fileId)) Is Nothing) Then
                Dim data As New XmlField()
                data.SetValue("serviceId", gameService.ServiceId)
                data.SetValue("fileId", UInt32.Parse(fileId))
                data.SetValue("collectionId", collectionId)
                data.SetValue("includedByCollection", False)
                Dim step_workshopFileDownload As New StepInfo()
                step_workshopFileDownload.ModuleId = Arguments.ModuleId
                step_workshopFileDownload.ProcessId = 21
                step_workshopFileDownload.ServerId = gameService.ServerId
                step_workshopFileDownload.DisplayName = String.Format("[{0}] Download workshop file", fileId)
                step_workshopFileDownload.Arguments = data.ToString()
                steps.Add(step_workshopFileDownload)
            End If
        Next

        ' Only the final step carries shouldRestart=True: the last download if there is one,
        ' otherwise the last update. An empty list flags nothing.
        If steps.Count > 0 Then

            ' Now update the restart value for the last workshop file item
            Dim lastStep As StepInfo = steps(steps.Count - 1)
            ' StepInfo holds its arguments only as a string, so they are reparsed from XML,
            ' changed and serialised back.
            Dim lastStepArguments As New XmlField(lastStep.Arguments)
            lastStepArguments.SetValue("shouldRestart", True)
            lastStep.Arguments = lastStepArguments.ToString()
            steps(steps.Count - 1) = lastStep

        End If

        Return steps

    End Function

    ''' <summary>
    ''' Applies the action from the task arguments to the services on this server: start (1), stop
    ''' (2) or restart (3). It can limit the work to the listed game ids and, for stop and restart,
    ''' to services with no players. Each service is handled and logged on its own, and a failure on
    ''' one does not end the loop.
    ''' </summary>
    Private Sub RestartServices()

        Dim info As GameHostingRestartServicesInfo =
                CType(SolneZa.SDK.Misc.ObjectXml.XmlToObject(Arguments.Arguments, GetType(GameHostingRestartServicesInfo)), GameHostingRestartServicesInfo)

        Dim services As SolneZa.SDK.Objects.ObjectList
        Dim tmpServices As SolneZa.SDK.Objects.ObjectList = Service.GetServicesByServerId(_server.ServerId)
        Dim availableGames As SolneZa.SDK.Objects.ObjectList = Game.GetGames()
        Dim numberOfPlayers As Integer = 0

        'If list of game IDs has items, we need to go through each of these to get the games and restart just the logic related to that game
        'If the game IDs aren't specified, we go through ALL games and then the logic on whether to restart or not is the same as above

        services = New SolneZa.SDK.Objects.ObjectList()

        ' An empty Games array means every service on the server; otherwise only services whose
        ' GameId appears in it are used.
        If info.Games.Length = 0 Then
            services = tmpServices
        Else
            For Each gameService As Service In tmpServices
                If Array.IndexOf(info.Games, gameService.GameId) <> -1 Then
                    services.Add(gameService)
                End If
            Next
        End If

        ' Iterate over the services
        Dim i As Integer = 0
        For Each gameService As Service In services

            ' Services whose game is not in the game list are passed over with no log and do not
            ' advance the progress counter.
            Dim serviceGame As Game = availableGames.FindByKey(gameService.GameId)
            If serviceGame IsNot Nothing Then
                Dim shouldRestart As Boolean = True
                numberOfPlayers = 0

                'Here we will loop through the services, need to check if the service has players remaining if empty flag has been marked as true
                If Not String.IsNullOrEmpty(serviceGame.QueryProtocol) AndAlso (info.OnlyIfEmpty And
                                                                         (info.Action = 2 Or info.Action = 3)) AndAlso
                   gameService.Status.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                    ' Players are queried only when all of these hold: the game has a query
                    ' protocol, OnlyIfEmpty is set, the action is stop or restart, and the service
                    ' is running. A start is never held back by players.
                    Dim results As QueryResults =
                            ServerQuery.GetQueryResults(_server, serviceGame, gameService)
                    numberOfPlayers = results.NumPlayers

                    'Here we will check if the game server is running, if yes, then we'll check the number of players
                    If results.Running = True AndAlso results.NumPlayers > 0 Then
                        ' A running server with at least one player is left alone. numberOfPlayers
                        ' feeds the skip message and stays 0 when no query was made.
                        shouldRestart = False
                    End If
                End If

                i += 1
                ' Progress is the share of handled services as a percentage. It uses VB's floating
                ' division and Math.Round's default to-even rounding, so 3 services report 33, 67
                ' and 100.
                Dim progress As Int16 = Math.Round(i / services.Count * 100, 0)

                ' Services with Disabled startup are never acted on, even when no player check
                ' applies, and are logged as skipped.
                If shouldRestart = True And gameService.Startup <> SolneZa.SDK.Objects.ServiceStartup.Disabled Then
                    ' Restart service
                    Try
                        ' An Action other than 1 to 3 matches no case, so nothing happens and
                        ' nothing is logged for that service.
                        Select Case info.Action
                            Case 1
                                ' Start the service
                                gameService.Start("ACP")
                                WriteLog(Resources.AutomationProcesses.Message_ServiceStartedFormat(gameService.ConnectionInfo), progress)
                            Case 2
                                ' Stop the service
                                gameService.Stop("ACP")
                                WriteLog(Resources.AutomationProcesses.Message_ServiceStoppedFormat(gameService.ConnectionInfo), progress)
                            Case 3
                                ' Restart the service
                                gameService.Restart("ACP")
                                WriteLog(Resources.AutomationProcesses.Message_ServiceRestartedFormat(gameService.ConnectionInfo), progress)
                        End Select
                    Catch ex As Exception
                        ' Logged without progress; the loop goes on with the next service.
                        WriteLog($"[{gameService.ConnectionInfo}] An error occurred processing service; message: {ex.ToString()}")
                    End Try
                Else
                    WriteLog(
                        Resources.AutomationProcesses.Message_ServiceSkippedFormat(gameService.ConnectionInfo,
                                                                                     numberOfPlayers), progress)
                End If
            End If
        Next

        ' Set the response
        Dim xml As New XmlField()
        ' The response is an empty XML document, with no per-service result.
        SetResponse(xml.ToString())

    End Sub

    ''' <summary>
    ''' Installs one workshop file for a service. It reads the file's Steam details and stops the
    ''' service if the game requires it. It then runs the game's BeforeWorkshopInstall scripts with
    ''' the file's paths and the service's other workshop ids, and clears the file's content folder.
    ''' It removes the stored record, refreshes the collection record when flagged, and starts the
    ''' service again. The Finally block restores a service stopped here and clears the busy flag,
    ''' while any exception still propagates.
    ''' </summary>
    Private Sub InstallWorkshopFile()
        ' Stays True until the last step succeeds, so the Finally block can tell a failed run from
        ' a finished one.
        Dim shouldCleanup As Boolean = True
        ' Set only after this method stops the service, so a failure restarts only a service that
        ' was stopped here.
        Dim serviceStopped As Boolean = False
        Dim gameService As Service = Nothing
        Try

            ' Get service
            Dim xml As New XmlField()
            xml.LoadXml(Arguments.Arguments)
            gameService = New Service(CType(xml("serviceId"), Integer))
            ' The busy flag and task id are saved at once, so they are visible while the install
            ' runs; the Finally block resets IsBusy.
            gameService.CustomFields("IsBusy") = True
            gameService.CustomFields("LastTaskId") = Arguments.TaskId
            gameService.SaveAppDataColumn()

            ' Remove problem arguments (for now)
            RemoveProblemArguments(gameService)

            ' Get the game
            Dim serviceGame As New Game(gameService.GameId)

            'Get the file details
            Dim fileId As UInt32 = CType(xml("fileId"), UInt32)
            Dim workshopFileOld As UInt32 = 0
            Dim workshopFileRestarted As Boolean = False
            Dim workshopCollectionRestarted As Boolean = False
            ' With a collectionId, the collection id is kept as workshopFileOld, and the restarted
            ' and shouldRestart flags decide the record clean-up at the end.
            If xml.HasValue("collectionId") Then
                workshopFileOld = CType(xml("collectionId"), UInt32)
                workshopFileRestarted = CType(xml("restarted"), Boolean)
                workshopCollectionRestarted = CType(xml("shouldRestart"), Boolean)
            End If

            WriteLog($"Processing workshop file ""{fileId}""")

            ' Only response.publishedfiledetails[0] is used. A reply without it ends the install
            ' with an exception before the service is stopped.
            Dim workshopDetail As String = SolneZa.Helper.Steam.WorkshopBrowser.GetFileDetails(fileId)


            Dim jss As New System.Web.Script.Serialization.JavaScriptSerializer()

            Dim properties As Dictionary(Of String, Object) = CType(jss.DeserializeObject(workshopDetail), Dictionary(Of String, Object))
            Dim publishedFile As Dictionary(Of String, Object) = Nothing
            If (properties.ContainsKey("response")) Then
                Dim response As Dictionary(Of String, Object) = CType(properties("response"), Dictionary(Of String, Object))
                If (response.ContainsKey("publishedfiledetails")) Then
                    publishedFile = CType(DirectCast(response("publishedfiledetails"), Object())(0), Dictionary(Of String, Object))
                Else
                    Throw New Exception("Unable to obtain description for workshop file.")
                End If
            Else
                Throw New Exception("Unable to obtain description for workshop file.")
            End If

            Dim workshopFile As New ServiceWorkshopFile()
            workshopFile.ServiceId = gameService.ServiceId
            workshopFile.FileId = fileId
            ' If Steam's reply lacks contents_json but a record exists, the stored FileDetails
            ' JSON replaces the reply, so the paths below come from the last stored details.
            If workshopFile.Find() AndAlso Not publishedFile.ContainsKey("contents_json") Then
                publishedFile = CType(jss.DeserializeObject(workshopFile.FileDetails), Dictionary(Of String, Object))
            End If


            ' Missing keys fall back to the defaults passed to GetDictionaryValue instead of
            ' throwing.
            Dim fileName As String = CType(GetDictionaryValue(publishedFile, "contents_json", "{}"), String)
            Dim fileNameFromDescription As String = CType(GetDictionaryValue(publishedFile, "appworkshopfilename", String.Empty), String)
            Dim fileSize As Long = CType(GetDictionaryValue(publishedFile, "file_size", 0), Long)


            ' Variables
            Dim pathPlaceholderFileCdn As New List(Of String)
            Dim activeCollectionsPath As String = SolneZa.SDK.Misc.FileSystem.CombinePath(gameService.RootDirectory, $"steamapps/workshop/content/{serviceGame.Steam.SteamStoreGameId}/{fileId}", _server.OperatingSystem)
            Dim pathFile As String = String.Empty
            Dim pathFileName As String = String.Empty
            Dim pathFileSource As String = String.Empty

            ' Get detailed files
            If publishedFile.ContainsKey("hcontent_files") Then
                ' Only the csize value of each hcontent_files entry is collected. The scripts get
                ' these both as an array and as an &-joined string.
                For Each o As Dictionary(Of String, Object) In DirectCast(publishedFile("hcontent_files"), Object())
                    pathPlaceholderFileCdn.Add(o("csize").ToString)
                Next
            End If

            ' Collection path check

            If String.IsNullOrEmpty(fileNameFromDescription) Then

                ' Without appworkshopfilename, the path, name and source come from contents_json
                ' even when it is empty. With it, they are set only when contents_json has a value
                ' and otherwise stay empty.
                pathFile = CType(GetDictionaryValue(publishedFile, "contents_json", String.Empty), String)
                pathFileName = System.IO.Path.GetFileName(pathFile)
                pathFileSource = SolneZa.SDK.Misc.FileSystem.CombinePath(activeCollectionsPath, pathFile, _server.OperatingSystem)

            Else

                pathFile = CType(GetDictionaryValue(publishedFile, "contents_json", String.Empty), String)
                If Not String.IsNullOrEmpty(pathFile) Then
                    pathFileName = System.IO.Path.GetFileName(pathFile)
                    pathFileSource = SolneZa.SDK.Misc.FileSystem.CombinePath(activeCollectionsPath, pathFile, _server.OperatingSystem)
                End If

            End If

            ' Check if server is online
            ' Shut down to complete installation
            Dim status2 As SolneZa.Interfaces.Server.ServiceStatus = gameService.Status.ServiceStatus

            ' The prior status is kept in status2, so the service is started again at the end only
            ' if it was running before it was stopped here.
            If serviceGame.Steam.WorkshopStopService AndAlso status2 = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                gameService.Stop("ACP")
                serviceStopped = True
            End If


            ' Generate install step

            Dim singleCollectionList As String = String.Empty
            Dim partitionedList As New List(Of UInt64)
            ' The list of the service's other workshop files leaves out the file being installed
            ' and drops duplicate ids.
            Dim dbFilesInService As SolneZa.SDK.Objects.ObjectList = ServiceWorkshopFile.GetServiceFileIds(gameService.ServiceId)
            Dim serviceFilebyFileID As ServiceWorkshopFile = dbFilesInService.FindByKey(gameService.ServiceId, fileId)
            If Not serviceFilebyFileID Is Nothing Then
                dbFilesInService.Remove(serviceFilebyFileID)
            End If
            For Each workshopFileIdFromDb As ServiceWorkshopFile In dbFilesInService
                If Not partitionedList.Contains(workshopFileIdFromDb.FileId) Then
                    partitionedList.Add(workshopFileIdFromDb.FileId)
                    ' Each id is put into the game's WorkshopFileIdFormat by turning {fileId} into
                    ' a String.Format placeholder, so any other braces in that format are read as
                    ' format items.
                    Dim folderName As String = String.Format(serviceGame.Steam.WorkshopFileIdFormat.Replace("{fileId}",
                                                                                                     "{0}"),
                                                             workshopFileIdFromDb.FileId)
                    If Not String.IsNullOrEmpty(singleCollectionList) Then
                        ' A literal \n in the separator becomes a real line break. Example: format
                        ' "@{fileId}" and separator ";" with ids 5 and 7 give "@5;@7".
                        singleCollectionList += serviceGame.Steam.WorkshopFileIdSeparator.Replace("\n", Environment.NewLine)
                    End If
                    singleCollectionList += folderName
                End If
            Next

            WriteLog("Running delete user scripts...", 0)

            ' Run the script
            Dim scriptUtil As ScriptUtility = gameService.GetScriptUtility()
            ' Every value the event scripts use is registered by name before they run, including
            ' this object itself.
            scriptUtil.AddObject("automationProcesses", Me)
            scriptUtil.AddObject("installationFileName", fileNameFromDescription)
            scriptUtil.AddObject("installationPath", activeCollectionsPath)
            scriptUtil.AddObject("collectionPath", pathFile)
            scriptUtil.AddObject("collectionFileName", pathFileName)
            scriptUtil.AddObject("collectionFileSource", pathFileSource)
            scriptUtil.AddObject("collectionId", fileId)
            scriptUtil.AddObject("workshopFileList", partitionedList.ToArray())
            scriptUtil.AddObject("workshopFileIds", singleCollectionList)
            scriptUtil.AddObject("workshopFileListFromArray", pathPlaceholderFileCdn.ToArray())
            scriptUtil.AddObject("fileNameCRC", fileName)
            scriptUtil.AddObject("downloadModInfoFromFolder", String.Join("&", pathPlaceholderFileCdn.ToArray()))
            ' The scripts run before the content folder is deleted, so they can still read the
            ' downloaded files.
            GameScript.ExecuteEventScripts(scriptUtil.ScriptEngineManager,
                                           ServiceEvent.BeforeWorkshopInstall, serviceGame.Scripts)


            If Directory.Exists(activeCollectionsPath) Then
                ' The whole content folder is removed recursively once the scripts have run.
                Directory.Delete(activeCollectionsPath, True)
            End If

            ' Run chmod
            If _server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux Then
                ' On Linux, the game permissions are applied again after the folder changes.
                ApplyGamePermissions(gameService)
            End If

            ' Set incremental restart
            Dim responseXml As New XmlField()
            responseXml.SetValue("serviceId", gameService.ServiceId)
            ' The response reports the collection id as both fileId and serviceRestartFile, not
            ' the file just installed.
            responseXml.SetValue("fileId", xml("collectionId"))
            responseXml.SetValue("serviceRestartFile", xml("collectionId"))
            SetResponse(responseXml.ToString())

            'get file details and update workflow
            If workshopFile.RowStatus = SolneZa.SDK.Objects.RowStatus.NotModified Or workshopFile.RowStatus = SolneZa.SDK.Objects.RowStatus.DataModified Then
                ' A record loaded by Find (unchanged or modified status) is deleted; a file that
                ' was never stored has nothing to delete.
                workshopFile.Delete()
            End If

            'if this ws file has been updated from the collection, delete it
            If workshopFileRestarted Then
                ' When the restarted flag is set, the record keyed by the collection id is deleted
                ' too.
                Dim manualUpdateWorkshop As New ServiceWorkshopFile()
                manualUpdateWorkshop.ServiceId = gameService.ServiceId
                manualUpdateWorkshop.FileId = workshopFileOld
                If manualUpdateWorkshop.Find() Then
                    manualUpdateWorkshop.Delete()
                End If
            End If

            'get collection details and update workflow
            'if this workshop collection is being updated, update the collection details and reset the update available flag
            If workshopCollectionRestarted Then
                ' With shouldRestart set, the collection's record is refreshed. UpdateAvailable is
                ' cleared, and FileDetails and CollectionDetails are rewritten from fresh Steam
                ' replies before a single Save.
                Dim updateWorkshopCollection As New ServiceWorkshopFile()
                updateWorkshopCollection.ServiceId = gameService.ServiceId
                updateWorkshopCollection.FileId = workshopFileOld
                If updateWorkshopCollection.Find() Then
                    updateWorkshopCollection.UpdateAvailable = False

                    'get updated file details
                    workshopDetail = SolneZa.Helper.Steam.WorkshopBrowser.GetFileDetails(workshopFileOld)

                    properties = CType(jss.DeserializeObject(workshopDetail), Dictionary(Of String, Object))
                    If (properties.ContainsKey("response")) Then
                        Dim response As Dictionary(Of String, Object) = CType(properties("response"), Dictionary(Of String, Object))
                        If (response.ContainsKey("publishedfiledetails")) Then
                            Dim responseItems As Object() = CType(response("publishedfiledetails"), Object())
                            Dim fileDetailsUpdate As Dictionary(Of String, Object)
                            fileDetailsUpdate = Nothing
                            fileDetailsUpdate = CType(responseItems(0), Dictionary(Of String, Object))
                            ' Stores the first published-file entry as JSON; a reply without it
                            ' leaves the old FileDetails in place.
                            updateWorkshopCollection.FileDetails = jss.Serialize(fileDetailsUpdate)
                        End If
                    End If

                    'get updated collection details
                    workshopDetail = SolneZa.Helper.Steam.WorkshopBrowser.GetCollectionDetails(workshopFileOld)

                    properties = CType(jss.DeserializeObject(workshopDetail), Dictionary(Of String, Object))
                    If (properties.ContainsKey("response")) Then
                        Dim response As Dictionary(Of String, Object) = CType(properties("response"), Dictionary(Of String, Object))
                        Dim collectionDetails As Dictionary(Of String, Object) = Nothing
                        If (response.ContainsKey("collectiondetails")) Then
                            Dim responseItems As Object() = CType(response("collectiondetails"), Object())
                            collectionDetails = CType(responseItems(0), Dictionary(Of String, Object))
                            If (collectionDetails.ContainsKey("children")) Then
                                ' Only the children array is stored as CollectionDetails, the same
                                ' array GetCollectionFileSteps reads from Steam.
                                updateWorkshopCollection.CollectionDetails = jss.Serialize(collectionDetails("children"))
                            End If
                        End If
                    End If

                    updateWorkshopCollection.Save()

                End If
            End If

            If serviceGame.Steam.WorkshopStopService And status2 = SolneZa.Interfaces.Server.ServiceStatus.Running Then

                ' Starts the service again only when it was running before and was stopped for the
                ' install. serviceStopped is reset so the Finally block does not start it a second
                ' time.
                gameService.Start("ACP")
                serviceStopped = False

            End If

            ' Cleared only after every step has succeeded.
            shouldCleanup = False
            WriteLog($"Workshop file ""{fileId}"" for {gameService.ConnectionInfo} installation completed.")

        Finally
            ' A service stopped for the install is started again when a later step failed.
            If serviceStopped AndAlso gameService IsNot Nothing Then
                Try
                    ' Reached only after a failure between the stop and the normal start. A start
                    ' error here is logged and swallowed, so it does not replace the original
                    ' exception.
                    gameService.Start("ACP")
                Catch ex As Exception
                    WriteLog($"[{gameService.ConnectionInfo}] An error occurred processing service; message: {ex.ToString()}")
                End Try
            End If

            ' gameService is Nothing when loading the service failed, so there is no flag to
            ' clear.
            If gameService IsNot Nothing AndAlso CType(gameService.CustomFields("IsBusy"), Boolean) Then
                gameService.CustomFields("IsBusy") = False
                gameService.SaveAppDataColumn()
            End If

            If shouldCleanup Then
                ' A failure is logged here only at debug level; the exception still leaves the
                ' method.
                WriteDebugLog(Resources.AutomationProcesses.DebugMessage_ErrorOccurredFormat("WSInstall"))
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Returns the value for key, or defaultValue when the key is absent. A key that is present
    ''' with a null value returns null, not the default.
    ''' </summary>
    Private Function GetDictionaryValue(maps As Dictionary(Of String, Object), key As String, defaultValue As Object) As Object

        Dim returnValue As Object

        If maps.ContainsKey(key) Then
            returnValue = maps(key)
        Else
            returnValue = defaultValue
        End If

        Return returnValue

    End Function

#End Region

End Class
