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

End Class
