Namespace Extensions
    ''' <summary>
    ''' Page helpers of the MVC pages.
    ''' </summary>
    Public Module PageExtensions

        ''' <summary>
        ''' The database connection of the current request (the page's, else a new manager).
        ''' </summary>
        Public Function GetDatabaseConnection() As Global.SolneZa.Interfaces.Database.IDatabaseProvider
            Return Global.SolneZa.SDK.Web.Utility.GetPageDatabaseConnection()
        End Function

    End Module
End Namespace
