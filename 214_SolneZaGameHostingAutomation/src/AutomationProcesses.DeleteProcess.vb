' Relocates a game service onto the server running this step, either moving it or, when the
' original is kept, cloning its database record first. Move details come from the step arguments,
' and the package path and prior status come from the previous step's response. The package is
' extracted into a scratch folder beside the new root and its contents are moved into place. Ports
' are then assigned under a shared lock, the game's BeforeCreate scripts run and the service is
' reconfigured. Recurring tasks are repointed after a move or duplicated after a copy, and a
' redirect response is set. A Finally block rolls back temp paths and any cloned record if the
' success flag was never reached.
Imports System.IO
Imports SolneZa.GameHosting.SDK.Automation
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Database
Imports SolneZa.TaskScheduler.SDK.Objects

Partial Public Class AutomationProcesses
	Inherits SolneZa.TaskScheduler.ModuleApi.StepBase

	''' <summary>
	''' Passed into the scripting object list together with the server, game and user.
	''' </summary>
	Private _datacenter As SolneZa.SDK.Objects.Datacenter
	Private _percentDecompressed As Double
	''' <summary>
	''' Holds the last percentage sent through UpdateProgress; this method raises it step by step
	''' from 5 to 100.
	''' </summary>
	Private _progress As Short
	''' <summary>
	''' Shared, so port selection and the following save are serialized across every instance of
	''' this step in the process.
	''' </summary>
	Private Shared _installLock As Object

#Region " Private Methods "

	''' <summary>
	''' Moves a service to this server.
	''' </summary>
	Private Sub DeleteProcess()
		' These lists record what the Finally block deletes when failed is still True; entries are
		' removed once the normal flow has handled them.
		Dim tempFilePaths As New List(Of String)()
		Dim tempDirectories As New List(Of String)()
		' Holds the ServiceId of the cloned record, not a server, and is set only in copy mode; a
		' value above zero tells cleanup to uninstall and delete that clone.
		Dim createdServerId As Integer = 0
		' Starts True and is cleared only after all file, database and task work is finished, so
		' any exception before that point triggers rollback in Finally.
		Dim failed As Boolean = True

		' Parsed outside the Try because Finally reads p.ServiceId; if parsing throws, no cleanup
		' runs.
		Dim p As GameHostingMoveInfo = CType(SolneZa.SDK.Misc.ObjectXml.XmlToObject(Arguments.Arguments, GetType(GameHostingMoveInfo)), GameHostingMoveInfo)

		Try
			' The previous step's response supplies the ServiceStatus and ServicePackagePath
			' values read below.
			Dim uploadedResponse As New XmlField(Arguments.PreviousStepResponse)

			' Retrieve variables from arguments
			Dim service As New Service(p.ServiceId)
			Dim game As New Game(service.GameId)
			Dim user As New SolneZa.SDK.Objects.User(service.UserId)

			' Set the temp directory
			Dim tempDirectoryPath As String = Path.Combine(_server.UserFilesPath, System.Guid.NewGuid().ToString().Split(New Char() {"-"c})(0))

			' The status captured before the move decides at the end whether the service is
			' started again.
			Dim response As SolneZa.SDK.Objects.ServiceStatusInfo = CType(SolneZa.SDK.Misc.ObjectXml.XmlToObject(CStr(uploadedResponse("ServiceStatus")), GetType(SolneZa.SDK.Objects.ServiceStatusInfo)), SolneZa.SDK.Objects.ServiceStatusInfo)
			' Looked up before service.ServerId is reassigned, so this is still the source server.
			Dim originalServer As Server = Server.GetServerFromCache(service.ServerId)

			' The old root is stripped from the executable path and is the directory later deleted
			' on the source server.
			Dim originalServerRoot As String = p.OldRoot

			' Add useful objects to the dynamic scripting variables
			ScriptUtil = New SolneZa.SDK.Scripting.ScriptUtility(New SolneZa.SDK.Objects.ObjectList(New SolneZa.SDK.Objects.ObjectBase() {_server, game, user, _datacenter}))

			' Store the move info object
			ScriptUtil.ScriptEngineManager.AddVariable("Arguments" & p.GetType().Name, p)
			' Scripts see this step object under the name "Server".
			ScriptUtil.ScriptEngineManager.AddVariable("Server", Me)
			ScriptUtil.ScriptEngineManager.AddVariable("TempDirectory", SolneZa.SDK.Utility.GetTempPath())
			' Add a global variable for the service so that it can be used by the user's scripts
			ScriptUtil.AddObject(service)

			_server.GameHostingUtilitiesService.ConfigureGameAccount()

			_progress = 5
			UpdateProgress(_progress)

			' Reassigned before the clone save, so a new record is created against the target
			' server.
			service.ServerId = p.ToServer

			Dim originalServiceId As Integer = 0

			' Copy database details
			If Not p.DeleteOriginal Then
				' The original ID is kept so child rows and recurring tasks can be copied from it.
				originalServiceId = service.ServiceId

				' Save the service as a new record
				service.RowStatus = SolneZa.SDK.Objects.RowStatus.New

				' RowStatus New plus a fresh key makes Save insert a row with its own ServiceId;
				' from here the in-memory service object represents the clone.
				service.GenerateKey()

				service.Save()

				createdServerId = service.ServiceId

				' Custom command lines.
				For Each cmd As CustomCmdLine In CustomCmdLine.GetCustomCommandLines(originalServiceId)
					' Each child row is re-saved as a new row pointing at the clone, leaving the
					' original's rows in place.
					cmd.ServiceId = service.ServiceId
					cmd.RowStatus = SolneZa.SDK.Objects.RowStatus.New
					cmd.Save()
				Next

				' Workshop files.
				For Each workshopFile As ServiceWorkshopFile In ServiceWorkshopFile.GetServiceFileIds(originalServiceId)
					workshopFile.ServiceId = service.ServiceId
					workshopFile.RowStatus = SolneZa.SDK.Objects.RowStatus.New
					workshopFile.Save()
				Next
			End If

			Dim homeDirectoryPath As String = _server.UserFilesPath

			' Linux specific stuff
			If _server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux AndAlso SolneZa.SDK.Misc.Linux.IsRoot() Then
				Dim isVirtuozzo As Boolean = False

				If File.Exists("/etc/solneza/tcvs.conf") Then
					Dim responseFile As New XmlField
					responseFile.LoadFromFile("/etc/solneza/tcvs.conf")

					If CBool(responseFile.GetValue("VirtuozzoEnable", False)) Then
						isVirtuozzo = True
					End If
				End If

				' When this flag is set, a virtual server falls back to the game's RunAs rule
				' instead of the per-VPS account.
				If _server.DisableVirtualServerUser Then
					isVirtuozzo = True
				End If

				Dim userName As String = Nothing
				' Example: a virtual server with ServerId 7 gives "vps7"; under UserPerService
				' with ServiceId 42, the LinuxAdmin database value gets "42" appended.
				If _server.IsVirtual And Not isVirtuozzo Then
					userName = String.Format("vps{0}", _server.ServerId)
				Else
					Select Case game.Identity.RunAs
						Case RunAs.LocalSystem
							userName = SolneZa.SDK.Utility.GetDatabaseValue("LinuxAdmin")
						Case RunAs.GameUser
							userName = game.Identity.UserName
						Case RunAs.UserPerService
							userName = String.Format("{0}{1}", SolneZa.SDK.Utility.GetDatabaseValue("LinuxAdmin"), service.ServiceId)
						Case RunAs.UserPerUser
							userName = String.Format("{0}{1}", SolneZa.SDK.Utility.GetDatabaseValue("LinuxAdmin"), user.UserName.ToLower())
					End Select
				End If

				' If no name was resolved, for example an unmatched RunAs value, the home path
				' stays at UserFilesPath.
				If Not String.IsNullOrEmpty(userName) Then
					homeDirectoryPath = SolneZa.SDK.Misc.Linux.GetUserHome(userName)
					service.CustomFields("LinuxHomeDir") = homeDirectoryPath
				End If
			End If

			If Not String.IsNullOrEmpty(p.ServerIp) Then
				service.IpAddress = p.ServerIp
			End If

			' The root is the home directory joined with the folder template expanded against the
			' game and service variables.
			service.RootDirectory = Path.Combine(homeDirectoryPath,
				CStr(ScriptUtil.ProcessDynamicValues(game.CustomVariables, service.Variables,
				_server.FolderTemplate, True)))
			service.Executable = Path.Combine(service.RootDirectory, service.Executable.Replace(originalServerRoot, String.Empty))
			service.WorkingDirectory = Path.Combine(service.RootDirectory, game.Paths.RelativeWorkingDir)

			_progress = 10
			UpdateProgress(_progress)

			' Move the files to the system drive so that they can be extracted / compressed quickly if they are on a network share
			Dim parentDirectory As String = IO.Path.GetDirectoryName(service.RootDirectory.TrimEnd(New Char() {"\"c, "/"c}))
			' The scratch folder is named from the first group of a new GUID and sits beside the
			' root, keeping it on the same volume, which DirectoryInfo.MoveTo requires.
			tempDirectoryPath = Path.Combine(parentDirectory, System.Guid.NewGuid().ToString().Split(New Char() {"-"c})(0))

			ScriptUtil.ScriptEngineManager.AddVariable("TempDirectory", tempDirectoryPath)
			tempDirectories.Add(tempDirectoryPath)

			Directory.CreateDirectory(tempDirectoryPath)

			Dim servicePackagePath As String = Path.Combine(SolneZa.SDK.Utility.GetTempPath(),
				CStr(uploadedResponse("ServicePackagePath")))
			_percentDecompressed = 0.5
			WriteLog(Resources.AutomationProcesses.Message_ExtractingFileFormat(Path.GetFileName(servicePackagePath),
				SolneZa.SDK.Misc.FileSystem.GetFileSizeFromBytes(New FileInfo(servicePackagePath).Length)))
			_compressor.Decompress(SolneZa.SDK.Misc.Windows.AddSupportForLongPath(servicePackagePath), tempDirectoryPath)
			WriteDebugLog(Resources.AutomationProcesses.DebugMessage_ExtractedFile)

			WriteDebugLog(Resources.AutomationProcesses.DebugMessage_MovingTempDirFormat(service.RootDirectory))
			' The root is queued for rollback only if this run created it, so a pre-existing
			' folder survives a failure.
			If Not Directory.Exists(service.RootDirectory) Then
				Directory.CreateDirectory(service.RootDirectory)
				tempDirectories.Add(service.RootDirectory)
			End If

			' Move the transfer data
			Dim tempDirInfo As New IO.DirectoryInfo(tempDirectoryPath)
			' Top-level entries are moved one by one so they merge into an existing root; MoveTo
			' throws if a target name already exists, which leads to the Finally rollback.
			For Each dir As IO.DirectoryInfo In tempDirInfo.GetDirectories()
				dir.MoveTo(IO.Path.Combine(service.RootDirectory, dir.Name))
			Next
			For Each movedFile As IO.FileInfo In tempDirInfo.GetFiles()
				movedFile.MoveTo(IO.Path.Combine(service.RootDirectory, movedFile.Name))
			Next
			' The scratch folder should be empty by now, so a non-recursive Delete suffices.
			tempDirInfo.Delete()
			tempDirectories.Remove(tempDirectoryPath)

			ScriptUtil.ScriptEngineManager.AddVariable("TempDirectory", service.RootDirectory)

			_progress = 60
			UpdateProgress(_progress)

			Dim info As New GameHostingCreateInfo
			info.IpAddress = p.ServerIp
			info.AutomaticPort = True

			' Choosing and saving under one lock stops two concurrent installs from both picking
			' the same free port before either record is saved.
			SyncLock _installLock
				' Determine which port to use for this instance
				FindIpAndPorts(service, game, info, True, 61, 70)

				' Save it to the database
				service.Save()
			End SyncLock

			_progress = 70
			UpdateProgress(_progress)

			_progress = 80
			UpdateProgress(_progress)

			' Clean up user name from the clone process
			If service.RunAsUserName.ToLower().StartsWith("temp_") And _
				Not SolneZa.SDK.Objects.Server.GetServerFromCache(service.ServerId).IsVirtual Then

				' A user name starting with "temp_", in any case, is cleared unless the service's
				' server is virtual, before the account is configured below.
				service.RunAsUserName = String.Empty
				service.Save()
			End If

			ConfigureGameServerAccount(service.Identity, service, True)

			' Execute the create scripts
			WriteDebugLog(Resources.AutomationProcesses.Message_ExecutingEventScriptsFormat(ServiceEvent.BeforeCreate))
			GameScript.ExecuteEventScripts(ScriptUtil.ScriptEngineManager,
				ServiceEvent.BeforeCreate, game.Scripts)

			' On Linux, execute permission is added only when the executable exists and lacks it.
			If ((SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Linux) AndAlso (File.Exists(service.Executable) AndAlso (Not SolneZa.SDK.Misc.Linux.IsExecutable(service.Executable)))) Then
				SolneZa.SDK.Misc.Linux.MakeExecutable(service.Executable)
			End If

			service.Configure()

			' Remove custom fields that were stored in the game step
			service.CustomFields("Manual_Install") = False
			' The Manual_Install flag is persisted as False before ConfigureService runs.
			service.Save()

			WriteDebugLog("Removed the manual install flag.")
			ConfigureService(service)

			_progress = 90
			UpdateProgress(_progress)

			' Virtual servers resolve to their real host, so comparing the two IDs shows whether
			' the old and new locations share a physical machine.
			Dim serverPathId As Integer = CInt(IIf(_server.IsVirtual,
				_server.RealServerId, _server.ServerId))
			Dim originalServerPathId As Integer = CInt(IIf(originalServer.IsVirtual, originalServer.RealServerId,
				originalServer.ServerId))
			' Remove the original files
			If p.DeleteOriginal Then
				' Update any recurring tasks.
				For Each recurringTask As RecurringTask In RecurringTask.GetRecurringTasksForSource(service.GetType().ToString(),
					service.ServiceId.ToString())
					' Delete the existing task if it was queued.
					If recurringTask.TaskId > 0 Then
						' Only TaskId is set; Find loads the queued task, and it is deleted only
						' if it still exists.
						Dim queuedTask As New SolneZa.TaskScheduler.SDK.Objects.Task
						queuedTask.TaskId = recurringTask.TaskId

						If queuedTask.Find() Then
							queuedTask.Delete()
						End If
					End If

					' Update the server Id on the steps.
					Dim steps As RecurringStep() = recurringTask.Steps
					' The array is changed in place and then assigned back so the Steps setter
					' receives the new server IDs.
					For Each s As RecurringStep In steps
						s.ServerId = service.ServerId
					Next
					recurringTask.Steps = steps

					recurringTask.Save()

					' Schedule the next task.
					recurringTask.ScheduleNextTask()
				Next

				Try
					Dim stopped As Boolean = False

					' On Windows the original is stopped only on a different physical host, or on
					' the same host when the root path is unchanged; on Linux it is always
					' stopped. Any other OS throws, and the Catch logs it.
					Select Case SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem()
						Case SolneZa.SDK.Objects.OperatingSystem.Windows
							If serverPathId = originalServerPathId Then
								If originalServerRoot.Equals(service.RootDirectory, _server.FileSystemComparison) Then
									stopped = True
								End If
							Else
								stopped = True
							End If
						Case SolneZa.SDK.Objects.OperatingSystem.Linux
							stopped = True
						Case Else
							Throw New NotImplementedException(SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem().ToString())
					End Select

					If stopped Then
						originalServer.ServiceManagerService.Stop(service.ServiceId, "SolneZa-ServiceMoved")

						' The service manager entry is uninstalled only when the host changed; on
						' the same host it is just stopped.
						If serverPathId <> originalServerPathId Then
							' The service was installed elsewhere we can remove the service manager
							originalServer.ServiceManagerService.Uninstall(service.ServiceId)
						End If
					End If
				Catch ex As Exception
					' Errors while stopping are logged and the move carries on.
					SolneZa.SDK.LogManager.WriteError(ex)
				End Try

				If originalServer.FileSystemService.DirectoryExists(originalServerRoot) And p.DeleteOriginal Then
					originalServer.FileSystemService.DeleteDirectory(originalServerRoot, 5)
				End If

				Try
					' Delete the existing empty directories left over, but leave the ones with files in them.
					Dim emptyFolder As String = originalServerRoot

					If emptyFolder.EndsWith("/") Or emptyFolder.EndsWith("\") Then
						emptyFolder &= "*"
					Else
						emptyFolder = emptyFolder & SolneZa.SDK.Misc.FileSystem.GetOperatingSystemDirectorySeparator(originalServer.OperatingSystem) & "*"
					End If

					originalServer.FileSystemService.DeleteEmptyDirectoryStructure(emptyFolder, originalServer.UserFilesPath)
				Catch
				End Try
			Else
				' Originals were copied instead of moved
				' Update any recurring tasks.
				For Each task As RecurringTask In RecurringTask.GetRecurringTasksForSource(service.GetType().ToString(),
					originalServiceId.ToString())
					' Update the server Id on the steps.
					Dim steps As RecurringStep() = task.Steps
					For Each s As RecurringStep In steps
						s.ServerId = service.ServerId

						' Update any service Ids in the step arguments to the new service Id.
						If Not String.IsNullOrEmpty(s.Arguments) Then
							Dim args As New XmlField(s.Arguments)

							For Each k As String In args.Keys
								' Any argument key containing "serviceid", in any case, whose
								' value equals the original ID gets the clone's ID; a key
								' "TargetServiceId" holding "42" is updated, other keys are left
								' as they are.
								If k.IndexOf("serviceid", StringComparison.InvariantCultureIgnoreCase) <> -1 Then
									If args(k).ToString() = originalServiceId.ToString() Then
										args(k) = service.ServiceId
									End If
								End If
							Next

							s.Arguments = args.ToString()
						End If
					Next

					' Clearing TaskId, setting RecurringTaskId to -1, marking the row New and
					' generating a key make Save insert a copy, leaving the original service's
					' task untouched.
					task.TaskId = 0
					task.SourceId = service.ServiceId.ToString()
					task.Steps = steps

					task.RowStatus = SolneZa.SDK.Objects.RowStatus.New
					task.RecurringTaskId = -1
					task.GenerateKey()

					task.Save()

					' Schedule the next task.
					task.ScheduleNextTask()
				Next
			End If

			' Cleared before emails, restart and response, so a failure after this point no longer
			' rolls anything back.
			failed = False

			Dim redirectXf As New XmlField

			Dim shortcuts As List(Of SolneZa.SDK.Mail.MailMessage) = GetEmailMessages(game, service, user, CInt(IIf(game.IsVoiceServer, 14, 13)))

			' The built mail messages are returned in the response under ServiceShortcuts.
			redirectXf.SetObject("ServiceShortcuts", shortcuts)

			' Start the service only if it was running
			If response.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
				' A failed start is swallowed, so the moved service may stay stopped while the
				' step still reports success.
				Try
					service.Start("SolneZa-ServiceMoved")
				Catch
				End Try
			End If

			_progress = 100
			UpdateProgress(_progress)

			' Each response value is a prefixed action, "Add=" for a message and "Go=" for a page,
			' keyed by outcome.
			redirectXf.SetValue("Success", String.Format("Add=The service has been successfully transferred to server {0}", service.ServerId))
			redirectXf.SetValue("PortAllocationFailure", String.Format("Go=Admin/Services/Services/EditPorts/View.aspx?ServiceId={0}", service.ServiceId))

			SetResponse(redirectXf.ToString())

			Try
				' The uploaded package is removed only on the success path, and delete errors are
				' ignored.
				If File.Exists(servicePackagePath) Then
					File.Delete(servicePackagePath)
					tempFilePaths.Remove(servicePackagePath)
				End If
			Catch
			End Try
		Finally
			If failed Then
				WriteDebugLog(Resources.AutomationProcesses.DebugMessage_ErrorOccurredFormat("move service"))

				' The one-second pause happens only when there is something to delete.
				If tempFilePaths.Count > 0 Or tempDirectories.Count > 0 Then
					' Give the server some time to release a lock on the files
					System.Threading.Thread.Sleep(1000)
				End If

				For Each filePath As String In tempFilePaths
					Dim f As New FileInfo(filePath)

					If f.Exists Then
						WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingFileFormat(f.FullName))
						' Clearing read-only first keeps Delete from failing on protected files.
						f.IsReadOnly = False
						f.Delete()
					End If
				Next

				For Each directoryPath As String In tempDirectories
					Dim f As New DirectoryInfo(directoryPath)

					If f.Exists Then
						WriteDebugLog(Resources.AutomationProcesses.DebugMessage_DeletingDirectoryFormat(f.FullName))
						_server.FileSystemService.DeleteDirectory(f.FullName)
					End If
				Next

				' Set only in copy mode after the clone was saved; the clone is uninstalled and
				' deleted, and the original record stays.
				If createdServerId > 0 Then
					Dim duplicatedService As New Service
					duplicatedService.ServiceId = createdServerId

					If duplicatedService.Find() Then
						' Uninstall the duplicated service
						duplicatedService.Uninstall(True, True, False)

						duplicatedService.Delete()
					End If
				End If

				' Manual_Install is reset on the record holding the original ID, in both move and
				' copy modes.
				Dim tempRow As New Service
				tempRow.ServiceId = p.ServiceId

				If tempRow.Find() Then
					tempRow.CustomFields("Manual_Install") = False
					tempRow.Save()
					WriteDebugLog("Removed the manual install flag.")
				End If
			End If
		End Try
	End Sub

#End Region

End Class
