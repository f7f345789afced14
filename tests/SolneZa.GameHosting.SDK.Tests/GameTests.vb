Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Database

''' <summary>A game definition (Emulator.sql on deploy/db.sh's MariaDB).</summary>
Public Class GameTests

    ''' <summary>
    ''' A game without services that another game reads its paths from is refused on delete, as
    ''' the games page deletes it, and stays.
    ''' </summary>
    <MariaDbFact>
    Public Sub Delete_RefusesAGameUsedAsTemplate()
        UseApplicationDatabase("solneza_gamehosting_sdk_tests")
        Dim db = DatabaseManager.CreateDatabaseManager()
        Try
            db.ExecuteNonQuery("DELETE FROM GameHosting_Games WHERE GameId IN (4343, 4344)")
            db.ExecuteNonQuery("DELETE FROM GameTemplates WHERE GameId = 4344")
            db.ExecuteNonQuery("INSERT INTO GameHosting_Games (GameId, Name, ShortName, OperatingSystem) VALUES (4343, 'Template Game', 'template', 4), (4344, 'Game', 'game', 4)")
            db.ExecuteNonQuery("INSERT INTO GameTemplates (GameId, TemplateKey, TemplateGameId) VALUES (4344, 'Paths', 4343)")
        Finally
            db.Disconnect()
        End Try

        Dim refused = Assert.Throws(Of Exception)(Function() New Game(4343).Delete())
        Assert.Equal("The game cannot be deleted while it is in use as a template.", refused.Message)
        Assert.Equal("Template Game", New Game(4343).Name)
    End Sub

End Class
