Public Class LogManagerTests

    ''' <summary>
    ''' The file provider appends on a pool thread; the log is read sharing write, so a read
    ''' never refuses that append. Waits up to ten seconds for the text to appear.
    ''' </summary>
    Private Shared Function ReadLogOnceItHas(logName As String, text As String) As String
        Dim log As String = Path.Combine(SolneZa.SDK.Utility.GetLogPath(), logName & ".log")
        Dim readLog = Function() As String
                          If Not File.Exists(log) Then Return String.Empty
                          Using reader As New StreamReader(New FileStream(log, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                              Return reader.ReadToEnd()
                          End Using
                      End Function
        Dim deadline As Date = Date.Now.AddSeconds(10)
        Do Until readLog().Contains(text) OrElse Date.Now > deadline
            Threading.Thread.Sleep(100)
        Loop
        Return readLog()
    End Function

    <Fact>
    Public Sub AnErrorIsLoggedWithArgumentsOfAnyType()
        RecordingDatabase.Install()
        Dim id As Guid = Guid.NewGuid()
        SolneZa.SDK.LogManager.WriteError(New Exception("boom"), id)
        Assert.Contains(id.ToString(), ReadLogOnceItHas("Error", id.ToString()))
    End Sub

    <Fact>
    Public Sub AMessageIsLoggedWithItsArguments()
        RecordingDatabase.Install()
        Dim id As Guid = Guid.NewGuid()
        SolneZa.SDK.LogManager.Write("Binding IP Server", New Object() {id, Nothing}, Interfaces.Logging.LogType.Information)
        Assert.Contains("Binding IP Server" & vbCrLf & id.ToString() & ", NULL", ReadLogOnceItHas("Information", id.ToString()))
    End Sub

End Class
