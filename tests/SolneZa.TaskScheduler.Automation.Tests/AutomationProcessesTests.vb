Imports ICSharpCode.SharpZipLib.GZip
Imports ICSharpCode.SharpZipLib.Tar
Imports SolneZa.SDK.Database
Imports SolneZa.TaskScheduler.Automation
Imports SolneZa.TaskScheduler.ModuleApi

''' <summary>229 system task steps, run the way the scheduler runs them (StepBase.Start).</summary>
Public Class AutomationProcessesTests

    ''' <summary>
    ''' CompressFiles with a wildcard source packs the matching files into one archive, deletes
    ''' them when told to, and hands the archive on to the next step.
    ''' </summary>
    <MariaDbFact>
    Public Sub CompressFiles_ArchivesAndDeletesTheMatchingFiles()
        UseApplicationDatabase()
        Dim folder = Path.Combine(Path.GetTempPath(), $"solneza-compress-{Guid.NewGuid():N}")
        Directory.CreateDirectory(folder)
        Try
            For Each name In {"a.log", "b.log", "keep.txt"}
                File.WriteAllText(Path.Combine(folder, name), name)
            Next
            Dim fields As New XmlField()
            fields("CompressType") = 1
            fields("SourcePath") = Path.Combine(folder, "*.log")
            fields("ArchiveName") = "logs"
            fields("ArchiveExtension") = ".tar.gz"
            fields("DeleteSourceFiles") = True

            Dim process As New AutomationProcesses()
            process.Start(New StepArguments With {.Command = "CompressFiles", .Arguments = fields.ToString()})

            Assert.Null(process.Exception)
            Assert.Equal(StepStatus.Completed, process.Status)
            Dim archive = Path.Combine(folder, "logs.tar.gz")
            Dim response As New XmlField(process.Response.ReturnValue)
            Assert.Equal({archive}, CType(response("GeneratedFilePaths"), String()))
            Assert.Equal({"keep.txt", "logs.tar.gz"}, Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
            Dim entries As New List(Of String)
            Using tar As New TarInputStream(New GZipInputStream(File.OpenRead(archive)), Text.Encoding.UTF8)
                Dim entry = tar.GetNextEntry()
                Do While entry IsNot Nothing
                    entries.Add(entry.Name)
                    entry = tar.GetNextEntry()
                Loop
            End Using
            Assert.Equal({"a.log", "b.log"}, entries.OrderBy(Function(e) e))
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>
    ''' CompressFiles of the previous step's files (compress type 0), with no previous step that
    ''' handed any on, has nothing to pack: it completes and hands on none.
    ''' </summary>
    <MariaDbFact>
    Public Sub CompressFiles_OfThePreviousStepWithNoFilesHandedOnCompletes()
        UseApplicationDatabase()
        Dim fields As New XmlField()
        fields("CompressType") = 0

        Dim process As New AutomationProcesses()
        process.Start(New StepArguments With {.Command = "CompressFiles", .Arguments = fields.ToString()})

        Assert.Null(process.Exception)
        Assert.Equal(StepStatus.Completed, process.Status)
        Dim response As New XmlField(process.Response.ReturnValue)
        Assert.Empty(CType(response("GeneratedFilePaths"), String()))
    End Sub

    ''' <summary>
    ''' PurgeLogs deletes the program's log files older than the given days, in its log folder
    ''' (LogPath), and keeps the newer ones.
    ''' </summary>
    <Fact>
    Public Sub PurgeLogs_DeletesTheOldLogsInTheLogFolder()
        UseSettings("DatabaseClass", "SolneZa.DatabaseProviders.MySql.MySqlConnectorManager, SolneZa.DatabaseProviders.MySql")
        Dim folder = Path.Combine(SolneZa.SDK.Utility.GetLogPath(), $"purge-{Guid.NewGuid():N}")
        Directory.CreateDirectory(folder)
        Try
            Dim oldLog = Path.Combine(folder, "old.log"), newLog = Path.Combine(folder, "new.log")
            File.WriteAllText(oldLog, "old")
            File.SetLastWriteTime(oldLog, Date.Now.AddDays(-40))
            File.WriteAllText(newLog, "new")
            Dim fields As New XmlField()
            fields("Days") = 30

            Dim process As New AutomationProcesses()
            process.Start(New StepArguments With {.Command = "PurgeLogs", .Arguments = fields.ToString()})

            Assert.Null(process.Exception)
            Assert.False(File.Exists(oldLog))
            Assert.True(File.Exists(newLog))
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class
