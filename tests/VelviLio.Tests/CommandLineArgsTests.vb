Imports Xunit
Imports VelviLio

Public Class CommandLineArgsTests

    <Fact>
    Public Sub ParsesSwitchesValuesAndQuotedTokens()
        Dim args As New CommandLineArgs("/Port=27015 -map=""de dust"" --x  name=A=B  plain")
        Assert.Equal("27015", args.GetValue("port"))
        Assert.Equal(27015, args.GetInt("port"))
        Assert.Equal("de dust", args.GetValue("map"))
        Assert.True(args.HasSwitch("-x"))
        Assert.Equal("A=B", args.GetValue("name"))
        Assert.True(args.HasSwitch("plain"))
        Assert.False(args.HasSwitch("Port"))
    End Sub

    <Fact>
    Public Sub MalformedOrMissingNumbersGiveZero()
        Dim args As New CommandLineArgs({"-port=abc", "-rate=1.5"})
        Assert.Equal(0, args.GetInt("port"))
        Assert.Equal(0, args.GetInt("missing"))
        Assert.Equal(1.5, args.GetDouble("rate"))
    End Sub

    <Fact>
    Public Sub DuplicateKeyFailsParsing()
        Assert.Throws(Of ArgumentException)(Function() New CommandLineArgs({"-a", "/A"}))
    End Sub
End Class
