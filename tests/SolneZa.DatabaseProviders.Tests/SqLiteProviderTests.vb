Imports SolneZa.DatabaseProviders.SqLite

''' <summary>209 on a temporary database file.</summary>
<Collection("SDK settings")>
Public Class SqLiteProviderTests

    <Fact>
    Public Sub RoundTrip()
        UseSettings()
        Dim file = Path.Combine(Path.GetTempPath(), $"solneza-sqlite-{Guid.NewGuid():N}.db")
        Dim db As New SqLiteManager(False)
        Try
            db.Connect($"Data Source={file}")
            ProviderRoundTrip.Run(db, "provider_roundtrip")
        Finally
            db.Disconnect()
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>The backup task's dump: every row as an INSERT with its values, indexes without a data select, stats tables left out unless asked for.</summary>
    <Fact>
    Public Sub DumpDatabase_WritesRowsAndLeavesOutStats()
        UseSettings()
        Dim file = Path.Combine(Path.GetTempPath(), $"solneza-sqlite-{Guid.NewGuid():N}.db")
        Dim db As New SqLiteManager(False)
        Try
            db.Connect($"Data Source={file}")
            db.ExecuteNonQuery("CREATE TABLE games (Id INT NOT NULL, Name VARCHAR(50) NOT NULL)")
            db.ExecuteNonQuery("CREATE INDEX games_name ON games (Name)")
            db.ExecuteNonQuery("INSERT INTO games VALUES (1, 'Ann''s')")
            db.ExecuteNonQuery("CREATE TABLE games_stats (Id INT NOT NULL)")
            Using stream As New MemoryStream()
                db.DumpDatabase(False, stream)
                Dim dump = Text.Encoding.UTF8.GetString(stream.ToArray())
                Assert.Contains("INSERT INTO ""games"" (Id, Name) VALUES (1, 'Ann''s')", dump)
                Assert.DoesNotContain("games_stats", dump)
            End Using
        Finally
            db.Disconnect()
            IO.File.Delete(file)
        End Try
    End Sub

End Class
