' Runs automation steps against a hosting server. ScriptFileRun writes the context's script text
' to a randomly named .bat file, registers an OS-specific RunCommand script with the script
' engine, executes it, and then deletes the file. ServiceBatchTask handles one service of a
' ServiceBatch: it may grant an account permissions on the service's root directory and start the
' service, then updates the batch's shared counters and reports to the owning automation.
' ServiceBatchItem ties a service to its batch, and the batch holds the lock that serializes log
' and progress writes. A generated settings class exposes a single default instance.
Imports System.IO

Partial Public Class AutomationProcesses
    Inherits SolneZa.TaskScheduler.ModuleApi.StepBase

	Partial Friend NotInheritable Class ScriptFileRun
		Public ScriptDirectory As String
		Public ProgramPath As String
		Public Context As ScriptRunContext

		Friend Sub Run()
			' The random eight-character name gets a .bat extension on both Windows and Linux. The
			' same combined path is rebuilt below for the command line and for deletion.
			Dim scriptFileName As String = String.Format("{0}.bat", SolneZa.SDK.Misc.Random.RandomString(8))

			File.WriteAllText(IO.Path.Combine(Me.ScriptDirectory, scriptFileName), Me.Context.ScriptText)

			' Windows wraps the file in "cmd /c" and Linux passes it to /bin/bash. Both use
			' ProgramPath as the executable and ScriptDirectory as the working directory, and run
			' under Context.Credentials. Any other operating system throws before anything runs.
			Select Case Me.Context.Automation._server.OperatingSystem
				Case SolneZa.SDK.Objects.OperatingSystem.Windows
					Me.Context.ScriptUtility.ScriptEngineManager.SetScript("RunCommand", String.Format("<UseShellExecute>true</UseShellExecute>" & vbCrLf & "       							<Path>{0}</Path>" & vbCrLf & "       							<Arguments>""{1}""</Arguments>" & vbCrLf & "       							<WorkingDirectory>{2}</WorkingDirectory>", Me.ProgramPath, String.Format("cmd /c ""{0}""", IO.Path.Combine(Me.ScriptDirectory, scriptFileName)), Me.ScriptDirectory), Me.Context.Credentials)
				Case SolneZa.SDK.Objects.OperatingSystem.Linux
					Me.Context.ScriptUtility.ScriptEngineManager.SetScript("RunCommand", String.Format("<UseShellExecute>true</UseShellExecute>" & vbCrLf & "       							<Path>{0}</Path>" & vbCrLf & "       							<Arguments>""{1}""</Arguments>" & vbCrLf & "       							<WorkingDirectory>{2}</WorkingDirectory>", Me.ProgramPath, String.Format("/bin/bash ""{0}""", IO.Path.Combine(Me.ScriptDirectory, scriptFileName)), Me.ScriptDirectory), Me.Context.Credentials)
				Case Else
					Throw New NotImplementedException(Me.Context.Automation._server.OperatingSystem.ToString)
			End Select


			Try

				' Execution exceptions are only written to the console and are not rethrown.
				' Callers therefore never see a failed run, and the file cleanup below still
				' happens.
				Me.Context.ScriptUtility.ScriptEngineManager.Execute()
			Catch ex As Exception
				Console.WriteLine(ex.ToString)
			End Try

			If File.Exists(IO.Path.Combine(Me.ScriptDirectory, scriptFileName)) Then
				File.Delete(IO.Path.Combine(Me.ScriptDirectory, scriptFileName))
			End If
		End Sub
	End Class

	''' <summary>
	''' Item must reference a ServiceBatchItem whose Batch has Automation, LogLock and Services set,
	''' since Run reads all of them.
	''' </summary>
	Friend NotInheritable Class ServiceBatchTask
		Public AccountName As String
		Public StartService As Boolean
		Public Item As ServiceBatchItem

		''' <summary>
		''' Only AccountName and StartService are copied; Item must be set before Run is called.
		''' </summary>
		Public Sub New(other As ServiceBatchTask)
			If other IsNot Nothing Then
				Me.AccountName = other.AccountName
				Me.StartService = other.StartService
			End If
		End Sub

		Friend Sub Run()
			Try
				' Permission configuration is skipped when AccountName is null or empty.
				If Not String.IsNullOrEmpty(Me.AccountName) AndAlso Me.AccountName <> "" Then
					Me.Item.Batch.Automation._server.GameHostingUtilitiesService.ConfigureGameAccountPermissions(Me.AccountName, Me.Item.Service.RootDirectory)
				End If
				If Me.StartService Then
					Me.Item.Service.Start("")
				End If
				' Counts finished services; failures are counted separately in FailedCount.
				Me.Item.Batch.CompletedCount += 1
				' LogLock is shared by every task of the batch, so log writes and progress updates
				' from different tasks happen one at a time.
				SyncLock Me.Item.Batch.LogLock
					Me.Item.Batch.Automation.WriteLog(String.Format("", Me.Item.Service.ConnectionInfo))
					' Progress is the rounded percentage of completed services. With 3 of 4 done,
					' 3 / 4 * 100 gives 75; with 2 of 3, 66.67 becomes 67. Failed services are not
					' counted, so progress stays below 100 when any fail.
					Me.Item.Batch.Automation.UpdateProgress(CShort(Math.Round(Me.Item.Batch.CompletedCount / Me.Item.Batch.Services.Count * 100, 0)))
				End SyncLock
			Catch ex As Exception
				' Any exception from the steps above raises FailedCount and logs the exception
				' text. That includes exceptions thrown after CompletedCount was already
				' incremented.
				Me.Item.Batch.FailedCount += 1
				SyncLock Me.Item.Batch.LogLock
					Me.Item.Batch.Automation.WriteLog(String.Format("", Me.Item.Service.ConnectionInfo, ex.ToString))
				End SyncLock
			End Try
		End Sub
	End Class

	Friend NotInheritable Class ServiceBatchItem
		Public Service As SolneZa.GameHosting.SDK.Objects.Service
		Public Batch As ServiceBatch

		''' <summary>
		''' Only Service is copied, so Batch must be assigned before the item's task runs.
		''' </summary>
		Public Sub New(other As ServiceBatchItem)
			If other IsNot Nothing Then
				Me.Service = other.Service
			End If
		End Sub
	End Class

	Friend NotInheritable Class ServiceBatch
		Public CompletedCount As Integer
		Public LogLock As Object
		Public Services As SolneZa.SDK.Objects.ObjectList
		Public FailedCount As Integer
		Public Automation As AutomationProcesses

		''' <summary>
		''' Automation is not copied and must be set separately.
		''' </summary>
		Public Sub New(other As ServiceBatch)
			If other IsNot Nothing Then
				Me.CompletedCount = other.CompletedCount
				' LogLock and Services are copied by reference, so the copy and the original lock
				' on the same object and share one list.
				Me.LogLock = other.LogLock
				Me.Services = other.Services
				Me.FailedCount = other.FailedCount
			End If
		End Sub
	End Class
End Class
Namespace My

	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.5.0.0"), _
	 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
	Partial Friend NotInheritable Class MySettings
		Inherits Global.System.Configuration.ApplicationSettingsBase

		''' <summary>
		''' The shared field is created once and wrapped by ApplicationSettingsBase.Synchronized;
		''' Default returns this same wrapper on every call.
		''' </summary>
		Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

		Public Sub New()
		End Sub

		Public Shared ReadOnly Property [Default]() As MySettings
			Get
				Return defaultInstance
			End Get
		End Property
	End Class
End Namespace
