Imports System.Collections.Specialized
Imports System.Configuration

Imports SolneZa.SDK.Web.UI

''' <summary>
''' The configuration utility (014 Default.aspx, Web.Configuration.Configuration): its Finish
''' writes the database settings into the monitor's settings file.
''' </summary>
Public Class ConfigurationTests

    <Fact>
    Public Sub Configuration_SavesTheDatabaseSettings()
        Dim folder = Path.Combine(Path.GetTempPath(), "solneza-config-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Try
            Dim exe = Path.Combine(folder, SolneZa.SDK.Utility.MonitorConfigFile)
            File.WriteAllText(exe, "")
            File.WriteAllText(exe & ".config", "<?xml version=""1.0""?><configuration><appSettings>" &
                "<add key=""ConnectionString"" value=""Server=old;Database=old;User ID=old;Password=kept"" /><add key=""ThisServerId"" value=""1"" />" &
                "</appSettings></configuration>")

            Dim page = ControlHarness.Build(Of Global.Web.Configuration.Configuration)()
            Dim dbms = ControlHarness.Control(Of DropDownList)(page, "DropDownListDBMS")
            dbms.Items.Add(New System.Web.UI.WebControls.ListItem("SQLite", "SqLite"))
            dbms.Items.Add(New System.Web.UI.WebControls.ListItem("MySQL", "MySql"))
            ControlHarness.Invoke(page, "LoadDatabaseSettings", New NameValueCollection From {
                {"DatabaseClass", "SolneZa.DatabaseProviders.MySql.MySqlConnectorManager, SolneZa.DatabaseProviders.MySql"},
                {"ConnectionString", "Server=127.0.0.1;Port=3306;Database=solneza;User ID=solneza;Password=solneza;SslMode=None"}})
            Assert.Equal("MySql", dbms.SelectedValue)
            Assert.Equal("127.0.0.1:3306", ControlHarness.Control(Of TextBox)(page, "TextBoxDatabaseServer").Text)
            Assert.Equal("solneza", ControlHarness.Control(Of TextBox)(page, "TextBoxDatabaseName").Text)

            ControlHarness.Control(Of TextBox)(page, "TextBoxDatabaseServer").Text = "db.local:3307"
            ControlHarness.Control(Of TextBox)(page, "TextBoxDatabaseName").Text = "panel"
            ControlHarness.Invoke(page, "SaveDatabaseSettings", exe)

            Dim settings = ConfigurationManager.OpenExeConfiguration(exe).AppSettings.Settings
            Assert.Equal("SolneZa.DatabaseProviders.MySql.MySqlConnectorManager, SolneZa.DatabaseProviders.MySql", settings("DatabaseClass").Value)
            Dim saved As New Data.Common.DbConnectionStringBuilder() With {.ConnectionString = settings("ConnectionString").Value}
            Assert.Equal("db.local", saved("Server"))
            Assert.Equal("3307", saved("Port"))
            Assert.Equal("panel", saved("Database"))
            Assert.Equal("kept", saved("Password"))
            Assert.Equal("None", saved("SslMode"))
            Assert.Equal("1", settings("ThisServerId").Value)
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class
