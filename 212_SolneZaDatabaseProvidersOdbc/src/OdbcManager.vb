' Manages a database reached through ODBC on top of the shared DatabaseManager base. The public
' Connect opens an OdbcConnection from a connection string and remembers the string. The
' parameterless Connect then reuses it. When UseMasterWebService is set, the connection is
' configured but left unopened. TestConnection checks a string with a throwaway connection.
' Dispose closes and releases the held connection unless the instance is a thread connection.
Imports System.Data
Imports SolneZa.SDK.Database
Imports System.IO
Imports System.Data.Odbc
Imports SolneZa.Interfaces.Database

Public Class OdbcManager
    Inherits DatabaseManager
    ''' <summary>
    ''' Holds the last string passed to the public Connect. The parameterless Connect reconnects
    ''' with it whenever it is non-empty.
    ''' </summary>
    Private mConnectionString As String = Nothing
    Private mVirtualRowsFound As UInt64
    Private mDisposed As Boolean

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Chains to the parameterless constructor so base initialisation runs before AutoDisconnect is
    ''' assigned.
    ''' </summary>
    Public Sub New(AutoDisconnect As Boolean)
        Me.New()
        Me.AutoDisconnect = AutoDisconnect
    End Sub

    Public Overrides ReadOnly Property DatabaseEngineName As String
        Get
            Return "ODBC / Multiple"
        End Get
    End Property

    Public Overrides ReadOnly Property DatabaseEngineId As String
        Get
            Return "odbc"
        End Get
    End Property

    Public Overrides ReadOnly Property Tables As DataTable
        Get
            Throw New NotImplementedException()
        End Get
    End Property

    Public Overrides ReadOnly Property VirtualRowsFound As ULong
        Get
            Throw New NotImplementedException()
        End Get
    End Property

    Public Overrides ReadOnly Property InsertIgnorePrefix As String
        Get
            Return "INSERT IGNORE INTO"
        End Get
    End Property

    Public Overrides ReadOnly Property SupportsInsertIgnore As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property IsSecure As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Reconnect path: once a connection string has been stored, it is reused through the public
    ''' overload.
    ''' </summary>
    Protected Overrides Sub Connect()
        If String.IsNullOrEmpty(mConnectionString) = False Then
            Me.Connect(mConnectionString)
        Else
            Connection = ConnectToDatabase()
        End If
    End Sub

    Public Overrides Sub Connect(connectionString As String)
        ' The connection is replaced before the string is stored. If opening throws, the
        ' previously remembered string stays in place.
        Connection = ConnectToDatabase(connectionString)

        mConnectionString = connectionString
    End Sub

    ''' <summary>
    ''' Returns an open connection, or an unopened one when UseMasterWebService is true. An
    ''' exception from Open propagates to the caller after the Finally block runs.
    ''' </summary>
    Private Function ConnectToDatabase(connectionString As String) As OdbcConnection
        Dim conn As New OdbcConnection

        Try
            conn.ConnectionString = connectionString

            If UseMasterWebService = False Then
                conn.Open()
            End If

            Return conn
        Finally
            ' Disposes the connection only in direct mode and only when it did not reach the Open
            ' state, for example after Open threw. A successfully opened connection passes through
            ' untouched.
            If conn IsNot Nothing AndAlso UseMasterWebService = False AndAlso conn.State <> ConnectionState.Open Then
                conn.Dispose()
                conn = Nothing
            End If
        End Try
    End Function

    Private Function ConnectToDatabase() As OdbcConnection
        Throw New NotImplementedException()
    End Function

    Public Overrides Sub DumpDatabase(dumpStats As Boolean, stream As Stream)
        Throw New NotImplementedException()
    End Sub

    Protected Overrides Function GetColumnDataType(dataType As ColumnDataType, length As Integer) As String
        Throw New NotImplementedException()
    End Function

    Protected Overrides Function GetColumnDefaultValue(dataType As ColumnDataType, defaultValue As Object) As String
        Throw New NotImplementedException()
    End Function

    Public Overrides Sub ImportDatabaseIfEmpty()
        Throw New NotImplementedException()
    End Sub

    ''' <summary>
    ''' Only the value is escaped; the caller supplies the surrounding quotes.
    ''' </summary>
    Public Overrides Function PrepareSqlValue(SqlValue As String) As String
        ' Backslashes and single quotes are doubled, for example a\b becomes a\\b and a'b becomes a''b.
        Return SqlValue.Replace("\", "\\").Replace("'", "''")
    End Function

    Public Overrides ReadOnly Property SupportsRemoteConnection As Boolean
        Get
            Throw New NotImplementedException()
        End Get
    End Property

    ''' <summary>
    ''' Returns True when the string can be opened. A failure surfaces as the exception from Open or
    ''' from the ConnectionString setter, not as False.
    ''' </summary>
    Public Overrides Function TestConnection(connectionString As String) As Boolean
        Dim conn As New OdbcConnection

        Try
            conn.ConnectionString = connectionString
            conn.Open()

            conn.Close()
            conn.Dispose()
            ' Clearing the reference here makes the Finally block skip its cleanup on the success
            ' path.
            conn = Nothing

            Return True
        Finally
            ' Reached with a live reference only when an exception interrupted the Try block, so
            ' the partly opened connection is still released.
            If conn IsNot Nothing Then
                If conn.State <> ConnectionState.Closed Then
                    conn.Close()
                End If
                conn.Dispose()
                conn = Nothing
            End If
        End Try
    End Function

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Thread connections are never torn down here. The mDisposed flag turns any later call
        ' into a no-op.
        If IsThreadConnection = False AndAlso mDisposed = False Then
            ' When called with disposing False, the managed connection is left alone, but the
            ' instance is still marked disposed.
            If disposing AndAlso Connection IsNot Nothing Then
                If Connection.State <> ConnectionState.Closed Then ' Make sure the connection is closed
                    Connection.Close()
                End If

                ' Dispose of the database connection
                Connection.Dispose()

                ' Get rid of all references to it
                Connection = Nothing
            End If
            mDisposed = True
        End If
    End Sub

    Public Overrides Sub ExecuteScriptFile(file As String)
        Throw New NotImplementedException()
    End Sub
End Class
