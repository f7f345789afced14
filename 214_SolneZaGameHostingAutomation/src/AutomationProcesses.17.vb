Imports System.IO

Partial Public Class AutomationProcesses
    Inherits SolneZa.TaskScheduler.ModuleApi.StepBase

	Partial Friend NotInheritable Class ac
		Public a As String
		Public b As String
		Public c As ab

		Friend Sub bm()
			' A random eight-character name keeps this file apart from other files in the server
			' folder.
			Dim scriptFileName As String = String.Format("{0}.bat", SolneZa.SDK.Misc.Random.RandomString(8))

			File.WriteAllText(IO.Path.Combine(Me.a, scriptFileName), Me.c.a)

			Select Case DirectCast(Me.c.d._server, SolneZa.SDK.Objects.Server).OperatingSystem
				Case SolneZa.SDK.Objects.OperatingSystem.Windows
					' The script path is quoted inside the command, and the whole command is
					' quoted again in Arguments, so a path with spaces stays one argument.
					Me.c.b.ScriptEngineManager.SetScript("RunCommand", String.Format("<UseShellExecute>true</UseShellExecute>" & vbCrLf & "       							<Path>{0}</Path>" & vbCrLf & "       							<Arguments>""{1}""</Arguments>" & vbCrLf & "       							<WorkingDirectory>{2}</WorkingDirectory>", Me.b, String.Format("cmd /c ""{0}""", IO.Path.Combine(Me.a, scriptFileName)), IO.Path.Combine(Me.a, scriptFileName)), Me.c.c)
				Case SolneZa.SDK.Objects.OperatingSystem.Linux
					Me.c.b.ScriptEngineManager.SetScript("RunCommand", String.Format("<UseShellExecute>true</UseShellExecute>" & vbCrLf & "       							<Path>{0}</Path>" & vbCrLf & "       							<Arguments>""{1}""</Arguments>" & vbCrLf & "       							<WorkingDirectory>{2}</WorkingDirectory>", Me.b, String.Format("/bin/bash ""{0}""", IO.Path.Combine(Me.a, scriptFileName)), IO.Path.Combine(Me.a, scriptFileName)), Me.c.c)
				Case Else
					Throw New NotImplementedException(DirectCast(Me.c.d._server, SolneZa.SDK.Objects.Server).OperatingSystem.ToString)
			End Select


			Try

				Me.c.b.ScriptEngineManager.Execute()
			Catch ex As Exception
				Console.WriteLine(ex.ToString)
			End Try

			' Runs whether or not Execute failed, since that exception is caught above; an
			' unsupported OS throws before this point and leaves the file in place.
			If File.Exists(IO.Path.Combine(Me.a, scriptFileName)) Then
				File.Delete(IO.Path.Combine(Me.a, scriptFileName))
			End If
		End Sub
	End Class

	Friend NotInheritable Class ad
		Public a As String
		Public b As Boolean
		Public c As ae

		''' <summary>
		''' Only a and b are copied; c must be set before bn runs.
		''' </summary>
		Public Sub New(other As ad)
			If other IsNot Nothing Then
				Me.a = other.a
				Me.b = other.b
			End If
		End Sub

		Friend Sub bn()
			Try
				If Not String.IsNullOrEmpty(Me.a) AndAlso Me.a <> "" Then
					Me.c.b.e._server.GameHostingUtilitiesService.ConfigureGameAccountPermissions(Me.a, Me.c.a.RootDirectory)
				End If
				If Me.b Then
					Me.c.a.Start("")
				End If
				' Counts finished services; failures are counted separately in d.
				Me.c.b.a += 1
				SyncLock Me.c.b.b
					Me.c.b.e.WriteLog(String.Format("", Me.c.a.ConnectionInfo))
					' Percentage of services done, e.g. 3 of 12 gives 25.
					Me.c.b.e.UpdateProgress(CShort(Math.Round(Me.c.b.a / Me.c.b.c.Count * 100, 0)))
				End SyncLock
			Catch ex As Exception
				Me.c.b.d += 1
				SyncLock Me.c.b.b
					Me.c.b.e.WriteLog(String.Format("", Me.c.a.ConnectionInfo, ex.ToString))
				End SyncLock
			End Try
		End Sub
	End Class

	Friend NotInheritable Class ae
		Public a As SolneZa.GameHosting.SDK.Objects.Service
		Public b As af

		Public Sub New(other As ae)
			If other IsNot Nothing Then
				Me.a = other.a
			End If
		End Sub
	End Class

	Friend NotInheritable Class af
		Public a As Integer
		Public b As Object
		Public c As SolneZa.SDK.Objects.ObjectList
		Public d As Integer
		Public e As AutomationProcesses

		''' <summary>
		''' e is not copied and must be set separately.
		''' </summary>
		Public Sub New(other As af)
			If other IsNot Nothing Then
				Me.a = other.a
				Me.b = other.b
				Me.c = other.c
				Me.d = other.d
			End If
		End Sub
	End Class
End Class
Namespace My

	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.5.0.0"), _
	 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
	Partial Friend NotInheritable Class MySettings
		Inherits Global.System.Configuration.ApplicationSettingsBase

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
