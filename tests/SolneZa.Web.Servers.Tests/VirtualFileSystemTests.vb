Imports SolneZa.SDK.VirtualFileSystem
Imports SolneZa.SDK.Web.UI

''' <summary>
''' Virtual directories and their permissions (Web.Base.VirtualFileSystem): what the control stores is
''' what the file servers' VirtualDirectory (223) grants.
''' </summary>
Public Class VirtualFileSystemTests

    <Fact>
    Public Sub VirtualFileSystem_AddsADirectoryWithPermissionsAndRemovesThem()
        Dim vfs = ControlHarness.Build(Of Global.Web.Base.VirtualFileSystem)()
        ControlHarness.Invoke(vfs, "FillModes")
        ControlHarness.Invoke(vfs, "ShowNode", "__NEWVIRTUALDIR")
        ControlHarness.Control(Of TextBoxLabel)(vfs, "TextBoxVirtualDirectoryName").Text = "game"
        ControlHarness.Control(Of TextBoxLabel)(vfs, "TextBoxPhysicalPath").Text = "/home/svc1/game"
        ControlHarness.Control(Of CheckBox)(vfs, "CheckBoxPermissionRead").Checked = True
        Assert.Equal("0", ControlHarness.Invoke(vfs, "SaveNode"))

        ControlHarness.Invoke(vfs, "ShowNode", "0:__NEWBYNAME")
        ControlHarness.Control(Of TextBox)(vfs, "TextBoxFileNames").Text = "server.cfg"
        ControlHarness.Control(Of CheckBox)(vfs, "CheckBoxFilePermissionRead").Checked = True
        ControlHarness.Control(Of CheckBox)(vfs, "CheckBoxFilePermissionWrite").Checked = True
        Assert.Equal("0:0", ControlHarness.Invoke(vfs, "SaveNode"))

        Dim security = Assert.Single(vfs.VirtualDirectories)
        Dim directory As New VirtualDirectory(SolneZa.SDK.Objects.OperatingSystem.Linux, security)
        Assert.Equal("game", directory.VirtualDirectoryName)
        Assert.True(directory.CanReadFile("/home/svc1/game/maps/a.bsp"))
        Assert.False(directory.CanCreateFile("/home/svc1/game/maps/a.bsp"))
        Assert.True(directory.CanCreateFile("/home/svc1/game/server.cfg"))
        Assert.False(directory.CanDeleteFile("/home/svc1/game/server.cfg"))

        ControlHarness.Invoke(vfs, "ShowNode", "0:0")
        Assert.Equal("server.cfg", ControlHarness.Control(Of TextBox)(vfs, "TextBoxFileNames").Text)
        ControlHarness.Invoke(vfs, "DeleteNode")
        Assert.Empty(security.AdditionalPermissions)
        ControlHarness.Invoke(vfs, "ShowNode", "0")
        ControlHarness.Invoke(vfs, "DeleteNode")
        Assert.Empty(vfs.VirtualDirectories)
    End Sub

End Class
