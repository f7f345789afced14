Imports SolneZa.GameHosting.SDK.GameMonitor

''' <summary>Reading a query reply as the monitor's game admin service returns it.</summary>
Public Class QueryResultsTests

    <Fact>
    Public Sub Reply_GivesStatePlayersAndRules()
        Dim xml As String = "<result protocol=""source"" running=""1""><name>Test server</name><map>de_dust2</map>" &
                            "<numplayers>2</numplayers><maxplayers>16</maxplayers>" &
                            "<players><player><name>alice</name><score>5</score></player><player><name>bob</name><score>3</score></player></players>" &
                            "<rules><rule name=""gamedir"">cstrike</rule><rule>no name</rule></rules></result>"
        Dim results As QueryResults = ServerQuery.GetQueryResults(Encoding.UTF8.GetBytes(xml))
        Assert.True(results.Running)
        Assert.Equal("de_dust2", results.Map)
        Assert.Equal(2, results.NumPlayers)
        Assert.Equal(16, results.MaxPlayers)
        Assert.Equal({"alice", "bob"}, results.Players.Select(Function(p) p.Name).ToArray())
        Assert.Equal("cstrike", results.Rules("gamedir"))
        ' maxplayers joins the rules when the reply's rules lack it; unnamed rules are skipped.
        Assert.Equal(2, results.Rules.Count)
        Assert.Equal("16", results.Rules("maxplayers"))
    End Sub

    <Fact>
    Public Sub Reply_NameIsPlainTextOfTheMarkupName()
        Dim xml As String = "<result protocol=""source"" running=""1""><name>&lt;font color=red&gt;Test&lt;/font&gt; server</name></result>"
        Dim results As QueryResults = ServerQuery.GetQueryResults(Encoding.UTF8.GetBytes(xml))
        Assert.Equal("Test server", results.Name)
    End Sub

    <Fact>
    Public Sub OfflineOrBrokenReplies()
        Dim offline As QueryResults = ServerQuery.GetOfflineQueryResults()
        Assert.False(offline.Running)
        Assert.Equal(0, offline.MaxPlayers)
        Assert.Empty(offline.Players)
        Assert.ThrowsAny(Of Exception)(Function() ServerQuery.GetQueryResults(Encoding.UTF8.GetBytes("<nothing/>")))
        Assert.ThrowsAny(Of Exception)(Function() ServerQuery.GetQueryResults(Encoding.UTF8.GetBytes("<result")))
    End Sub

End Class
