Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Database

''' <summary>A service's workshop file (Emulator.sql on deploy/db.sh's MariaDB).</summary>
Public Class ServiceWorkshopFileTests

    ''' <summary>
    ''' A workshop file whose id needs more than 32 bits is saved as the workshop jobs save it and
    ''' loaded again by its service and file id.
    ''' </summary>
    <MariaDbFact>
    Public Sub FileWithA64BitId_IsLoadedByItsServiceAndFileId()
        UseApplicationDatabase("solneza_gamehosting_sdk_tests")
        Dim fileId As ULong = 5000000001UL
        Dim db = DatabaseManager.CreateDatabaseManager()
        Try
            db.ExecuteNonQuery("DELETE FROM ServiceWorkshopFiles WHERE ServiceId = 4345")
        Finally
            db.Disconnect()
        End Try
        Dim saved As New ServiceWorkshopFile() With {.ServiceId = 4345, .FileId = fileId, .FileDetails = "{}"}
        saved.Save()

        Dim loaded As New ServiceWorkshopFile(4345, fileId)
        Assert.Equal(fileId, loaded.FileId)
    End Sub

End Class
