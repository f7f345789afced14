Imports SolneZa.GameHosting.SDK.Objects

''' <summary>215 objects loaded by an id that has no row (Emulator.sql on deploy/db.sh's MariaDB).</summary>
Public Class NotFoundTests

    ''' <summary>
    ''' An unknown service and an unknown game key are each refused with their own message,
    ''' carrying the ids, as the monitor's web services and the key pages load them.
    ''' </summary>
    <MariaDbFact>
    Public Sub UnknownServiceAndGameKey_AreRefusedWithTheirIds()
        UseApplicationDatabase("solneza_gamehosting_sdk_tests")
        Dim missingService = Assert.Throws(Of ServiceNotFoundException)(Function() New Service(987654))
        Assert.Equal(987654, missingService.ServiceId)
        Assert.Equal("Service 987654 was not found.", missingService.Message)
        Dim missingKey = Assert.Throws(Of Exception)(Function() New GameKey(987654, 321))
        Assert.Equal("Game key 321 of game 987654 was not found.", missingKey.Message)
    End Sub

End Class
