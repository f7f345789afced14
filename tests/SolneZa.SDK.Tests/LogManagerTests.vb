Public Class LogManagerTests

    <Fact>
    Public Sub AnErrorIsLoggedWithArgumentsOfAnyType()
        RecordingDatabase.Install()
        Dim id As Guid = Guid.NewGuid()
        SolneZa.SDK.LogManager.WriteError(New Exception("boom"), id)
        ' The file provider appends on a pool thread; the log is read sharing write, so a read
        ' never refuses that append.
        Dim log As String = Path.Combine(SolneZa.SDK.Utility.GetLogPath(), "Error.log")
        Dim readLog = Function() As String
                          If Not File.Exists(log) Then Return String.Empty
                          Using reader As New StreamReader(New FileStream(log, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                              Return reader.ReadToEnd()
                          End Using
                      End Function
        Dim deadline As Date = Date.Now.AddSeconds(10)
        Do Until readLog().Contains(id.ToString()) OrElse Date.Now > deadline
            Threading.Thread.Sleep(100)
        Loop
        Assert.Contains(id.ToString(), readLog())
    End Sub

End Class
