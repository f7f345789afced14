Imports System.Diagnostics
Imports System.Text.RegularExpressions
Imports SolneZa.SDK.Misc
Imports OS = SolneZa.SDK.Objects.OperatingSystem

Public Class MiscTests

    <Fact>
    Public Sub SelectColumnsSplitNameAndAliasAtTheWordAs()
        Dim column = SolneZa.SDK.Misc.Database.GetSelectColumnsFromArray({"UserName as Login"})(0)
        Assert.Equal("UserName", CStr(column.ColumnName))
        Assert.Equal("Login", column.Alias)
    End Sub

    <Fact>
    Public Sub RepeatedParentStepsEachDropTheirOwnFolder()
        Assert.Equal("/srv/logs/", FileSystem.FixAbsolutePath("/srv/game/cfg/../../logs", OS.Linux))
    End Sub

    <Fact>
    Public Sub WindowsFolderFiltersMatchPathsWithOneBackslash()
        Assert.Matches(New Regex(FileSystem.GetRegExFromFilters("maps\*.bsp", OS.Windows), RegexOptions.IgnoreCase), "maps\de_dust.bsp")
    End Sub

    <Fact>
    Public Sub AddressesInsidePrivateRangesArePrivate()
        Assert.True(Network.IsPrivateIp("10.20.30.40"))
        Assert.True(Network.IsPrivateIp("192.168.1.20"))
    End Sub

    <Fact>
    Public Sub ProcessCpuTimeCountsTheUserAndKernelClockTicks()
        Dim pid As Integer = Process.GetCurrentProcess().Id
        Dim before As Double = Linux.GetTotalProcessorTimeMilliSeconds(pid)
        Dim cpuBefore As TimeSpan = Process.GetCurrentProcess().TotalProcessorTime
        Do Until (Process.GetCurrentProcess().TotalProcessorTime - cpuBefore).TotalMilliseconds >= 500
        Loop
        ' Half a second of CPU time is about 50 ticks of 10 ms, the unit of /proc/stat that the
        ' callers divide by.
        Assert.InRange(Linux.GetTotalProcessorTimeMilliSeconds(pid) - before, 40, 100)
    End Sub

End Class
