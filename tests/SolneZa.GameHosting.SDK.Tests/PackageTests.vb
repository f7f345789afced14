Imports SolneZa.GameHosting.SDK.Objects

''' <summary>A hosting package's game-hosting part (Emulator.sql on deploy/db.sh's MariaDB).</summary>
Public Class PackageTests

    ''' <summary>
    ''' The games and servers a package allows, saved as the reseller package page saves them,
    ''' come back one id each when the package is loaded again.
    ''' </summary>
    <MariaDbFact>
    Public Sub SavedPackage_GivesBackEachAllowedGameAndServer()
        UseApplicationDatabase("solneza_gamehosting_sdk_tests")
        Dim package As New GamePackage() With {.PackageId = 4242}
        package.GameIds = {"3", "7"}
        package.ServerIds = {"1", "2"}
        package.Save()

        Dim stored As New GamePackage(4242)
        Assert.Equal({"3", "7"}, stored.GameIds)
        Assert.Equal({"1", "2"}, stored.ServerIds)
    End Sub

End Class
