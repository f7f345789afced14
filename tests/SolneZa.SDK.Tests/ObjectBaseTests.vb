Public Class ObjectBaseTests

    <Fact>
    Public Sub AppDataKeysNameTheEntryInsideTheAppDataColumn()
        RecordingDatabase.Install()
        Dim user As New SolneZa.SDK.Objects.User()
        user.CustomFields("AppData:Slots") = "12"
        Assert.Equal("12", user.CustomFields("Slots"))
        Assert.Equal("12", user.CustomFields("AppData:Slots"))
    End Sub

    <Fact>
    Public Sub VariablesAreAddedBeforeAnyPropertiesWereLoaded()
        RecordingDatabase.Install()
        Dim message As New SolneZa.SDK.Objects.UserMessage()
        message.Subject = "Welcome"
        Dim variables As New SolneZa.SDK.Database.XmlField()
        message.AddVariables(variables)
        Assert.Equal("Welcome", variables("UserMessage_Subject"))
    End Sub

End Class
