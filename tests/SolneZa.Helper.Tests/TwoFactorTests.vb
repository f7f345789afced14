Imports SolneZa.Helper.TwoFactor

''' <summary>Two-step login codes must agree with authenticator apps (RFC 6238, SHA1, 30 s, 6 digits).</summary>
Public Class TwoFactorTests

    ' Base32 of the RFC 6238 SHA1 key "12345678901234567890".
    Private Const Secret As String = "GEZDGNBVGY3TQOJQGEZDGNBVGY3TQOJQ"

    <Theory>
    <InlineData(59L, "287082")>
    <InlineData(1111111109L, "081804")>
    <InlineData(1111111111L, "050471")>
    <InlineData(1234567890L, "005924")>
    <InlineData(2000000000L, "279037")>
    <InlineData(20000000000L, "353130")>
    Public Sub Rfc6238Vectors_AreAccepted(unixTime As Long, code As String)
        Assert.Equal(code, TimeBasedOneTimePassword.GetCode(Secret, unixTime))
        Assert.True(TimeBasedOneTimePassword.IsValid(Secret.ToLowerInvariant(), code, 0, unixTime))
    End Sub

    <Fact>
    Public Sub WrongOrStaleCodes_AreRefused()
        Assert.False(TimeBasedOneTimePassword.IsValid(Secret, "287083", 1, 59))
        Assert.False(TimeBasedOneTimePassword.IsValid(Secret, "28708", 1, 59))
        Assert.False(TimeBasedOneTimePassword.IsValid(String.Empty, "287082", 1, 59))
        ' The previous step counts within a window of one, not with none.
        Assert.True(TimeBasedOneTimePassword.IsValid(Secret, "287082", 1, 89))
        Assert.False(TimeBasedOneTimePassword.IsValid(Secret, "287082", 0, 89))
        ' The public check uses the clock.
        Dim now As Long = DateTimeOffset.UtcNow.ToUnixTimeSeconds()
        Assert.True(TimeBasedOneTimePassword.IsValid(Secret, TimeBasedOneTimePassword.GetCode(Secret, now), 1))
    End Sub

End Class
