Imports SolneZa.Helper.CommandLine

''' <summary>SplitArgs: the forms the monitor service (236), SDK (223) and service console (237) pass.</summary>
Public Class CommandLineTests

    <Fact>
    Public Sub ChildProcessForms_GiveModuleAndComponent()
        ' Windows form of ServerEnabledComponent.StartAsProcess, then the positional Linux form.
        For Each args As String() In {New String() {"-ModuleId={E8EE0EB0-429C-4095-BA19-C583A92B35DC}", "-ComponentId=7"},
                                      New String() {"{E8EE0EB0-429C-4095-BA19-C583A92B35DC}", "7"}}
            Dim cmdLine As New SplitArgs(args)
            Assert.True(cmdLine.IsDefined("ModuleId") And cmdLine.IsDefined("-componentid"))
            Assert.Equal("{E8EE0EB0-429C-4095-BA19-C583A92B35DC}", cmdLine.GetValueAsString("ModuleId"))
            Assert.Equal(7, cmdLine.GetValueAsInt("ComponentId"))
        Next
    End Sub

    <Fact>
    Public Sub RawCommandLine_NamedValuesQuotesAndSwitches()
        ' What the service console cuts from its command line, and the debug switch of 223.
        Dim argsConsole As New SplitArgs(" action=written servicegiven=12 written=""say hello world"" -Debug")
        Assert.Equal("written", argsConsole.GetValueAsString("action"))
        Assert.Equal("12", argsConsole.GetValueAsString("servicegiven"))
        Assert.Equal("say hello world", argsConsole.GetValueAsString("written"))
        Assert.True(argsConsole.IsDefined("debug"))
        Assert.Equal(String.Empty, argsConsole.GetValueAsString("debug"))
        Assert.False(argsConsole.IsDefined("instanceguid"))
        Assert.Null(argsConsole.GetValueAsString("instanceguid"))
        ' A lone exe path is not the child-process form.
        Assert.False(New SplitArgs("/opt/x/SolneZaServiceBrowser.exe action=stop").IsDefined("ModuleId"))
    End Sub

    <Fact>
    Public Sub MalformedArguments_AreSkippedOrRefused()
        Dim cmdLine As New SplitArgs(New String() {"-=x", "=y", "-", "", "-ComponentId=abc", "ok=1"})
        Assert.False(cmdLine.IsDefined(""))
        Assert.Equal(1, cmdLine.GetValueAsInt("ok"))
        Assert.Throws(Of FormatException)(Function() cmdLine.GetValueAsInt("ComponentId"))
    End Sub

End Class
