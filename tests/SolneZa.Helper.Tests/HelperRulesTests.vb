Imports System.Diagnostics
Imports SolneZa.Helper
Imports SolneZa.Helper.Quotas
Imports SolneZa.Helper.Sorting
Imports SolneZa.Helper.ThreadPool

''' <summary>The other rules callers rely on: quotas, pool, throttling, sorting, reflection, text helpers.</summary>
Public Class HelperRulesTests

    <Fact>
    Public Sub LinuxQuota_ReadsQuotaOutputAndMountPoint()
        Dim mounts As String = "/dev/sda1 / ext4 rw 0 0" & vbLf & "/dev/sdb1 /srv/game\040data ext4 rw,usrquota 0 0" & vbLf & "/dev/sdc1 /srv/gam ext4 rw 0 0"
        Dim output As String = "Disk quotas for user game (uid 1001):" & vbLf &
            "     Filesystem  blocks   quota   limit   grace   files   quota   limit   grace" & vbLf &
            "      /dev/sda1      24       0    5000       0      6       0       0       0" & vbLf &
            "      /dev/sdb1    1200*   1000    2000       0      6       0       0       0" & vbLf
        Dim quota As QuotaInfo = LinuxCuota.ParseQuotaOutput(output, "/srv/game data", mounts)
        Assert.True(quota.HasQuota)
        Assert.Equal(-200L, quota.AvailableKB)
        Assert.Equal(4976L, LinuxCuota.ParseQuotaOutput(output, "/", mounts).AvailableKB)
        Assert.False(LinuxCuota.ParseQuotaOutput(output, "/srv/gam", mounts).HasQuota)

        Assert.Equal("/srv/game data", LinuxCuota.GetMountPoint("/srv/game data/1/x.cfg", mounts))
        Assert.Equal("/", LinuxCuota.GetMountPoint("/srv/games/x", mounts))
    End Sub

    <Fact>
    Public Sub CustomThreadPool_RunsEveryItemWithAtMostMaxThreads()
        Dim pool As New CustomThreadPool With {.MaxThreads = 2}
        Dim running As Integer = 0, highest As Integer = 0, done As Integer = 0
        For i As Integer = 1 To 6
            pool.QueueWork(i, Sub(state)
                                  Dim now As Integer = Interlocked.Increment(running)
                                  SyncLock pool
                                      highest = Math.Max(highest, now)
                                  End SyncLock
                                  Thread.Sleep(50)
                                  Interlocked.Decrement(running)
                                  Interlocked.Increment(done)
                              End Sub)
        Next
        Dim until As DateTime = DateTime.UtcNow.AddSeconds(5)
        While done < 6 AndAlso DateTime.UtcNow < until
            Thread.Sleep(10)
        End While
        Assert.Equal(6, done)
        Assert.Equal(2, highest)
    End Sub

    <Fact>
    Public Sub ThrottledStream_HoldsTheRateAndClosesItsStream()
        Dim target As New MemoryStream()
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Using throttled As New ThrottledStream(target, 0)
            throttled.MaximumBytesPerSecond = 20000
            For i As Integer = 1 To 10
                throttled.Write(New Byte(999) {}, 0, 1000)
            Next
        End Using
        Assert.InRange(clock.ElapsedMilliseconds, 450L, 3000L)
        Assert.Throws(Of ObjectDisposedException)(Function() target.Length)
    End Sub

    Private Class Server
        Public Property Name As String
        Public Property TotalInstances As Integer
    End Class

    <Fact>
    Public Sub ClassSorter_ComparesNumbersAsNumbersAndTextIgnoringCase()
        Dim servers As New ArrayList From {New Server With {.Name = "b", .TotalInstances = 10}, New Server With {.Name = "C", .TotalInstances = 9}, New Server With {.Name = "a", .TotalInstances = 100}}
        servers.Sort(New ClassSorter("TotalInstances", SortByType.CaseInsensitive, SortDirection.Ascending))
        Assert.Equal({9, 10, 100}, servers.Cast(Of Server).Select(Function(s) s.TotalInstances))
        servers.Sort(New ClassSorter("Name", SortByType.CaseInsensitive, SortDirection.Descending))
        Assert.Equal({"C", "b", "a"}, servers.Cast(Of Server).Select(Function(s) s.Name))
    End Sub

    Private Class BaseWithSecret
        Private _secret As String = "old"
        Public ReadOnly Property Secret As String
            Get
                Return _secret
            End Get
        End Property
        Private Function Twice(value As Integer) As Integer
            Return value * 2
        End Function
    End Class

    Private Class Derived
        Inherits BaseWithSecret
        Friend Shared ReadOnly Property Caption As String = "Translated"
    End Class

    <Fact>
    Public Sub Reflector_ReachesNonPublicAndBaseMembers()
        Dim target As New Derived()
        Reflector.SetField(target, "_secret", "new")
        Assert.Equal("new", Reflector.GetProperty(target, "Secret"))
        Assert.Equal(42, Reflector.CallMethod(target, "Twice", New Object() {21}))
        Assert.True(Reflector.StaticHasProperty(GetType(Derived), "Caption"))
        Assert.False(Reflector.StaticHasProperty(GetType(Derived), "Missing"))
        Assert.Equal("Translated", Reflector.StaticGetProperty(GetType(Derived), "Caption"))
    End Sub

    <Fact>
    Public Sub TextHelpers_EscapeChecksumSerializeAndDetectEncoding()
        Assert.Equal("O\'Brien \""x\"" \\ \n\0", MySqlEscape.Escape("O'Brien ""x"" \ " & vbLf & ChrW(0)))
        Assert.Equal("CBF43926", BitConverter.ToString(New Crc32().ComputeHash(Encoding.ASCII.GetBytes("123456789"))).Replace("-", ""))

        Dim log As New SortedDictionary(Of Date, String) From {{New Date(2024, 5, 1, 10, 0, 0, DateTimeKind.Utc), "started"}, {New Date(2024, 5, 1, 10, 1, 0, DateTimeKind.Utc), "done <ok>"}}
        Dim xml As New StringWriter()
        DictionarySerializer.Serialize(xml, log)
        Dim copy As New SortedDictionary(Of Date, String)
        DictionarySerializer.Deserialize(New StringReader(xml.ToString()), copy)
        Assert.Equal(log, copy)

        Dim file As String = Path.GetTempFileName()
        Try
            Dim name As String = Nothing
            IO.File.WriteAllText(file, "Grüße", New UnicodeEncoding(False, True))
            Assert.Equal(Encoding.Unicode, FileEncoding.GetFileEncoding2(file, name, 1048576))
            Assert.Equal("utf-16", name)
            IO.File.WriteAllBytes(file, Encoding.UTF8.GetBytes("Grüße"))
            Assert.Equal(Encoding.UTF8, FileEncoding.GetFileEncoding2(file, name, 1048576))
            IO.File.WriteAllBytes(file, {CByte(AscW("G"c)), CByte(&HFC), CByte(AscW("s"c))})
            Assert.Equal(Encoding.Default, FileEncoding.GetFileEncoding2(file, name, 1048576))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function symlink(target As String, linkPath As String) As Integer
    End Function

    <Fact>
    Public Sub WindowsSymlinks_GiveTheFinalTarget()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "real"))
        IO.File.WriteAllText(Path.Combine(folder, "real", "a.txt"), "x")
        Try
            Assert.Equal(0, symlink(Path.Combine(folder, "real"), Path.Combine(folder, "link")))
            Dim real As String = WindowsSymlinks.GetDirectoryTarget(Path.Combine(folder, "real"))
            Assert.Equal(real, WindowsSymlinks.GetDirectoryTarget(Path.Combine(folder, "link")))
            Assert.Equal(Path.Combine(real, "a.txt"), WindowsSymlinks.GetFileTarget(Path.Combine(folder, "link", "a.txt")))
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class
