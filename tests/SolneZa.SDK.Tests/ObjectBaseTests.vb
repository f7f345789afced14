Public Class ObjectBaseTests

    <Fact>
    Public Sub AppDataKeysNameTheEntryInsideTheAppDataColumn()
        RecordingDatabase.Install()
        Dim user As New SolneZa.SDK.Objects.User()
        user.CustomFields("AppData:Slots") = "12"
        Assert.Equal("12", user.CustomFields("Slots"))
        Assert.Equal("12", user.CustomFields("AppData:Slots"))
    End Sub

End Class
