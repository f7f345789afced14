Imports SolneZa.DatabaseProviders.Odbc
Imports SolneZa.Interfaces.Database

''' <summary>212 through unixODBC and the MariaDB ODBC driver (Debian odbc-mariadb, libodbc2).</summary>
<Collection("SDK settings")>
Public Class OdbcProviderTests

    Private Const Driver As String = "/usr/lib/x86_64-linux-gnu/odbc/libmaodbc.so"

    <OdbcFact>
    Public Sub RoundTrip()
        Dim builder As New Common.DbConnectionStringBuilder With {.ConnectionString = StartMariaDb("solneza_tests")}
        UseSettings()
        Dim db As New OdbcManager(False)
        db.Connect($"Driver={Driver};Server=127.0.0.1;Port={builder("Port")};Database={builder("Database")};User=solneza;Password=solneza")
        Try
            ' OdbcManager leaves paging to the engine's own SQL: the builder's page is the whole selection.
            ProviderRoundTrip.Run(db, "provider_roundtrip_odbc", paging:=False)
        Finally
            db.Disconnect()
        End Try
    End Sub

    ''' <summary>A value holding a single quote, such as a name like O'Brien, is stored and read back as given.</summary>
    <OdbcFact>
    Public Sub Insert_ValueWithQuote()
        Dim builder As New Common.DbConnectionStringBuilder With {.ConnectionString = StartMariaDb("solneza_tests")}
        UseSettings()
        Dim db As New OdbcManager(False)
        db.Connect($"Driver={Driver};Server=127.0.0.1;Port={builder("Port")};Database={builder("Database")};User=solneza;Password=solneza")
        Try
            db.ExecuteNonQuery("DROP TABLE IF EXISTS provider_quote_odbc")
            db.ExecuteNonQuery("CREATE TABLE provider_quote_odbc (Id INT NOT NULL PRIMARY KEY, Name VARCHAR(50) NOT NULL)")
            Dim rows As New DataTable
            rows.Columns.Add("Id", GetType(Integer))
            rows.Columns.Add("Name", GetType(String))
            Assert.Equal(1, db.Insert("provider_quote_odbc", rows.Rows.Add(1, "O'Brien")))
            Assert.Equal("O'Brien", CStr(db.TableSelect(New TableList("provider_quote_odbc"), New WhereList("Name", "O'Brien")).Rows(0)("Name")))
            db.ExecuteNonQuery("DROP TABLE provider_quote_odbc")
        Finally
            db.Disconnect()
        End Try
    End Sub

    ''' <summary>Skipped, saying why, where MariaDB or its ODBC driver is not installed.</summary>
    Public Class OdbcFactAttribute
        Inherits FactAttribute

        Public Sub New()
            If Not TestDatabase.MariaDbInstalled OrElse Not IO.File.Exists(Driver) OrElse Not IO.File.Exists("/usr/lib/x86_64-linux-gnu/libodbc.so.2") Then
                Skip = "MariaDB or its ODBC driver is not installed (apt-get install mariadb-server odbc-mariadb libodbc2)."
            End If
        End Sub
    End Class

End Class
