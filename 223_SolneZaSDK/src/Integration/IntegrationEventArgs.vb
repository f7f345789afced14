Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects

Namespace Integration

    ''' <summary>
    ''' Event arguments for events triggered by internal components.
    ''' </summary>
    Public Class IntegrationEventArgs
        Inherits EventArgs

        Private _object As ObjectBase
        Private _arguments() As Object
        Private _dbConnection As IDatabaseProvider
        Private _command As String = String.Empty

        ''' <summary>
        ''' Creates a new event arguments class.
        ''' </summary>
        ''' <param name="connection">The database connection.</param>
        ''' <param name="arg">Command arguments.</param>
        Public Sub New(connection As IDatabaseProvider, ParamArray arg() As Object)
            _dbConnection = connection
            _arguments = arg
        End Sub

        ''' <summary>
        ''' Creates a new event arguments class.
        ''' </summary>
        ''' <param name="arg">Command arguments. It is expected that the first argument is the database connection.</param>
        Public Sub New(ParamArray arg() As Object)
            ' When the first argument is a database connection it is used as the connection and
            ' the remaining arguments are stored. Otherwise the arguments are stored as given.
            If arg IsNot Nothing AndAlso arg.Length > 0 AndAlso TypeOf arg(0) Is IDatabaseProvider Then
                _dbConnection = DirectCast(arg(0), IDatabaseProvider)
                Dim rest(arg.Length - 2) As Object
                Array.Copy(arg, 1, rest, 0, rest.Length)
                _arguments = rest
            Else
                _arguments = arg
            End If
        End Sub

        ''' <summary>
        ''' Creates a new event arguments class.
        ''' </summary>
        Public Sub New()
            ' Array.Resize on Nothing creates an empty array, so Arguments is not Nothing after
            ' this constructor.
            Array.Resize(Me._arguments, 0)
        End Sub

        ''' <summary>
        ''' Gets the data.
        ''' </summary>
        ''' <returns>The data.</returns>
        Public ReadOnly Property Arguments() As Object()
            Get
                Return _arguments
            End Get
        End Property

        ''' <summary>
        ''' Gets or sets the name of the command.
        ''' </summary>
        ''' <value>The name of the command.</value>
        ''' <returns>The name of the command.</returns>
        Property Command As String
            Get
                Return _command
            End Get
            Set(value As String)
                _command = value
            End Set
        End Property

        ''' <summary>
        ''' Gets the database connection.
        ''' </summary>
        ''' <returns>The data.</returns>
        Public Property Connection() As IDatabaseProvider
            Get
                ' The connection is created on first read and kept for later reads.
                If _dbConnection Is Nothing Then
                    _dbConnection = SDK.Database.DatabaseManager.CreateDatabaseManager(True)
                End If

                Return _dbConnection
            End Get
            Set(value As IDatabaseProvider)
                _dbConnection = value
            End Set
        End Property

    End Class

End Namespace
