Imports SolneZa.SDK.Objects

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

    ''' <summary>The game's file manager tab, built from its markup, loaded as the game details page loads it.</summary>
    Private Class SettingsTab
        Inherits ASP.interface_base_usercontrols_filemanager_filemanagersettings_ascx

        Public Sub Open(page As System.Web.UI.Page)
            InitializeAsUserControl(page)
            OnLoad(EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A request with the query given; its page is made before it, as the runtime makes its handler.</summary>
    Private Shared Function Request(query As String) As System.Web.UI.Page
        System.Web.HttpContext.Current = Nothing
        Dim page As New SolneZa.SDK.Web.UI.Page()
        System.Web.HttpContext.Current = New System.Web.HttpContext(New System.Web.HttpRequest("", "http://localhost/x.aspx", query), New System.Web.HttpResponse(TextWriter.Null))
        ' Nobody can log in (hidden User names): the request skips the security check and holds a
        ' selected user (the page variable's hidden name's stand-in text), as a signed-in one would.
        ObjectBase.GlobalSkipSecurityCheck = True
        SolneZa.SDK.Utility.PageLoadVariables("392265186") = New User()
        Return page
    End Function

    <MariaDbFact>
    Public Sub FileManager_HonoursTheSettingsSavedOnTheGamesFileManagerTab()
        TestDatabase.UseApplicationDatabase("solneza_web_servers_tests")
        SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager().ExecuteNonQuery("INSERT INTO gsp_Services (ServiceId, ServerId, UserId, GameId, ServiceName, RootDirectory, Startup, GamePort, Slots, IpAddress) VALUES (601, 1, 1, 1, 'Files', '/home/svc601', 1, 27020, 16, '127.0.0.1')")
        Try
            Dim tab As New SettingsTab()
            tab.Open(Request("gameid=1"))
            Dim uploads = CType(tab.FindControl("CheckBoxEnableUploads"), SolneZa.SDK.Web.UI.CheckBox)
            Assert.True(uploads.Checked)
            uploads.Checked = False
            CType(tab.FindControl("CheckBoxEnableDownloads"), SolneZa.SDK.Web.UI.CheckBox).Checked = False
            CType(tab.FindControl("TextBoxEditExtensions"), System.Web.UI.WebControls.TextBox).Text = "*.cfg;*.txt"
            ' As the game details' Save hands on to it.
            tab.SaveSettings(SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame())

            Dim again As New SettingsTab()
            again.Open(Request("gameid=1"))
            Assert.False(CType(again.FindControl("CheckBoxEnableUploads"), SolneZa.SDK.Web.UI.CheckBox).Checked)
            Assert.True(CType(again.FindControl("CheckBoxEnableCompression"), SolneZa.SDK.Web.UI.CheckBox).Checked)

            ' The file manager of a service of that game: the refused jobs stop before the server is asked.
            Request("srvid=601")
            Dim manager = ControlHarness.Build(Of Global.Web.Base.FileManager)()
            manager.RootDirectory = "/home/svc601"
            Assert.Throws(Of Security.SecurityException)(Function() ControlHarness.Invoke(manager, "Upload", "map.bsp", New Byte() {1}))
            Assert.Throws(Of Security.SecurityException)(Function() ControlHarness.Invoke(manager, "Download", "server.cfg"))
            Assert.Throws(Of Security.SecurityException)(Function() ControlHarness.Invoke(manager, "ReadText", "srcds.exe"))
            Dim download As New SolneZa.SDK.Web.UI.ImageButton() With {.CommandName = "Download"}
            Dim extract As New SolneZa.SDK.Web.UI.ImageButton() With {.CommandName = "Extract"}
            ControlHarness.Invoke(manager, "ImageButtonActionLoad", download, EventArgs.Empty)
            ControlHarness.Invoke(manager, "ImageButtonActionLoad", extract, EventArgs.Empty)
            Assert.False(download.Visible)
            Assert.True(extract.Visible)
        Finally
            System.Web.HttpContext.Current = Nothing
            ObjectBase.GlobalSkipSecurityCheck = False
        End Try
    End Sub

End Class
