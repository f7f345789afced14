''' <summary>
''' The file manager's own rule (Web.Base.FileManager.ResolvePath): every path it hands to the
''' server's FileSystem web service lies inside its root directory. The service itself (the monitor's
''' FileSystem.asmx) is not part of this build, so the file jobs are not run here.
''' </summary>
Public Class FileManagerTests

    <Fact>
    Public Sub FileManager_RefusesAPathOutsideTheHome()
        Dim manager = ControlHarness.Build(Of Global.Web.Base.FileManager)()
        manager.RootDirectory = "/home/svc1/game"
        manager.CurrentDirectory = "/home/svc1/game/cfg"

        Assert.Equal("/home/svc1/game/cfg/server.cfg", ControlHarness.Invoke(manager, "ResolvePath", "server.cfg"))
        Assert.Equal("/home/svc1/game/maps", ControlHarness.Invoke(manager, "ResolvePath", "../maps"))
        For Each outside In {"../../other/x", "/etc/passwd", "/home/svc1/gamex/a", "cfg/../../../.."}
            Assert.Throws(Of Security.SecurityException)(Function() ControlHarness.Invoke(manager, "ResolvePath", outside))
        Next

        manager.RootDirectory = "C:\Games\Svc1"
        manager.CurrentDirectory = Nothing
        Assert.Equal("c:\games\svc1\a.txt", CStr(ControlHarness.Invoke(manager, "ResolvePath", "a.txt")).ToLowerInvariant())
        Assert.Throws(Of Security.SecurityException)(Function() ControlHarness.Invoke(manager, "ResolvePath", "D:\Games\Svc1\a.txt"))
    End Sub

End Class
