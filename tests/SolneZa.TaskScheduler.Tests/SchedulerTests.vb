Imports System.Collections.Specialized
Imports ICSharpCode.SharpZipLib.Tar
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.TaskScheduler.ModuleApi
Imports ModuleProcess = SolneZa.TaskScheduler.SDK.Objects.ModuleProcess
Imports RecurringStep = SolneZa.TaskScheduler.SDK.Objects.RecurringStep
Imports RecurringTask = SolneZa.TaskScheduler.SDK.Objects.RecurringTask
Imports Task = SolneZa.TaskScheduler.SDK.Objects.Task
Imports TaskStep = SolneZa.TaskScheduler.SDK.Objects.TaskStep

''' <summary>A module process for the tests: "Echo" answers its arguments, "Cancel" cancels itself, "Fail" throws.</summary>
Public Class EchoStep
    Inherits StepBase

    Public Overrides Sub Start()
        Select Case Arguments.Command
            Case "Echo"
                WriteLog("echo " & Arguments.Arguments)
                SetResponse(Arguments.Arguments)
            Case "Cancel"
                Cancel()
            Case Else
                Throw New InvalidOperationException("step failed on purpose")
        End Select
    End Sub
End Class

''' <summary>
''' Made in a module's own domain (AppDomainManager.CreateInstanceAndUnwrap), where the monitor's
''' settings file would be read: hands that domain the test's SDK settings.
''' </summary>
Public Class ModuleDomainSettings
    Inherits MarshalByRefObject

    Public Sub Use(settings As NameValueCollection)
        Utility.AppSettings = settings
    End Sub
End Class

''' <summary>
''' The scheduler component (228 Service) against the MariaDB of deploy/db.sh: a task whose time
''' has come is picked up and its steps run through their module process.
''' </summary>
<Collection("SDK settings")>
Public Class SchedulerTests

    ''' <summary>
    ''' The test's own domain stands for the monitor's default domain; its module processes are
    ''' registered under its messenger's module id, so their steps run here.
    ''' </summary>
    Private Shared Sub PrepareDatabase()
        TestDatabase.UseApplicationDatabase("solneza_scheduler_tests")
        AppDomain.CurrentDomain.SetData("IsDefaultAppDomain", True)
        MonitorConfiguration.ThisServerId = 1
        Dim db = DatabaseManager.CreateDatabaseManager()
        Try
            db.ExecuteNonQuery("DELETE FROM TasksTable")
            db.ExecuteNonQuery("DELETE FROM TaskSchedulerSteps")
            db.ExecuteNonQuery("DELETE FROM tblModuleProcess WHERE ModuleId = 'SolneZa'")
            db.ExecuteNonQuery("INSERT INTO tblModuleProcess (ModuleId, ProcessId, TaskCategory, ProcessClass, Command, Name, Enabled) VALUES " &
                               "('SolneZa', 1, 2, 'SolneZa.Tests.EchoStep, SolneZa.TaskScheduler.Tests', 'Echo', 'Echo', 1), " &
                               "('SolneZa', 2, 2, 'SolneZa.Tests.EchoStep, SolneZa.TaskScheduler.Tests', 'Fail', 'Fail', 1), " &
                               "('SolneZa', 3, 2, 'SolneZa.Tests.EchoStep, SolneZa.TaskScheduler.Tests', 'Cancel', 'Cancel', 1)")
        Finally
            db.Disconnect()
        End Try
    End Sub

    Private Shared Function CreateDueTask(ParamArray processIds As Integer()) As Integer
        Return CreateTask(Date.UtcNow.AddMinutes(-1), processIds)
    End Function

    Private Shared Function CreateTask(runAt As Date, ParamArray processIds As Integer()) As Integer
        Dim info As New TaskInfo With {.DisplayName = "scheduler test", .UserId = 1, .RunOnceAt = runAt}
        For Each processId In processIds
            info.AddStep(New StepInfo("step " & processId, "SolneZa", processId, 1, "hello " & processId))
        Next
        Return info.CreateTask(New SolneZa.SDK.Objects.Server With {.ServerId = 1}).TaskId
    End Function

    Private Shared Function WaitForEnd(taskId As Integer) As Task
        Dim deadline = Date.UtcNow.AddSeconds(30)
        Do
            Threading.Thread.Sleep(200)
            Dim current As New Task(taskId)
            If current.Status = TaskStatus.Completed OrElse current.Status = TaskStatus.TaskError OrElse current.Status = TaskStatus.Canceled OrElse Date.UtcNow > deadline Then Return current
        Loop
    End Function

    <MariaDbFact>
    Public Sub DueTask_RunsItsStepsInOrder()
        PrepareDatabase()
        Dim laterTaskId = CreateTask(Date.UtcNow.AddHours(1), 1)
        Dim taskId = CreateDueTask(1, 1)
        Dim scheduler As New SolneZa.TaskScheduler.Service()
        scheduler.Start()
        Try
            Assert.Equal(TaskStatus.Completed, WaitForEnd(taskId).Status)
            For stepId = 1 To 2
                Dim ranStep As New TaskStep(taskId, stepId)
                Assert.Equal(StepStatus.Completed, ranStep.Status)
                Assert.Equal("hello 1", ranStep.ReturnValue)
                Assert.Contains("echo hello 1", ranStep.LogText)
            Next
            ' A task whose time has not come stays waiting.
            Assert.Equal(TaskStatus.Scheduled, New Task(laterTaskId).Status)
        Finally
            scheduler.Stop()
        End Try
    End Sub

    <MariaDbFact>
    Public Sub FailingFinalStep_EndsTaskInErrorWithItsException()
        PrepareDatabase()
        Dim taskId = CreateDueTask(2)
        Dim scheduler As New SolneZa.TaskScheduler.Service()
        scheduler.Start()
        Try
            Assert.Equal(TaskStatus.TaskError, WaitForEnd(taskId).Status)
            Dim failedStep As New TaskStep(taskId, 1)
            Assert.Equal(StepStatus.[Error], failedStep.Status)
            Assert.Contains("step failed on purpose", failedStep.LogText)
        Finally
            scheduler.Stop()
        End Try
    End Sub

    ''' <summary>A step that ends canceled is run again until its retries, counted once per run, reach MaxRetries.</summary>
    <MariaDbFact>
    Public Sub CanceledStep_IsRetriedMaxRetriesTimes()
        PrepareDatabase()
        Dim taskId = CreateDueTask(3)
        Dim canceledStep As New TaskStep(taskId, 1)
        canceledStep.MaxRetries = 3
        canceledStep.Save()
        Dim scheduler As New SolneZa.TaskScheduler.Service()
        scheduler.Start()
        Try
            Assert.Equal(TaskStatus.Canceled, WaitForEnd(taskId).Status)
            canceledStep = New TaskStep(taskId, 1)
            Assert.Equal(StepStatus.Canceled, canceledStep.Status)
            Assert.Equal(3, canceledStep.RetryCount)
        Finally
            scheduler.Stop()
        End Try
    End Sub

    Private Shared Function CreateRecurringTask(ParamArray serverIds As Integer()) As Integer
        Dim recurring As New RecurringTask With {.Name = "recurring test", .UserId = 1,
            .Steps = {New RecurringStep With {.ModuleId = "SolneZa", .ProcessId = 1, .ServerIds = serverIds}}}
        recurring.GenerateKey()
        recurring.Save()
        Return recurring.RecurringTaskId
    End Function

    ''' <summary>
    ''' Deleting a server (230 ServerCommands, PostObjectDelete) takes it out of the server id array
    ''' of recurring steps; a task whose steps are left with no server is deleted.
    ''' </summary>
    <MariaDbFact>
    Public Sub DeletedServer_LeavesTheServerIdsOfRecurringSteps()
        PrepareDatabase()
        Dim db = DatabaseManager.CreateDatabaseManager()
        Try
            db.ExecuteNonQuery("DELETE FROM TaskScheduler_RecurringTasks")
        Finally
            db.Disconnect()
        End Try
        Dim onlyOnDeletedId = CreateRecurringTask(7)
        Dim alsoOnOtherId = CreateRecurringTask(7, 8)

        Dim args As New SolneZa.SDK.Integration.IntegrationEventArgs() With {.Command = "PostObjectDelete"}
        Call New SolneZa.TaskScheduler.SDK.Objects.Commands.ServerCommands().ProcessCommand(New SolneZa.SDK.Objects.Server With {.ServerId = 7}, args)

        Assert.False(New RecurringTask With {.RecurringTaskId = onlyOnDeletedId}.Find())
        Assert.Equal({8}, New RecurringTask(alsoOnOtherId).Steps.Single().ServerIds)
    End Sub

    ''' <summary>A due task of one CompressFiles step, its arguments as the step's editor (ProcessCompressConfig) writes them.</summary>
    Private Shared Function CreateCompressTask(sourcePath As String, destinationFolder As String) As Integer
        Dim process = ModuleProcess.GetModuleProcesses().Cast(Of ModuleProcess)().Single(Function(p) p.Command = "CompressFiles")
        Dim arguments As New XmlField()
        arguments.SetValue("CompressType", 1)
        arguments.SetValue("SourcePath", sourcePath)
        arguments.SetValue("DestinationFolder", destinationFolder)
        arguments.SetValue("ArchiveName", "files")
        arguments.SetValue("ArchivePassword", String.Empty)
        arguments.SetValue("ArchiveExtension", ".tar")
        arguments.SetValue("DeleteSourceFiles", False)
        Dim compressTask As New Task()
        compressTask.GenerateKey()
        compressTask.Name = "Compress " & sourcePath
        compressTask.UserId = 1
        compressTask.ServerId = 1
        compressTask.ScheduledTimeUtc = Date.UtcNow.AddMinutes(-1)
        compressTask.Status = TaskStatus.NotExecuted
        compressTask.Enabled = True
        compressTask.Save()
        Dim compressStep As New TaskStep() With {.TaskId = compressTask.TaskId, .StepId = 1, .ModuleId = process.ModuleId,
            .ProcessId = process.ProcessId, .ServerId = 1, .Name = process.Name, .Arguments = arguments.ToString()}
        compressStep.Save()
        Return compressTask.TaskId
    End Function

    ''' <summary>
    ''' The scheduler's own compress step (229, the seeded process of module TaskScheduler) runs in
    ''' the module's domain: the folder's files go into the archive; a missing folder ends its task
    ''' in error with the reason in the step's log.
    ''' </summary>
    <MariaDbFact>
    Public Sub CompressFilesStep_ArchivesTheFolderOrEndsInErrorWithoutIt()
        PrepareDatabase()
        Dim moduleDomain = CType(AppDomainManager.CreateInstanceAndUnwrap("TaskScheduler", GetType(ModuleDomainSettings).Assembly.GetName().Name, GetType(ModuleDomainSettings).FullName), ModuleDomainSettings)
        moduleDomain.Use(Utility.AppSettings)
        Dim folder = Path.Combine(Path.GetTempPath(), $"solneza-scheduler-{Guid.NewGuid():N}")
        Dim source = Path.Combine(folder, "files")
        Directory.CreateDirectory(source)
        Dim scheduler As New SolneZa.TaskScheduler.Service()
        Try
            File.WriteAllText(Path.Combine(source, "a.txt"), "a")
            File.WriteAllText(Path.Combine(source, "b.txt"), "b")
            Dim taskId = CreateCompressTask(source, folder)
            Dim missingTaskId = CreateCompressTask(Path.Combine(folder, "missing"), folder)
            scheduler.Start()

            Assert.Equal(TaskStatus.Completed, WaitForEnd(taskId).Status)
            Dim entries As New List(Of String)
            Using tar As New TarInputStream(File.OpenRead(Path.Combine(folder, "files.tar")), Text.Encoding.UTF8)
                Dim entry = tar.GetNextEntry()
                Do While entry IsNot Nothing
                    entries.Add(entry.Name)
                    entry = tar.GetNextEntry()
                Loop
            End Using
            Assert.Equal({"files/a.txt", "files/b.txt"}, entries.OrderBy(Function(e) e))

            Assert.Equal(TaskStatus.TaskError, WaitForEnd(missingTaskId).Status)
            Assert.Contains("No files found to compress", New TaskStep(missingTaskId, 1).LogText)
        Finally
            scheduler.Stop()
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class
