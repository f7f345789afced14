' Maps a game's Steam settings onto a row of the GameSteamConfigs table, keyed by either a game or
' a service, through the ObjectBase value store. Every property reads and writes one named column.
' Flags are stored as 1/0 integers, and two passwords are kept encrypted. Lookups run in a fixed
' order: the constructors set one id, call ValidateKeys, then Find, and throw if no row matches.
' GetRandomBackground and GetDynamicSteamGameType derive values from the stored settings, the
' second by passing SteamGameType through the service's script utility.
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web.References
Namespace Objects
''' <summary>
''' Represents a game's Steam configuration.
''' </summary>
''' <inheritdocs />
Public Class GameSteamConfig
    Inherits SolneZa.SDK.Objects.ObjectBase
    ''' <summary>Name of this object's table in the game export data set.</summary>
    Public Const DataTableName As String = "GameSteamConfigs"

    Public Const GlobalSteamAccountKey As String = "SolneZa.Steam.User"
    ''' <summary>Account an export carries instead of the game's own: steamcmd's anonymous login.</summary>
    Public Const STEAM_DEFAULT_ACCOUNT As String = "anonymous"

    Public Const GlobalSteamPasswordKey As String = "SolneZa.Steam.Password"

    Public Const GlobalSteamApiKey As String = "SolneZa.Steam.Api"

    ''' <summary>
    ''' Produces a blank row whose table name resolves to "GameSteamConfigs", the same as
    ''' DataTableName. The only key column is GameId. Both ids start at 0, so ValidateKeys rejects
    ''' this object until exactly one of them is given a positive value.
    ''' </summary>
    Public Sub New()
        UseApplicationDataField = False
        TableName = $"{NameOf(GameSteamConfig)}s"
        KeyColumns = {NameOf(GameId)}
        SetValue(NameOf(GameId), 0)
        SetValue(NameOf(ServiceId), 0)
        DefaultSortColumn = NameOf(GameId)

        RowStatus = RowStatus.[New]
    End Sub

    ''' <summary>
    ''' Loads the configuration for one game while ServiceId stays 0. A gameId of 0 or less fails
    ''' ValidateKeys with ArgumentOutOfRangeException before any lookup is tried.
    ''' </summary>
    Public Sub New(gameId As Integer)
        Me.New()

        SetValue(NameOf(GameId), gameId)

        ValidateKeys()

        If Not Find() Then
            Throw New Exception(Resources.Objects.Game.Message_NotFoundFormat(gameId))
        End If
    End Sub

    ''' <summary>
    ''' Loads the configuration by service while GameId keeps its default 0. A Nothing service
    ''' raises NullReferenceException when ServiceId is read.
    ''' </summary>
    Public Sub New(service As Service)
        Me.New()

        SetValue(NameOf(ServiceId), service.ServiceId)

        ValidateKeys()

        If Not Find() Then
            ' The error reuses the game not-found message format, filled with the service id.
            Throw New Exception(Resources.Objects.Game.Message_NotFoundFormat(ServiceId))
        End If
    End Sub


    ''' <summary>
    ''' Gets or sets the parent game for this configuration.
    ''' </summary>
    Public Property GameId As Integer
        Get
            Return GetIntegerValue(NameOf(GameId))
        End Get
        Set(value As Integer)
            If IsNothing(value) Then Throw New ArgumentNullException(NameOf(value))
            SetValue(NameOf(GameId), value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the parent service for this configuration.
    ''' </summary>
    Public Property ServiceId As Integer
        Get
            Return GetIntegerValue(NameOf(ServiceId))
        End Get
        Set(value As Integer)
            If IsNothing(value) Then Throw New ArgumentNullException(NameOf(value))
            SetValue(NameOf(ServiceId), value)
        End Set
    End Property

    ''' <summary>
    ''' EnableSteamUpdateTool and EnableSteamCmd share the EnableSteamUpdateTool column: 1 selects
    ''' the update tool, 2 selects steamcmd and 0 selects neither, so at most one of the two reads
    ''' True.
    ''' </summary>
    Public Property EnableSteamUpdateTool As Boolean
        Get
            Return GetIntegerValue(NameOf(EnableSteamUpdateTool), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(EnableSteamUpdateTool), IIf(value, 1, 0))
        End Set
    End Property

    Public Property EnableSteamCmd As Boolean
        Get
            ' For example, a stored 2 makes EnableSteamUpdateTool read False and this property
            ' read True.
            Return GetIntegerValue(NameOf(EnableSteamUpdateTool), 0).Equals(2)
        End Get
        Set(value As Boolean)
            ' Writing False stores 0, which also switches off the update tool. Writing True
            ' overwrites a stored 1.
            SetValue(NameOf(EnableSteamUpdateTool), IIf(value, 2, 0))
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the game's Steam game type.
    ''' </summary>
    Public Property SteamGameType As String
        Get
            ' The value is trimmed only on read, so surrounding spaces stay in the column.
            Return GetStringValue(NameOf(SteamGameType)).Trim()
        End Get
        Set(value As String)
            If IsNothing(value) Then Throw New ArgumentNullException(NameOf(SteamGameType))
            SetValue(NameOf(SteamGameType), value)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Steam Game Id.
    ''' </summary>
    Public Property SteamStoreGameId As Integer
        Get
            Return GetIntegerValue(NameOf(SteamStoreGameId))
        End Get
        Set(value As Integer)
            SetValue(NameOf(SteamStoreGameId), value)
        End Set
    End Property

    Public Property Validate As Boolean
        Get
            Return GetIntegerValue(NameOf(Validate), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(Validate), IIf(value, 1, 0))
        End Set
    End Property

    Public Property ExtraCommandLineOptions As String
        Get
            Return GetStringValue(NameOf(ExtraCommandLineOptions))
        End Get
        Set(value As String)
            If (value Is Nothing) Then value = String.Empty
            SetValue(NameOf(ExtraCommandLineOptions), value)
        End Set
    End Property
    ''' <summary>
    ''' Alias of SteamAcount that reads and writes the same column.
    ''' </summary>
    Public Property SteamAccount As String
        Get
            Return SteamAcount
        End Get
        Set(value As String)
            SteamAcount = value
        End Set
    End Property
    Public Property SteamAcount As String
        Get
            Return GetStringValue(NameOf(SteamAcount))
        End Get
        Set(value As String)
            If (value Is Nothing) Then value = String.Empty
            SetValue(NameOf(SteamAcount), value)
        End Set
    End Property


    Public Property WorkshopAcount As String
        Get
            Return GetStringValue(NameOf(WorkshopAcount))
        End Get
        Set(value As String)
            If (value Is Nothing) Then value = String.Empty
            SetValue(NameOf(WorkshopAcount), value)
        End Set
    End Property

    Public Property WorkshopEnabled As Boolean
        Get
            Return GetIntegerValue(NameOf(WorkshopEnabled), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(WorkshopEnabled), IIf(value, 1, 0))
        End Set
    End Property

    Public Property DeleteSteamAppsOnFirstWorkshopError As Boolean
        Get
            ' The fallback is 1, so a row without a value reads True, unlike the other flags,
            ' which default to False.
            Return GetIntegerValue(NameOf(DeleteSteamAppsOnFirstWorkshopError), 1).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(DeleteSteamAppsOnFirstWorkshopError), IIf(value, 1, 0))
        End Set
    End Property

    Public Property WorkshopCollectionsEnabled As Boolean
        Get
            Return GetIntegerValue(NameOf(WorkshopCollectionsEnabled), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(WorkshopCollectionsEnabled), IIf(value, 1, 0))
        End Set
    End Property

    Public Property WorkshopInstalledIcon As Boolean
        Get
            Return GetIntegerValue(NameOf(WorkshopInstalledIcon), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(WorkshopInstalledIcon), IIf(value, 1, 0))
        End Set
    End Property

    Public Property WorkshopUpdatableIcon As Boolean
        Get
            Return GetIntegerValue(NameOf(WorkshopUpdatableIcon), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(WorkshopUpdatableIcon), IIf(value, 1, 0))
        End Set
    End Property

    Public Property WorkshopStopService As Boolean
        Get
            Return GetIntegerValue(NameOf(WorkshopStopService), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(WorkshopStopService), IIf(value, 1, 0))
        End Set
    End Property

    Public Property WorkshopSkipDownload As Boolean
        Get
            Return GetIntegerValue(NameOf(WorkshopSkipDownload), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(WorkshopSkipDownload), IIf(value, 1, 0))
        End Set
    End Property

    Public Property WorkshopFileIdFormat As String
        Get
            Dim result As String
            Dim val = GetStringValue(NameOf(WorkshopFileIdFormat))

            ' A null or empty column falls back to "info.filedesc". Because the setter stores an
            ' empty string for Nothing, clearing the value brings the default back on the next
            ' read.
            If String.IsNullOrEmpty(val) Then
                result = "info.filedesc"
            Else
                result = val
            End If

            Return result
        End Get
        Set(value As String)
            If (value Is Nothing) Then value = String.Empty
            SetValue(NameOf(WorkshopFileIdFormat), value)
        End Set
    End Property

    Public Property WorkshopFileIdSeparator As String
        Get
            Dim result As String
            Dim val = GetStringValue(NameOf(WorkshopFileIdSeparator))

            ' Same fallback scheme, with "|" as the default separator.
            If String.IsNullOrEmpty(val) Then
                result = "|"
            Else
                result = val
            End If

            Return result
        End Get
        Set(value As String)
            If (value Is Nothing) Then value = String.Empty
            SetValue(NameOf(WorkshopFileIdSeparator), value)
        End Set
    End Property

    Public Property SteamDownloadRetries As Integer
        Get
            ' A row without a value yields 10 retries.
            Return GetIntegerValue(NameOf(SteamDownloadRetries), 10)
        End Get
        Set(value As Integer)
            SetValue(NameOf(SteamDownloadRetries), value)
        End Set
    End Property

    Public Property StoreBackgrounds As String()
        Get
            ' Splits on "|" and trims each part, so a stored "a | b" reads back as {"a","b"}. An
            ' empty column reads as a one-element array holding an empty string.
            Return Array.ConvertAll(GetStringValue(NameOf(StoreBackgrounds)).Split("|"c), Function(s) s.Trim())
        End Get
        Set(value As String())
            If (value Is Nothing) Then value = {}
            ' Joins with " | "; the trim on read makes the spaces drop out again, so arrays
            ' round-trip.
            SetValue(NameOf(StoreBackgrounds), String.Join(" | ", value))
        End Set
    End Property

    Public Property UseStoreBackgrounds As Boolean
        Get
            Return GetIntegerValue(NameOf(UseStoreBackgrounds), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(UseStoreBackgrounds), IIf(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' Returns an empty string when store backgrounds are switched off. With an empty column the
    ''' only element is empty, so the result is also an empty string.
    ''' </summary>
    Public Function GetRandomBackground() As String
        Dim backgrounds = StoreBackgrounds

        If Not UseStoreBackgrounds Or backgrounds.Length = 0 Then
            Return String.Empty
        End If

        Dim rand As Random = New Random()

        ' Random.Next excludes its upper bound, so the index always falls between 0 and Length-1.
        Return backgrounds(rand.Next(0, backgrounds.Length))
    End Function

    ''' <summary>
    ''' Stored encrypted through the SDK's 128-bit string helpers. An empty value is stored and
    ''' returned as an empty string without encryption.
    ''' </summary>
    Public Property SteamPassword As String
        Get
            Dim val = GetStringValue(NameOf(SteamPassword))
            If String.IsNullOrEmpty(val) Then
                Return String.Empty
            End If
            Try
                Return SolneZa.SDK.Security.Encryption.DecryptString128Bit(val)
            Catch
                Return String.Empty
            End Try
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) Then
                SetValue(NameOf(SteamPassword), String.Empty)
            Else
                SetValue(NameOf(SteamPassword), SolneZa.SDK.Security.Encryption.EncryptString128Bit(value))
            End If
        End Set
    End Property


    ''' <summary>
    ''' Uses the same encryption and empty-value rules as SteamPassword.
    ''' </summary>
    Public Property WorkshopPassword As String
        Get
            Dim val = GetStringValue(NameOf(WorkshopPassword))
            If String.IsNullOrEmpty(val) Then
                Return String.Empty
            End If
            Try
                Return SolneZa.SDK.Security.Encryption.DecryptString128Bit(val)
            Catch
                Return String.Empty
            End Try
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) Then
                SetValue(NameOf(WorkshopPassword), String.Empty)
            Else
                SetValue(NameOf(WorkshopPassword), SolneZa.SDK.Security.Encryption.EncryptString128Bit(value))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets whether or not to execute after creation.
    ''' </summary>
    Public Property ExecuteAfterCreate As Boolean
        Get
            Return GetIntegerValue(NameOf(ExecuteAfterCreate), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(ExecuteAfterCreate), IIf(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets whether or not to run as the service user.
    ''' </summary>
    Public Property RunAsServiceUser As Boolean
        Get
            Return GetIntegerValue(NameOf(RunAsServiceUser), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(RunAsServiceUser), IIf(value, 1, 0))
        End Set
    End Property

    Public Property AllowUnlistedSearch As Boolean
        Get
            Return GetIntegerValue(NameOf(AllowUnlistedSearch), 0).Equals(1)
        End Get
        Set(value As Boolean)
            SetValue(NameOf(AllowUnlistedSearch), IIf(value, 1, 0))
        End Set
    End Property


    ''' <summary>
    ''' Exactly one id must be positive and the other exactly 0. GameId 5 with ServiceId 0 passes,
    ''' and GameId 0 with ServiceId 3 passes. Both 0, both positive, or a negative partner id all
    ''' throw ArgumentOutOfRangeException.
    ''' </summary>
    Protected Overrides Sub ValidateKeys()
        If GameId > 0 Then
            If ServiceId <> 0 Then Throw New ArgumentOutOfRangeException(NameOf(ServiceId))
        Else
            If ServiceId > 0 Then
                If GameId <> 0 Then Throw New ArgumentOutOfRangeException(NameOf(ServiceId))
            Else
                Throw New ArgumentOutOfRangeException(NameOf(ServiceId))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gets the dynamic name for Steam game type
    ''' </summary>
    ''' <param name="game">The game.</param>
    ''' <param name="service">The service.</param>
    ''' <returns>The dynamic name, if defined, else the static name.</returns>
    Public Function GetDynamicSteamGameType(game As Game, service As Service) As String
        ' If either argument is missing, the stored static type is returned unchanged.
        If game Is Nothing Or service Is Nothing Then Return SteamGameType
        ' Passes the game's custom variables, the service's variables and the stored type to the
        ' script utility, then converts the result with CStr.
        Return CStr(service.GetScriptUtility().ProcessDynamicValues(game.CustomVariables, service.Variables, SteamGameType, True))
    End Function
End Class
End Namespace
