' Holds per-game settings for plugin downloads from the Spiget service, one row per game_id in
' avail_game_spigetconfig, without the application data field. The plugins path is stored without
' leading slashes. An empty server falls back to the built-in default on both read and write. The
' extract flag and the allowed extensions are fixed values, not stored ones.
Namespace Objects

#Region "Game Spiget Config"
    Public Class GameSpigetConfig
        Inherits SolneZa.SDK.Objects.ObjectBase

        Public Sub New()
            MyBase.New()

            MyBase.UseApplicationDataField = False
            MyBase.TableName = "avail_game_spigetconfig"
            MyBase.KeyColumns = "game_id".Split(",")

            ' default values
            SetValue("game_id", 0)

            ' default sort
            MyBase.DefaultSortColumn = "game_id"

            RowStatus = SolneZa.SDK.Objects.RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Loads the settings row for one game and throws the game not-found message when no row
        ''' exists.
        ''' </summary>
        Public Sub New(gameId As Integer)
            Me.New()
            SetValue("game_id", gameId)
            ValidateKeys()

            ' find the object by its keys
            If Me.Find Then Return
            Throw New Exception(Resources.Objects.Game.Message_NotFoundFormat(gameId))
        End Sub

        Public Property GameId() As Integer
            Get
                Return MyBase.GetIntegerValue("game_id")
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then Throw New ArgumentNullException("GameId")
                MyBase.SetValue("game_id", value)
            End Set
        End Property

        Public Property Enabled() As Boolean
            Get
                ' Only a stored 1 reads as enabled.
                Return MyBase.GetIntegerValue("enabled").Equals(1)
            End Get
            Set(ByVal value As Boolean)
                MyBase.SetValue("enabled", IIf(value, 1, 0))
            End Set
        End Property

        Public Property PluginsPath() As String
            Get
                Return MyBase.GetStringValue("plugins_path")
            End Get
            Set(ByVal value As String)
                If String.IsNullOrEmpty(value) Then
                    value = String.Empty
                End If

                ' Only leading slashes and backslashes are stripped, so "/plugins" becomes
                ' "plugins" and "\/mods/x" becomes "mods/x"; inner separators are kept.
                value = value.TrimStart("\", "/")
                MyBase.SetValue("plugins_path", value)
            End Set
        End Property

        Public Property Server() As String
            Get
                Dim serverName As String = MyBase.GetStringValue("server")
                ' An empty stored value reads as the default server, so this getter never returns
                ' an empty string.
                If String.IsNullOrEmpty(serverName) Then Return "api.spiget.org/v2"
                Return serverName
            End Get
            Set(ByVal value As String)
                If String.IsNullOrEmpty(value) Then
                    value = "api.spiget.org/v2"
                End If

                MyBase.SetValue("server", value)
            End Set
        End Property

        Public ReadOnly Property ExtractCompressed() As Boolean
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property AllowedExtensions() As String()
            Get
                ' Each call builds a new nine-entry array. Compound names such as ".tar.gz" are
                ' listed apart from ".tar".
                Return ".tar;.tar.gz;.tar.bz2;.tar.xz;.txz;.zip;.rar;.7z;.jar".Split(";")
            End Get
        End Property

    End Class
#End Region
End Namespace
