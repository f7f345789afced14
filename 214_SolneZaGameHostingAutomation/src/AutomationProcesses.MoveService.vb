' Moves a hosted game service to another server. It reads move arguments from the step's XML, runs
' the before-move scripts, stops and uninstalls the service, archives its root directory, and
' uploads the archive through a file provider chosen by type name. If the original is kept, the
' service is reinstalled on the source. _SourceServer and _DestinationDatacenter are read here but
' never assigned, so they must be set before MoveService runs. If any step throws, the Finally
' block deletes leftover archives and clears the service's moving flag.
Imports System.IO
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.FileProviders
Imports SolneZa.GameHosting.SDK.Automation
Imports SolneZa.SDK.Scripting

Partial Public Class AutomationProcesses
    Inherits SolneZa.TaskScheduler.ModuleApi.StepBase

    Dim _SourceServer As SolneZa.GameHosting.SDK.Objects.Server
    Dim _DestinationDatacenter As SolneZa.SDK.Objects.Datacenter
    Dim _SumProgress As Double
    ''' <summary>
    ''' Progress percentage reported through UpdateProgress; MoveService sets it to 10, 20 and 60 as
    ''' it passes each stage.
    ''' </summary>
    Dim _CurrentProgress As Short

#Region "Methods for Moving a Service"

    ''' <summary>
    ''' Task to move a service to another server
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MoveService()
        Dim moveInfo As GameHostingMoveInfo
        ' Starts as True and is cleared only after the response is set, so any exception before
        ' then triggers the cleanup in Finally. There is no Catch, so the exception still
        ' propagates to the caller.
        Dim errorOccurred As Boolean = True
        ' Each archive path is added before compression starts, so Finally can also remove a
        ' partly written archive.
        Dim tempArchiveFilenames As New List(Of String)
        Try
            moveInfo = CType(
            SolneZa.SDK.Misc.ObjectXml.XmlToObject(Me.Arguments.Arguments, GetType(GameHostingMoveInfo)), GameHostingMoveInfo)

            Dim svc As New SolneZa.GameHosting.SDK.Objects.Service(moveInfo.ServiceId)
            Dim destinationServer = SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(moveInfo.ToServer)
            Dim game As New Game(svc.GameId)
            Dim user As New SolneZa.SDK.Objects.User(svc.UserId)

            Dim tempBackupDirectory As String = Path.Combine(_SourceServer.UserFilesPath, Guid.NewGuid().ToString().Split("-"c)(0))
            ' Captured before Stop so the service can be restarted afterwards and its original
            ' status reported in the response.
            Dim oldSvcStatus = svc.Status
            'Create script engine
            ScriptUtil = New SolneZa.SDK.Scripting.ScriptUtility(New ObjectList(_SourceServer, game, user, _DestinationDatacenter))
            ' The variable name comes from the argument type, giving "ParentGameHostingMoveInfo".
            ScriptUtil.ScriptEngineManager.AddVariable($"Parent{moveInfo.[GetType]().Name}", moveInfo)
            ScriptUtil.ScriptEngineManager.AddVariable(NameOf(AutomationProcesses), Me)
            ScriptUtil.ScriptEngineManager.AddVariable(NameOf(svc.RootDirectory), svc.RootDirectory)
            ScriptUtil.AddObject(svc)
            _CurrentProgress = 10
            UpdateProgress(_CurrentProgress)
            WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.BeforeMove))
            ' Before-move scripts run while the service is still in its original state, before it
            ' is stopped and uninstalled.
            GameScript.ExecuteEventScripts(ScriptUtil.ScriptEngineManager, ServiceEvent.BeforeMove, game.Scripts)
            svc.[Stop]("Moving")
            ' The moving flag and task id are saved before uninstalling, so a failure leaves a
            ' flag that Finally can reset.
            svc.CustomFields(CommonDatabaseFields.SvcDatabaseFieldNameMoving) = True
            svc.CustomFields(CommonDatabaseFields.SvcDatabaseFieldTaskId) = Arguments.TaskId
            svc.SaveAppDataColumn()
            WriteDebugLog("Service data saved")
            svc.Uninstall(False, False, False)
            _CurrentProgress = 20
            UpdateProgress(_CurrentProgress)
            _SumProgress = 0.4
            ' send services directory to client

            Dim tempArchive As String = Path.Combine(New DirectoryInfo(svc.RootDirectory).Parent.FullName, String.Format("ServiveMove_{0}{1}",
                                                                                    Guid.NewGuid().
                                                                                            ToString().Split("-"c)(0),
                                                                                    IIf(SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() =
                                                                                            SolneZa.SDK.Objects.OperatingSystem.Windows, ".zip",
                                                                                        ".tar.gz")))
            ' The archive sits in the parent of the service root, so it is not inside the tree
            ' being compressed. Its name is ServiveMove_ plus the first GUID group, with .zip on
            ' Windows and .tar.gz elsewhere.
            Dim tempDirectory As String = Path.GetDirectoryName(tempArchive)
            Dim tempFilename As String = Path.GetFileName(tempArchive)
            tempArchiveFilenames.Add(tempArchive)
            WriteLog(Resources.AutomationProcesses.Message_CompressingFilesToFormat(tempArchive))
            _compressor.Compress(SolneZa.SDK.Misc.Windows.AddSupportForLongPath(svc.RootDirectory), Nothing, tempArchive)
            _CurrentProgress = 60
            UpdateProgress(_CurrentProgress)
            ' When the original is kept, the uninstalled service is found and configured again. It
            ' is restarted only if it was Running before the move.
            If Not moveInfo.DeleteOriginal Then
                svc.Find()
                svc.Configure()
                svc.CustomFields(CommonDatabaseFields.SvcDatabaseFieldNameMoving) = False
                svc.Save()
                WriteDebugLog("Service data saved")
                If oldSvcStatus.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                    svc.Start("Moving")
                End If
            End If
            WriteLog(Resources.AutomationProcesses.Message_UploadingToNewServer &
                     String.Format("({0})", SolneZa.SDK.Misc.FileSystem.GetFileSizeFromBytes(New FileInfo(tempArchive).Length)
                                   ))
            ' Type.GetType is called with throwOnError True, so an unknown provider name throws.
            ' The cast to the write extension throws if the provider does not implement it.
            Dim client As IFileProviderClient = CType(Activator.CreateInstance(Type.GetType(moveInfo.DestinationFileProvider, True)), IFileProviderClient)
            Dim ext = CType(client, IFileProviderClientWriteExtension)

            AddHandler client.Progress, AddressOf client_Progress
            client.FileSource = moveInfo.ToServer
            client.LocalRoot = tempDirectory
            ' With an empty remote root, the archive is written by its bare filename on the
            ' destination server set as FileSource.
            client.RemoteRoot = String.Empty
            ext.WriteFile(tempFilename, $"Uploading {tempFilename}")
            ' The path stays in tempArchiveFilenames, but Finally checks Exists before deleting.
            File.Delete(tempArchive)

            ' Keys are removed only when the original is deleted and the destination either has
            ' fast download disabled or uses a different fast download provider source.
            If moveInfo.DeleteOriginal AndAlso (Not destinationServer.EnableFastDownload OrElse
                destinationServer.ClientFastDownloadProviderSourceId <>
                _SourceServer.ClientFastDownloadProviderSourceId) Then
                Call RemoveKeys(svc, game)
            End If
            If moveInfo.DeleteOriginal Then
                Call RemoveForceUpdates(game, svc)
            End If


            If moveInfo.DeleteOriginal AndAlso (_SourceServer.WindowsFirewallEnabled And
               SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Windows) Then
                SolneZa.SDK.Misc.WindowsFirewall.RemoveAllowedProgramAndPorts(svc.Executable, svc.IpAddress, svc.GetAllPorts(),
                                                                      svc.ConnectionInfo)
            End If
            ' The response carries the archive's bare filename and the serialized pre-move status,
            ' for use by whatever consumes this step's response.
            Dim xf As New SolneZa.SDK.Database.XmlField
            xf.SetValue(CommonDatabaseFields.SvcDatabaseFieldSourceArchive, tempFilename)
            xf.SetValue(CommonDatabaseFields.SvcDatabaseFieldSourceSvcStatus, SolneZa.SDK.Misc.ObjectXml.ObjectToXml(oldSvcStatus))
            SetResponse(xf.ToString())
            errorOccurred = False
        Finally
            If errorOccurred Then
                WriteDebugLog(Resources.AutomationProcesses.DebugMessage_ErrorOccurredFormat("MoveService"))
                For Each tempFile As String In tempArchiveFilenames
                    Dim tempFileInfo As New FileInfo(tempFile)
                    If tempFileInfo.Exists Then
                        WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingFileFormat(tempFileInfo.FullName))
                        tempFileInfo.IsReadOnly = False
                        tempFileInfo.Delete()
                    End If
                Next
                ' A fresh instance is looked up by id, and the flag is cleared only when Find
                ' returns True.
                Dim movedService As New SolneZa.GameHosting.SDK.Objects.Service()
                movedService.ServiceId = moveInfo.ServiceId
                If movedService.Find() Then
                    movedService.CustomFields(CommonDatabaseFields.SvcDatabaseFieldNameMoving) = False
                    movedService.Save()
                    WriteDebugLog("Service data saved")
                End If
            End If
        End Try
    End Sub

#End Region
End Class
