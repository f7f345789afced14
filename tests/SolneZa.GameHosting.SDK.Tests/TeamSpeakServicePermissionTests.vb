Imports System.Web
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Database

''' <summary>A voice service's feature permission on a voice service page (Emulator.sql on deploy/db.sh's MariaDB).</summary>
Public Class TeamSpeakServicePermissionTests

    ''' <summary>
    ''' A customer whose role may read voice services is granted a feature of the voice service
    ''' selected on the page when it is theirs, not of another service or of another customer's.
    ''' </summary>
    <MariaDbFact>
    Public Sub UserHasPermission_OnlyOnTheSelectedServiceOfTheUser()
        UseApplicationDatabase("solneza_gamehosting_sdk_tests")
        Dim db = DatabaseManager.CreateDatabaseManager()
        Try
            db.ExecuteNonQuery("DELETE FROM tc_roles WHERE role_id = 77")
            db.ExecuteNonQuery("DELETE FROM SolneZa_RolePermissions WHERE role_id = 77")
            db.ExecuteNonQuery("DELETE FROM CoreSecurityPermissions WHERE ModuleId = 'ts_service'")
            db.ExecuteNonQuery("INSERT INTO tc_roles (role_id, display_name, enabled, role_type, role_owner_id) VALUES (77, 'Voice customers', 1, 0, 1)")
            db.ExecuteNonQuery("INSERT INTO SolneZa_RolePermissions (role_id, ModuleId, PermissionId) VALUES (77, 'ts_service', 1)")
            db.ExecuteNonQuery("INSERT INTO CoreSecurityPermissions (PermissionId, ModuleId, Name) VALUES (1, 'ts_service', 'Read')")
        Finally
            db.Disconnect()
        End Try
        Dim customer As New SolneZa.SDK.Objects.User() With {.UserId = 42, .RoleId = 77}
        Dim permission = Function(port As Integer) New TeamSpeakServicePermission() With {.TeamspeakId = 5, .Port = port, .UserId = 42, .PermissionKey = "TeamSpeak Configuration"}

        HttpContext.Current = New HttpContext(New HttpRequest("", "http://localhost/x.aspx", ""), New HttpResponse(IO.TextWriter.Null))
        Try
            TeamSpeakService.SetSelectedTeamSpeakService(New TeamSpeakService() With {.TeamSpeakId = 5, .Port = 9987, .UserId = 42})
            Assert.True(permission(9987).UserHasPermission(customer))
            Assert.False(permission(9988).UserHasPermission(customer))
            TeamSpeakService.SetSelectedTeamSpeakService(New TeamSpeakService() With {.TeamSpeakId = 5, .Port = 9987, .UserId = 43})
            Assert.False(permission(9987).UserHasPermission(customer))
        Finally
            HttpContext.Current = Nothing
        End Try
    End Sub

End Class
