Public Class LogManagerTests

    <Fact>
    Public Sub AnErrorIsLoggedWithArgumentsOfAnyType()
        RecordingDatabase.Install()
        Dim id As Guid = Guid.NewGuid()
        SolneZa.SDK.LogManager.WriteError(New Exception("boom"), id)
        ' The file provider appends on a pool thread.
        Dim log As String = Path.Combine(SolneZa.SDK.Utility.GetLogPath(), "Error.log")
        Dim deadline As Date = Date.Now.AddSeconds(10)
        Do Until (File.Exists(log) AndAlso File.ReadAllText(log).Contains(id.ToString())) OrElse Date.Now > deadline
            Threading.Thread.Sleep(100)
        Loop
        Assert.Contains(id.ToString(), File.ReadAllText(log))
    End Sub

End Class
