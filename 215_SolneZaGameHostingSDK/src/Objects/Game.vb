' Maps one row of GameHosting_Games to a game definition and ties it to the settings objects and
' lists stored in other tables under the same GameId. Child settings load lazily on first read,
' and for each area a GameTemplates entry can send that read to another game's GameId instead;
' GetTemplate resolves and caches these entries. Export walks the properties by reflection,
' gathers their DataTables into one DataSet and returns it as XML, and Import writes such XML back
' table by table, or passes the older GameSettings format to ImportV1Game, which rebuilds the game
' through the objects themselves. Delete removes the child areas one by one before the base class
' removes the game row, while the overridden hooks check keys, services that use the game, and
' default file-system permissions.
Imports Newtonsoft.Json
Imports System.Web.UI.WebControls
Imports System.IO
Imports SolneZa.GameHosting.SDK.Objects.Extensions


Namespace Objects
    Public Class Game
        Inherits SolneZa.SDK.Objects.ObjectBase

        ''' <summary>
        ''' CustomFields key holding the identifier a game had in the older GameSettings format.
        ''' ImportV1Game fills it from the GameId node, and V1GameId reads it back, giving an empty
        ''' string when the key is absent.
        ''' </summary>
        Public Const V1IdCustomField = "__TCA:V1_GAME_ID"
        ''' <summary>
        ''' Key into the per-request PageLoadVariables hashtable under which GetSelectedGame caches
        ''' the Game built from the GameId query string, so later calls in the same request reuse
        ''' that instance instead of loading it again.
        ''' </summary>
        Private Const PageLoadVarGame As String = "SelectedGame"
        ''' <summary>
        ''' Key under which GetSelectedGameCustomVariable caches the CustomVariable built from the
        ''' GameId and VariableId query strings for the rest of the request.
        ''' </summary>
        Private Const PageLoadVarGameCustomVariable As String = "SelectedGameCustomVariable"
        ''' <summary>
        ''' Prefix for app_data entries. Import removes "{prefix}.DCAllowGameEdit" and
        ''' "{prefix}.DCAllowGameExport" from the imported game row unless the DcSettings or
        ''' DcGameExport import flag is set.
        ''' </summary>
        Private Const PermissionKeyName As String = ModuleInfo.ModuleId

        ''' <summary>
        ''' GameTemplates rows for this game, loaded once by GetTemplate and loaded again only after
        ''' a lookup throws and the cache is cleared. Each *Template property reads its answer from
        ''' this list.
        ''' </summary>
        Private _gameTemplate As SolneZa.SDK.Objects.ObjectList
        ''' <summary>
        ''' Lazy caches for the child settings and lists below. Nothing means not loaded yet; the
        ''' property getter fills the field once, from the template game's rows when that area has a
        ''' template. Delete overwrites several of these fields with the objects it deletes, so
        ''' after Delete they refer to removed records.
        ''' </summary>
        Private _paths As GamePaths
        Private _generalConfig As GameGeneralConfig
        Private _ports As GamePorts
        Private _commandLines As GameCmdLines
        Private _configFiles As SolneZa.SDK.Objects.ObjectList
        Private _modConfigFiles As SolneZa.SDK.Objects.ObjectList
        Private _customVariables As SolneZa.SDK.Objects.ObjectList
        Private _scripts As SolneZa.SDK.Objects.ObjectList
        Private _modScripts As SolneZa.SDK.Objects.ObjectList
        Private _updateScripts As SolneZa.SDK.Objects.ObjectList
        Private _mods As SolneZa.SDK.Objects.ObjectList
        Private _mapPacks As SolneZa.SDK.Objects.ObjectList
        Private _updates As SolneZa.SDK.Objects.ObjectList
        Private _keys As SolneZa.SDK.Objects.ObjectList
        Private _links As SolneZa.SDK.Objects.ObjectList
        Private _modLinks As SolneZa.SDK.Objects.ObjectList
        Private _punkbuster As GamePunkbusterConfig
        Private _steam As GameSteamConfig
        Private _bukGet As GameBukGetConfig
        Private _identity As GameIdentity
        Private _queryMonitoring As GameQueryMonitoring
        Private _mailTemplates As GameMailTemplates
        ''' <summary>
        ''' Permission array read from AppData, this game's or the template game's, on first access
        ''' and then held for the life of this instance.
        ''' </summary>
        Private _fileSystemPermissions As SolneZa.SDK.VirtualFileSystem.VirtualDirectorySecurity()
        Private _gametrackerDotCom As GameTrackerConfig
        Private _textConsole As GameTextConsole
        Private _webConsole As GameWebConsole
        Private _fastDownload As GameFastDownload

        ''' <summary>
        ''' Prepares an unsaved game. GameId -1 makes ValidateKeys fail until a real key is assigned
        ''' or generated, and RowStatus New lets PreSave add the default file-system permissions on
        ''' the first save. Lists built from this object sort by Name unless told otherwise.
        ''' </summary>
        Public Sub New()
            Me.TableName = "GameHosting_Games"
            Me.KeyColumns = {"GameId"}
            Me.SetValue("GameId", -1)
            Me.DefaultSortColumn = "Name"
            Me.RowStatus = SolneZa.SDK.Objects.RowStatus.[New]
            Me.ExcludeReplaceProperties = String.Empty.Split(vbNullChar)
        End Sub

        ''' <summary>
        ''' Loads an existing game by id. ValidateKeys rejects ids of zero or less before any
        ''' lookup, and a failed Find throws with the not-found message, so an instance returned
        ''' from this constructor has been found.
        ''' </summary>
        Public Sub New(ByVal gameId As Integer)
            Me.New()
            Me.SetValue("GameId", gameId)
            ValidateKeys()
            If Not Me.Find Then
                Throw New System.Exception(Resources.Objects.Game.Message_NotFoundFormat(gameId))
            End If
        End Sub

#Region "Column Properties"
        Public Property GameId() As Integer
            Get
                Return Me.GetIntegerValue("GameId")
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("GameId")
                Else
                    Me.SetValue("GameId", value)
                End If
            End Set
        End Property

        Public Property IsVoiceServer() As Boolean
            Get
                ' Booleans in this class are stored as integer 1 or 0. The getter treats only 1 as
                ' True and uses 0 when the column has no value, so any other stored number reads
                ' as False.
                Return Me.GetIntegerValue("IsVoiceServer", 0).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                Me.SetValue("IsVoiceServer", IIf(value, 1, 0))
            End Set
        End Property

        Public Property OperatingSystem() As SolneZa.SDK.Objects.OperatingSystem
            Get
                ' Parses the stored integer, 1 when absent, into the enum through its numeric
                ' text. Enum.Parse accepts a number that names no member, so an unknown stored
                ' value comes back as that number cast to the enum rather than failing.
                Return [Enum].Parse(GetType(SolneZa.SDK.Objects.OperatingSystem), Me.GetIntegerValue("OperatingSystem", 1).ToString())
            End Get
            Set(ByVal value As SolneZa.SDK.Objects.OperatingSystem)
                ' Assigning the enum to an Integer stores its numeric value in the column instead
                ' of its name; the getter above expects that numeric form.
                Dim testValue As Integer = value
                Me.SetValue("OperatingSystem", testValue)
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me.GetStringValue("Name")
            End Get
            Set(ByVal value As String)
                ' Rejects both Nothing and empty text, unlike ShortName. ImportV1Game assigns
                ' String.Empty when its Name node is missing, and this setter then throws before
                ' anything is saved.
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException("Name")
                Else
                    Me.SetValue("Name", value)
                End If
            End Set
        End Property

        Public Property ServiceNameFromQuery As Boolean
            Get
                ' Unlike most flags here, a missing value counts as 1, so this reads True until a
                ' 0 is stored. EnableCommunityImages below uses the same default.
                Return Me.GetIntegerValue("ServiceNameFromQuery", 1).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                Me.SetValue("ServiceNameFromQuery", IIf(value, 1, 0))
            End Set
        End Property

        Public Property ExcludeFromLoadBalancing() As Boolean
            Get
                ' Compares with = rather than Equals; the result is the same, True only for a
                ' stored 1 and False when the column is empty.
                Return Me.GetIntegerValue("ExcludeFromLoadBalancing", 0) = 1
            End Get
            Set(ByVal value As Boolean)
                Me.SetValue("ExcludeFromLoadBalancing", IIf(value, 1, 0))
            End Set
        End Property

        Public ReadOnly Property NameWithOperatingSystem() As String
            Get
                ' Text shown as SearchDisplay. Example: Name "Alpha" on Windows gives "Alpha
                ' (Windows)".
                Return Name & " (" & OperatingSystem.ToString() & ")"
            End Get
        End Property

        Public Property ShortName() As String
            Get
                Return Me.GetStringValue("ShortName")
            End Get
            Set(ByVal value As String)
                ' Only Nothing is rejected; an empty short name is allowed, and
                ' ShortNameWithOperatingSystem and Export then fall back to other text.
                If IsNothing(value) Then
                    Throw New ArgumentNullException("ShortName")
                Else
                    Me.SetValue("ShortName", value)
                End If
            End Set
        End Property

        Public ReadOnly Property ShortNameWithOperatingSystem() As String
            Get
                ' IIf evaluates both branches, so Name is read even when ShortName is set.
                ' Example: ShortName "" and Name "Alpha" on Linux give "Alpha (Linux)"; ShortName
                ' "A" gives "A (Linux)".
                Return IIf(String.IsNullOrEmpty(ShortName), Name, ShortName) & " (" & OperatingSystem.ToString() & ")"
            End Get
        End Property

        Public Property QueryProtocol() As String
            Get
                ' Protocol name text. ImportV1Game fills it from GetQueryProtocolString and
                ' derives PrivateRuleName and PrivateRuleValue from it through
                ' GetQueryPrivateRuleValues.
                Return Me.GetStringValue("QueryProtocol")
            End Get
            Set(ByVal value As String)
                Me.SetValue("QueryProtocol", value)
            End Set
        End Property

        Public Property EnableCommunityImages() As Boolean
            Get
                Return Me.GetIntegerValue("EnableCommunityImages", 1) = 1
            End Get
            Set(ByVal value As Boolean)
                Me.SetValue("EnableCommunityImages", IIf(value, 1, 0))
            End Set
        End Property

        Public Property RConProtocol() As RCONGameType
            Get
                ' Cast directly from the stored integer, 0 when absent, so a stored number with no
                ' RCONGameType member is kept as that number.
                Return CType(Me.GetIntegerValue("RConProtocol", 0), RCONGameType)
            End Get
            Set(ByVal value As RCONGameType)
                Dim testValue As Integer = value
                Me.SetValue("RConProtocol", testValue)
            End Set
        End Property

        Public Property RConCommands() As String()
            Get
                ' The array is kept as JSON text in one column. An empty or missing value reads as
                ' an empty array, and assigning Nothing stores an empty string, so Nothing comes
                ' back as an empty array, not Nothing. Example: {"status","kick"} is stored as
                ' ["status","kick"].
                Dim serialized As String = Me.GetStringValue("RConCommands")
                If String.IsNullOrEmpty(serialized) Then Return {}
                Return JsonConvert.DeserializeObject(serialized, GetType(String()))
            End Get
            Set(value As String())
                If value Is Nothing Then
                    Me.SetValue("RConCommands", String.Empty)
                Else
                    Me.SetValue("RConCommands", JsonConvert.SerializeObject(value))
                End If
            End Set
        End Property

        Public Property PrivateRuleName() As String
            Get
                Return Me.GetStringValue("PrivateRuleName")
            End Get
            Set(ByVal value As String)
                Me.SetValue("PrivateRuleName", value)
            End Set
        End Property

        Public Property PrivateRuleValue() As String
            Get
                Return Me.GetStringValue("PrivateRuleValue")
            End Get
            Set(ByVal value As String)
                Me.SetValue("PrivateRuleValue", value)
            End Set
        End Property

        Public Property ExcludeRules() As String()
            Get
                ' Kept as one comma-joined string and split on read; empty reads as an empty
                ' array. An item that itself contains a comma comes back as two items: {"a,b","c"}
                ' is stored as "a,b,c" and read as three. String.Join throws ArgumentNullException
                ' when Nothing is assigned.
                Dim excludeRulesValue As String = MyBase.GetStringValue("ExcludeRules")
                If String.IsNullOrEmpty(excludeRulesValue) Then
                    Return {}
                Else
                    Return excludeRulesValue.Split(",")
                End If
            End Get
            Set(value As String())
                MyBase.SetValue("ExcludeRules", String.Join(",", value))
            End Set
        End Property

        Public Property HostNameRule() As String
            Get
                Return Me.GetStringValue("HostNameRule")
            End Get
            Set(ByVal value As String)
                Me.SetValue("HostNameRule", value)
            End Set
        End Property

        Public Property MapRule() As String
            Get
                Return Me.GetStringValue("MapRule")
            End Get
            Set(ByVal value As String)
                Me.SetValue("MapRule", value)
            End Set
        End Property

        Public Property SlotsRule() As String
            Get
                Return Me.GetStringValue("SlotsRule")
            End Get
            Set(ByVal value As String)
                Me.SetValue("SlotsRule", value)
            End Set
        End Property

        Public Property ShowInCreateList As Boolean
            Get
                Return Me.GetIntegerValue("ShowInCreateList", 0).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                Me.SetValue("ShowInCreateList", IIf(value, 1, 0))
            End Set
        End Property

        Public Property IsTemplate As Boolean
            Get
                Return Me.GetIntegerValue("IsTemplate", 0).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                Me.SetValue("IsTemplate", IIf(value, 1, 0))
            End Set
        End Property

        Public Property MinSlots As Integer
            Get
                Return Me.GetIntegerValue("MinSlots", 0)
            End Get
            Set(ByVal value As Integer)
                ' Negative counts throw ArgumentOutOfRangeException. MinSlots, MaxSlots and
                ' DefaultSlots each check only their own value, not their order relative to each
                ' other.
                If value < 0 Then
                    Throw New ArgumentOutOfRangeException("MinSlots")
                Else
                    Me.SetValue("MinSlots", value)
                End If
            End Set
        End Property

        Public Property MaxSlots As Integer
            Get
                Return Me.GetIntegerValue("MaxSlots", 0)
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then
                    Throw New ArgumentOutOfRangeException("MaxSlots")
                Else
                    Me.SetValue("MaxSlots", value)
                End If
            End Set
        End Property

        Public Property DefaultSlots As Integer
            Get
                Return Me.GetIntegerValue("DefaultSlots", 0)
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then
                    Throw New ArgumentOutOfRangeException("DefaultSlots")
                Else
                    Me.SetValue("DefaultSlots", value)
                End If
            End Set
        End Property

        Public ReadOnly Property PathsTemplate() As Integer
            Get
                ' Each *Template property returns the GameId of the game whose settings this game
                ' borrows for one area, or 0 when GetTemplate finds no entry for the key. The
                ' child getters below treat any value above 0 as a redirect to that game's rows.
                Return GetTemplate("Paths")
            End Get
        End Property

        Public ReadOnly Property GeneralTemplate() As Integer
            Get
                Return GetTemplate("GeneralConfig")
            End Get
        End Property

        Public ReadOnly Property PortsTemplate() As Integer
            Get
                Return GetTemplate("Ports")
            End Get
        End Property

        Public ReadOnly Property CommandLinesTemplate() As Integer
            Get
                Return GetTemplate("CommandLines")
            End Get
        End Property

        Public ReadOnly Property SteamTemplate() As Integer
            Get
                Return GetTemplate("Steam")
            End Get
        End Property

        Public ReadOnly Property BukGetTemplate() As Integer
            Get
                Return GetTemplate("BukGet")
            End Get
        End Property

        Public ReadOnly Property PunkbusterTemplate() As Integer
            Get
                Return GetTemplate("Punkbuster")
            End Get
        End Property

        Public ReadOnly Property QueryMonitoringTemplate() As Integer
            Get
                Return GetTemplate("QueryMonitoring")
            End Get
        End Property

        Public ReadOnly Property FileSystemPermissionsTemplate() As Integer
            Get
                Return GetTemplate("FileSystemPermissions")
            End Get
        End Property

        Public ReadOnly Property MailTemplatesTemplate() As Integer
            Get
                Return GetTemplate("MailTemplates")
            End Get
        End Property

        Public ReadOnly Property FeaturePermissionsTemplate() As Integer
            Get
                Return GetTemplate("FeaturePermissions")
            End Get
        End Property

        Public ReadOnly Property FileManagerTemplate() As Integer
            Get
                Return GetTemplate("FileManager")
            End Get
        End Property

        Public ReadOnly Property IdentityTemplate() As Integer
            Get
                Return GetTemplate("Identity")
            End Get
        End Property

        Public ReadOnly Property TextConsoleTemplate() As Integer
            Get
                Return GetTemplate("TextConsole")
            End Get
        End Property

        Public ReadOnly Property WebConsoleTemplate() As Integer
            Get
                Return GetTemplate("WebConsole")
            End Get
        End Property

        Public ReadOnly Property FastDownloadTemplate() As Integer
            Get
                Return GetTemplate("FastDownload")
            End Get
        End Property

        Public ReadOnly Property CustomVariablesTemplate() As Integer
            Get
                Return GetTemplate("CustomVariables")
            End Get
        End Property

        Public ReadOnly Property ConfigFilesTemplate() As Integer
            Get
                Return GetTemplate("ConfigFiles")
            End Get
        End Property

        Public ReadOnly Property ScriptsTemplate() As Integer
            Get
                Return GetTemplate("Scripts")
            End Get
        End Property

        Public ReadOnly Property ModsTemplate() As Integer
            Get
                Return GetTemplate("Mods")
            End Get
        End Property

        Public ReadOnly Property MapPacksTemplate() As Integer
            Get
                Return GetTemplate("MapPacks")
            End Get
        End Property

        Public ReadOnly Property UpdatesTemplate() As Integer
            Get
                Return GetTemplate("Updates")
            End Get
        End Property

        Public ReadOnly Property KeysTemplate() As Integer
            Get
                Return GetTemplate("Keys")
            End Get
        End Property

        Public ReadOnly Property LinksTemplate() As Integer
            Get
                Return GetTemplate("Links")
            End Get
        End Property

        Public ReadOnly Property GameTrackerDotComTemplate() As Integer
            Get
                Return GetTemplate("GameTrackerDotCom")
            End Get
        End Property

        Public ReadOnly Property Paths() As GamePaths
            Get
                If IsNothing(_paths) Then
                    ' First read builds the child for the template game when PathsTemplate is
                    ' above 0, else for this GameId, then Find loads it and the result stays in
                    ' _paths. Example: GameId 40 with PathsTemplate 12 loads game 12's paths, and
                    ' the returned object carries GameId 12. The OperatingSystem passed in is this
                    ' game's, not the template's. Find's result is not checked, so a missing row
                    ' still yields an object rather than Nothing.
                    _paths = New GamePaths(OperatingSystem)
                    _paths.GameId = IIf(PathsTemplate > 0, PathsTemplate, GameId)
                    _paths.Find()
                End If
                Return _paths
            End Get
        End Property

        Public ReadOnly Property GeneralConfig() As GameGeneralConfig
            Get
                If IsNothing(_generalConfig) Then
                    ' Same lazy pattern as Paths; the constructor takes no OperatingSystem here,
                    ' unlike Paths and Punkbuster.
                    _generalConfig = New GameGeneralConfig
                    _generalConfig.GameId = IIf(GeneralTemplate > 0, GeneralTemplate, GameId)
                    _generalConfig.Find()
                End If
                Return _generalConfig
            End Get
        End Property

        Public ReadOnly Property Ports() As GamePorts
            Get
                If IsNothing(_ports) Then
                    _ports = New GamePorts
                    _ports.GameId = IIf(PortsTemplate > 0, PortsTemplate, GameId)
                    _ports.Find()
                End If
                Return _ports
            End Get
        End Property

        Public ReadOnly Property CommandLines() As GameCmdLines
            Get
                If IsNothing(_commandLines) Then
                    _commandLines = New GameCmdLines
                    _commandLines.GameId = IIf(CommandLinesTemplate > 0, CommandLinesTemplate, GameId)
                    _commandLines.Find()
                End If
                Return _commandLines
            End Get
        End Property

        Public ReadOnly Property Punkbuster() As GamePunkbusterConfig
            Get
                If IsNothing(_punkbuster) Then
                    ' Punkbuster, like Paths, is built with this game's OperatingSystem even when
                    ' its row comes from a template game.
                    _punkbuster = New GamePunkbusterConfig(OperatingSystem)
                    _punkbuster.GameId = IIf(PunkbusterTemplate > 0, PunkbusterTemplate, GameId)
                    _punkbuster.Find()
                End If
                Return _punkbuster
            End Get
        End Property

        Public ReadOnly Property QueryMonitoring() As GameQueryMonitoring
            Get
                If IsNothing(_queryMonitoring) Then
                    _queryMonitoring = New GameQueryMonitoring()
                    _queryMonitoring.GameId = IIf(QueryMonitoringTemplate > 0, QueryMonitoringTemplate, GameId)
                    _queryMonitoring.Find()
                End If
                Return _queryMonitoring
            End Get
        End Property

        Public ReadOnly Property MailTemplates() As GameMailTemplates
            Get
                If IsNothing(_mailTemplates) Then
                    _mailTemplates = New GameMailTemplates()
                    _mailTemplates.GameId = IIf(MailTemplatesTemplate > 0, MailTemplatesTemplate, GameId)
                    _mailTemplates.Find()
                End If
                Return _mailTemplates
            End Get
        End Property

        Public ReadOnly Property Steam() As GameSteamConfig
            Get
                If IsNothing(_steam) Then
                    _steam = New GameSteamConfig()
                    _steam.GameId = IIf(SteamTemplate > 0, SteamTemplate, GameId)
                    _steam.Find()
                End If
                Return _steam
            End Get
        End Property

        Public ReadOnly Property BukGet() As GameBukGetConfig
            Get
                If IsNothing(_bukGet) Then
                    _bukGet = New GameBukGetConfig
                    _bukGet.GameId = IIf(BukGetTemplate > 0, BukGetTemplate, GameId)
                    _bukGet.Find()
                End If
                Return _bukGet
            End Get
        End Property

        Public ReadOnly Property GameTrackerDotCom() As GameTrackerConfig
            Get
                If IsNothing(_gametrackerDotCom) Then
                    _gametrackerDotCom = New GameTrackerConfig
                    _gametrackerDotCom.GameId = IIf(GameTrackerDotComTemplate > 0, GameTrackerDotComTemplate, GameId)
                    _gametrackerDotCom.Find()
                End If
                Return _gametrackerDotCom
            End Get
        End Property

        Public ReadOnly Property Identity() As GameIdentity
            Get
                If IsNothing(_identity) Then
                    _identity = New GameIdentity
                    _identity.GameId = IIf(IdentityTemplate > 0, IdentityTemplate, GameId)
                    _identity.Find()
                End If
                Return _identity
            End Get
        End Property

        Public ReadOnly Property TextConsole() As GameTextConsole
            Get
                If IsNothing(_textConsole) Then
                    _textConsole = New GameTextConsole
                    _textConsole.GameId = IIf(TextConsoleTemplate > 0, TextConsoleTemplate, GameId)
                    _textConsole.Find()
                End If
                Return _textConsole
            End Get
        End Property

        Public ReadOnly Property WebConsole() As GameWebConsole
            Get
                If IsNothing(_webConsole) Then
                    _webConsole = New GameWebConsole
                    _webConsole.GameId = IIf(WebConsoleTemplate > 0, WebConsoleTemplate, GameId)
                    _webConsole.Find()
                End If
                Return _webConsole
            End Get
        End Property

        Public ReadOnly Property FastDownload() As GameFastDownload
            Get
                If IsNothing(_fastDownload) Then
                    _fastDownload = New GameFastDownload
                    _fastDownload.GameId = IIf(FastDownloadTemplate > 0, FastDownloadTemplate, GameId)
                    _fastDownload.Find()
                End If
                Return _fastDownload
            End Get
        End Property

        Public ReadOnly Property ConfigFiles() As SolneZa.SDK.Objects.ObjectList
            Get
                If IsNothing(_configFiles) Then
                    ' Loaded for the template game when ConfigFilesTemplate is above 0; each file
                    ' then gets this game's OperatingSystem, replacing the value loaded with it,
                    ' so path handling follows this game. Without a template the files are left as
                    ' loaded.
                    _configFiles = GameConfigFile.GetStandardConfigFiles(IIf(ConfigFilesTemplate > 0, ConfigFilesTemplate, GameId))
                    If ConfigFilesTemplate > 0 Then
                        For Each gc As GameConfigFile In _configFiles
                            gc.OperatingSystem = OperatingSystem
                        Next
                    End If
                End If
                Return _configFiles
            End Get
        End Property

        Public ReadOnly Property ModConfigFiles() As SolneZa.SDK.Objects.ObjectList
            Get
                If IsNothing(_modConfigFiles) Then
                    ' Mod config files follow ModsTemplate rather than a key of their own, so they
                    ' come from the same game as Mods, ModScripts and ModLinks.
                    _modConfigFiles = GameConfigFile.GetAllModConfigFiles(IIf(ModsTemplate > 0, ModsTemplate, GameId))
                    If ModsTemplate > 0 Then
                        For Each gc As GameConfigFile In _modConfigFiles
                            gc.OperatingSystem = OperatingSystem
                        Next
                    End If
                End If
                Return _modConfigFiles
            End Get
        End Property

        Public ReadOnly Property AllConfigFiles() As SolneZa.SDK.Objects.ObjectList
            Get
                ' Builds a new list on every read, standard files first, then mod files. Adding to
                ' or removing from it does not change ConfigFiles or ModConfigFiles, though the
                ' items are the same instances those lists hold.
                Dim obj As New SolneZa.SDK.Objects.ObjectList()

                ' Std Config Files
                For Each v As GameConfigFile In ConfigFiles
                    obj.Add(v)
                Next

                ' Mod Config Files
                For Each v As GameConfigFile In ModConfigFiles
                    obj.Add(v)
                Next

                Return obj
            End Get
        End Property

        Public ReadOnly Property CustomVariables() As SolneZa.SDK.Objects.ObjectList
            Get
                If IsNothing(_customVariables) Then
                    ' Variables are keyed by this class's full type name and the GameId as text,
                    ' or the template's id. ImportV1Game saves variables with the same Source and
                    ' SourceId, which is how they appear here.
                    _customVariables = SolneZa.SDK.Objects.CustomVariable.GetCustomVariables(Me.GetType().ToString(), IIf(CustomVariablesTemplate > 0, CustomVariablesTemplate, GameId).ToString())
                End If
                Return _customVariables
            End Get
        End Property

        Public ReadOnly Property Scripts() As SolneZa.SDK.Objects.ObjectList
            Get
                If IsNothing(_scripts) Then
                    ' Standard scripts follow ScriptsTemplate, while ModScripts follows
                    ' ModsTemplate and UpdateScripts follows UpdatesTemplate, so the three script
                    ' lists may come from different games.
                    _scripts = GameScript.GetStandardScripts(IIf(ScriptsTemplate > 0, ScriptsTemplate, GameId))
                End If
                Return _scripts
            End Get
        End Property

        Public ReadOnly Property ModScripts() As SolneZa.SDK.Objects.ObjectList
            Get
                If IsNothing(_modScripts) Then
                    _modScripts = GameScript.GetAllModScripts(IIf(ModsTemplate > 0, ModsTemplate, GameId))
                End If
                Return _modScripts
            End Get
        End Property

        Public ReadOnly Property AllScripts() As SolneZa.SDK.Objects.ObjectList
            Get
                ' Like AllConfigFiles, a fresh list per read; Export skips this property by name
                ' so its rows are not gathered a second time alongside Scripts and ModScripts.
                Dim obj As New SolneZa.SDK.Objects.ObjectList()

                ' Std Scripts
                For Each v As GameScript In Scripts
                    obj.Add(v)
                Next

                ' Mod Scripts
                For Each v As GameScript In ModScripts
                    obj.Add(v)
                Next

                Return obj
            End Get
        End Property

        Public ReadOnly Property Mods() As SolneZa.SDK.Objects.ObjectList
            Get
                If IsNothing(_mods) Then
                    _mods = GameMod.GetMods(IIf(ModsTemplate > 0, ModsTemplate, GameId))
                End If
                Return _mods
            End Get
        End Property

        Public ReadOnly Property MapPacks() As SolneZa.SDK.Objects.ObjectList
            Get
                If IsNothing(_mapPacks) Then
                    _mapPacks = GameMapPack.GetMapPacks(IIf(MapPacksTemplate > 0, MapPacksTemplate, GameId))
                End If
                Return _mapPacks
            End Get
        End Property

        Public ReadOnly Property Updates() As SolneZa.SDK.Objects.ObjectList
            Get
                If IsNothing(_updates) Then
                    ' Updates are read through UpdatesTemplate; ImportV1Game reads this property
                    ' right after saving updates to decide whether to grant the Updates
                    ' permission.
                    _updates = GameUpdate.GetUpdates(IIf(UpdatesTemplate > 0, UpdatesTemplate, GameId))
                End If
                Return _updates
            End Get
        End Property

        Public ReadOnly Property UpdateScripts() As SolneZa.SDK.Objects.ObjectList
            Get
                If IsNothing(_updateScripts) Then
                    _updateScripts = GameScript.GetAllUpdateScripts(IIf(UpdatesTemplate > 0, UpdatesTemplate, GameId))
                End If
                Return _updateScripts
            End Get
        End Property

        Public ReadOnly Property Keys() As SolneZa.SDK.Objects.ObjectList
            Get
                If IsNothing(_keys) Then
                    _keys = GameKey.GetKeys(IIf(KeysTemplate > 0, KeysTemplate, GameId))
                End If
                Return _keys
            End Get
        End Property

        Public ReadOnly Property ModLinks() As SolneZa.SDK.Objects.ObjectList
            Get
                If IsNothing(_modLinks) Then
                    _modLinks = GameLink.GetAllModLinks(IIf(ModsTemplate > 0, ModsTemplate, GameId))
                End If
                Return _modLinks
            End Get
        End Property

        Public ReadOnly Property Links() As SolneZa.SDK.Objects.ObjectList
            Get
                If IsNothing(_links) Then
                    _links = GameLink.GetLinks(IIf(LinksTemplate > 0, LinksTemplate, GameId))
                End If
                Return _links
            End Get
        End Property

        Public Function GetModLinks(ByVal modIds() As Integer) As SolneZa.SDK.Objects.ObjectList
            ' Not cached, and keyed by LinksTemplate, whereas the ModLinks property uses
            ' ModsTemplate; both fall back to this GameId when no template is set.
            Return GameLink.GetModLinks(IIf(LinksTemplate > 0, LinksTemplate, GameId), modIds)
        End Function

        Public ReadOnly Property FileSystemPermissions() As SolneZa.SDK.VirtualFileSystem.VirtualDirectorySecurity()
            Get
                If _fileSystemPermissions Is Nothing Then
                    ' With no template the array comes from this game's AppData, which PreSave and
                    ' SetFileSystemPermissions fill. Otherwise the template game is loaded through
                    ' the id constructor, which throws if that game no longer exists.
                    If FileSystemPermissionsTemplate.Equals(0) Then
                        _fileSystemPermissions = AppData.GetObject("FileSystemPermissions")
                    Else
                        _fileSystemPermissions = New SolneZa.GameHosting.SDK.Objects.Game(FileSystemPermissionsTemplate).AppData.GetObject("FileSystemPermissions")
                    End If

                End If
                Return _fileSystemPermissions
            End Get
        End Property

#Region "JSON Configuration Options"
        Public Property CreateSymlink() As Boolean
            Get
                ' These flags live in CustomFields rather than table columns. An absent key reads
                ' as False, and CBool converts whatever value is stored, so stored text that is
                ' not a boolean or a number throws InvalidCastException on read.
                If CustomFields("createsymlink") Is Nothing Then Return False
                Return CBool(CustomFields("createsymlink"))
            End Get
            Set(ByVal value As Boolean)
                CustomFields("createsymlink") = value
            End Set
        End Property
#End Region

#Region "Important"
        Public Property DCAllowGameExport() As Boolean
            Get
                If CustomFields("DCAllowGameExport") Is Nothing Then Return False
                Return CBool(CustomFields("DCAllowGameExport"))
            End Get
            Set(ByVal value As Boolean)
                CustomFields("DCAllowGameExport") = value
            End Set
        End Property

        Public Property DCAllowGameEdit() As Boolean
            Get
                If CustomFields("DCAllowGameEdit") Is Nothing Then Return False
                Return CBool(CustomFields("DCAllowGameEdit"))
            End Get
            Set(ByVal value As Boolean)
                CustomFields("DCAllowGameEdit") = value
            End Set
        End Property

        Public Property DCSync() As Boolean
            Get
                If CustomFields("DCSync") Is Nothing Then Return False
                Return CBool(CustomFields("DCSync"))
            End Get
            Set(ByVal value As Boolean)
                CustomFields("DCSync") = value
            End Set
        End Property

        Public Property DCIncludeSteamAccount() As Boolean
            Get
                If CustomFields("DCIncludeSteamAccount") Is Nothing Then Return False
                Return CBool(CustomFields("DCIncludeSteamAccount"))
            End Get
            Set(ByVal value As Boolean)
                CustomFields("DCIncludeSteamAccount") = value
            End Set
        End Property

        Public Property DCSyncRoles() As String()
            Get
                ' Kept as comma-joined text; an absent key reads as an empty array. Assigning an
                ' empty array stores "", which is present rather than absent, so it reads back as
                ' one empty role, {""}. Assigning Nothing makes String.Join throw.
                If CustomFields("DCSyncRoles") Is Nothing Then Return {}
                Return CStr(CustomFields("DCSyncRoles")).Split(",")
            End Get
            Set(ByVal value As String())
                CustomFields("DCSyncRoles") = String.Join(",", value)
            End Set
        End Property

        Public Property DCGameId() As Integer
            Get
                ' An absent key reads as -1, the same value the constructor gives GameId for an
                ' unsaved game.
                If CustomFields("DCGameId") Is Nothing Then Return -1
                Return CInt(CustomFields("DCGameId"))
            End Get
            Set(ByVal value As Integer)
                CustomFields("DCGameId") = value
            End Set
        End Property

        Public Property FileServerGameId() As String
            Get
                If CustomFields("FileServerGameId") Is Nothing Then Return String.Empty
                Return CStr(CustomFields("FileServerGameId"))
            End Get
            Set(ByVal value As String)
                CustomFields("FileServerGameId") = value
            End Set
        End Property

        Public Property V1GameId() As String
            Get
                ' Reads the key named by V1IdCustomField; ImportV1Game sets it from the old
                ' format's GameId node when present.
                If CustomFields(V1IdCustomField) Is Nothing Then Return String.Empty
                Return CStr(CustomFields(V1IdCustomField))
            End Get
            Set(ByVal value As String)
                CustomFields(V1IdCustomField) = value
            End Set
        End Property

#End Region

#Region "Non-important"
        Public Property CustomHomeView() As String
            Get
                Return Me.GetStringValue("CustomHomeView")
            End Get
            Set(ByVal value As String)
                ' Nothing is turned into an empty string before storing, so this setter never
                ' writes a null; the three properties below do the same.
                If value Is Nothing Then value = String.Empty
                Me.SetValue("CustomHomeView", value)
            End Set
        End Property

        Public Property CustomStatusView() As String
            Get
                Return Me.GetStringValue("CustomStatusView")
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = String.Empty
                Me.SetValue("CustomStatusView", value)
            End Set
        End Property

        Public Property BackgroundImage() As String
            Get
                Return Me.GetStringValue("BackgroundImage")
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = String.Empty
                Me.SetValue("BackgroundImage", value)
            End Set
        End Property

        Public Property JoinUrl() As String
            Get
                Return Me.GetStringValue("JoinUrl")
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = String.Empty
                Me.SetValue("JoinUrl", value)
            End Set
        End Property
#End Region

#End Region
#Region "Misc Properties"
        Public Overrides ReadOnly Property SearchDisplay() As String
            Get
                Return Me.NameWithOperatingSystem()
            End Get
        End Property

        Public Overrides ReadOnly Property SearchGroup() As String
            Get
                Return "Dedicated Servers"
            End Get
        End Property

        Public Overrides ReadOnly Property SearchUrl() As String
            Get
                ' Example: GameId 7 gives "Service/Add?GameId=7". Inside a web request the text is
                ' passed to VirtualPathUtility.ToAbsolute; outside one, with HttpContext.Current
                ' Nothing, the relative text is returned as built.
                Dim url As String = String.Format("Service/Add?GameId={0}", GameId)
                If (System.Web.HttpContext.Current IsNot Nothing) Then
                    url = System.Web.VirtualPathUtility.ToAbsolute(url)
                End If
                Return url
            End Get
        End Property
#End Region

#Region "Public Methods"
        Public Function Export() As String
            ' Shorthand that keeps the Steam account and credentials in the export.
            Return Export(True)
        End Function

        Public Function Export(ByVal includeSteamAccount As Boolean) As String
            ' Gathers this game's row and its children's rows into one DataSet and returns
            ' DataSet.GetXml; Import reads this shape back and matches tables by name. The DataSet
            ' is disposed on leaving the Using block, after the XML text has been produced.
            Using dataSet As New System.Data.DataSet()
                ' Game
                Dim fileId As String = SolneZa.SDK.Misc.FileSystem.RemoveInvalidFileSystemCharacters(ShortName)
                ' The DataSet name becomes the XML root element. Example: a ShortName that is
                ' empty once invalid file-system characters are removed gives the root name
                ' "GameInstall".
                If String.IsNullOrEmpty(fileId) Then fileId = "GameInstall"
                dataSet.DataSetName = fileId
                ' A DataTable can belong to only one DataSet, and adding one that already has a
                ' DataSet throws ArgumentException, so each table is first removed from the
                ' DataSet it belongs to. The same step comes before each Tables.Add below.
                If ObjectData.DataSet IsNot Nothing Then
                    ObjectData.DataSet.Tables.Remove(ObjectData)
                End If
                dataSet.Tables.Add(ObjectData)

                ' Reflection visits each public property of the runtime type. Reading an
                ' ObjectBase property runs its lazy load, so Export loads each child area, from
                ' its template game where one is set; those rows carry the template's GameId,
                ' which Import overwrites with the target id.
                For Each p As System.Reflection.PropertyInfo In Me.GetType().GetProperties()
                    If GetType(SolneZa.SDK.Objects.ObjectBase).IsAssignableFrom(p.PropertyType) Then
                        Dim ob As SolneZa.SDK.Objects.ObjectBase = p.GetValue(Me)

                        ' Game Child record
                        If ob.ObjectData.DataSet IsNot Nothing Then
                            ob.ObjectData.DataSet.Tables.Remove(ob.ObjectData)
                        End If
                        ' The app_data column is dropped when the object does not use the
                        ' application data field, so Import receives no app_data for that table.
                        If Not ob.UseApplicationDataField And ob.ObjectData.Columns.Contains("app_data") Then
                            ob.ObjectData.Columns.Remove("app_data")
                        End If
                        ' Check to see if this is Steam then clear out the account if the setting is disabled
                        If p.Name = "Steam" AndAlso ob.ObjectData.Rows.Count > 0 AndAlso Not includeSteamAccount Then
                            ob.ObjectData.Rows(0)("SteamAcount") = GameSteamConfig.STEAM_DEFAULT_ACCOUNT
                            ob.ObjectData.Rows(0)("SteamUsername") = String.Empty
                            ob.ObjectData.Rows(0)("SteamPassword") = String.Empty
                            ob.ObjectData.Rows(0)("SteamGuardCode") = String.Empty
                        End If
                        ' GameCmdLines and GameBukGetConfig map one FileOptions row, so a second
                        ' object of a table already added holds that same row and is left out.
                        If Not dataSet.Tables.Contains(ob.ObjectData.TableName) Then dataSet.Tables.Add(ob.ObjectData)
                    ElseIf GetType(SolneZa.SDK.Objects.ObjectList).IsAssignableFrom(p.PropertyType) AndAlso p.Name <> "AllScripts" Then
                        Dim list As SolneZa.SDK.Objects.ObjectList = CType(p.GetValue(Me), SolneZa.SDK.Objects.ObjectList)
                        If list.Count > 0 Then
                            Dim ob As SolneZa.SDK.Objects.ObjectBase = list(0)

                            ' Game Child Object Lists
                            If ob.ObjectData.DataSet IsNot Nothing Then
                                ob.ObjectData.DataSet.Tables.Remove(ob.ObjectData)
                            End If
                            If Not ob.UseApplicationDataField And ob.ObjectData.Columns.Contains("app_data") Then
                                ob.ObjectData.Columns.Remove("app_data")
                            End If
                            If dataSet.Tables.Contains(ob.ObjectData.TableName) Then
                                For Each dataRow As DataRow In ob.ObjectData.Rows
                                    ' When an earlier property already added a table of this name,
                                    ' ImportRow copies each row into it, values and row state
                                    ' included, instead of adding a second table with the same
                                    ' name.
                                    dataSet.Tables(ob.ObjectData.TableName).ImportRow(dataRow)
                                Next
                            Else
                                dataSet.Tables.Add(ob.ObjectData)
                            End If
                        End If
                    End If
                Next

                ' Clean up the fields
                If dataSet.Tables.Contains("TC_Variables_Config") AndAlso dataSet.Tables("TC_Variables_Config").Columns.Contains("OperatingSystem") Then
                    dataSet.Tables("TC_Variables_Config").Columns.Remove("OperatingSystem")
                End If

                ' Grab the Feature Permissions of the templated
                Dim permissions As SolneZa.SDK.Objects.ObjectList = GamePermission.GetGamePermissions(IIf(FeaturePermissionsTemplate = 0, GameId, FeaturePermissionsTemplate))
                If permissions.Count > 0 Then
                    ' Add the game to the data set
                    Dim p As GamePermission = permissions(0)
                    If p.ObjectData.DataSet IsNot Nothing Then
                        p.ObjectData.DataSet.Tables.Remove(p.ObjectData)
                    End If
                    If Not p.UseApplicationDataField And p.ObjectData.Columns.Contains("app_data") Then
                        p.ObjectData.Columns.Remove("app_data")
                    End If
                    dataSet.Tables.Add(p.ObjectData)
                End If

                ' Get Current Variables
                Dim variables As SolneZa.SDK.Objects.ObjectList = GameVariableConfig.GetGameVariableConfigs(IIf(CustomVariablesTemplate > 0, CustomVariablesTemplate, GameId))
                If variables.Count > 0 Then
                    ' Add the game to the data set
                    Dim v As GameVariableConfig = variables(0)
                    If v.ObjectData.DataSet IsNot Nothing Then
                        v.ObjectData.DataSet.Tables.Remove(v.ObjectData)
                    End If
                    If Not v.UseApplicationDataField And v.ObjectData.Columns.Contains("app_data") Then
                        v.ObjectData.Columns.Remove("app_data")
                    End If
                    dataSet.Tables.Add(v.ObjectData)
                End If

                ' Get Current Service Variables
                variables = GameVariableConfig.GetGameVariableConfigs(GetType(Service).ToString(), String.Format("Service_{0}", IIf(CustomVariablesTemplate > 0, CustomVariablesTemplate, GameId)))
                If variables.Count > 0 Then
                    Dim serviceDt As DataTable = Nothing
                    If dataSet.Tables.Contains("SDK_AppData") Then serviceDt = dataSet.Tables("SDK_AppData")
                    Dim v As GameVariableConfig = variables(0)
                    If v.ObjectData.DataSet IsNot Nothing Then
                        v.ObjectData.DataSet.Tables.Remove(v.ObjectData)
                    End If
                    If Not v.UseApplicationDataField And v.ObjectData.Columns.Contains("app_data") Then
                        v.ObjectData.Columns.Remove("app_data")
                    End If

                    If serviceDt Is Nothing Then
                        dataSet.Tables.Add(v.ObjectData)
                    Else
                        For Each dataRow As DataRow In v.ObjectData.Rows
                            serviceDt.Rows.Add(dataRow.ItemArray)
                        Next
                    End If

                End If

                ' Get Config Files
                For Each c As GameConfigFile In AllConfigFiles
                    ' Only files with the config editor enabled have a DynamicForm. It is keyed by
                    ' the file's type name, SourceId "{GameId}_{FileId}" and FileId, e.g. "40_3"
                    ' and 3, the same keys ImportV1Game uses when it creates forms.
                    If c.EnableConfigEditor Then
                        Dim form As New SolneZa.SDK.Objects.DynamicForm()
                        form.Source = c.GetType().ToString()
                        form.SourceId = String.Format("{0}_{1}", c.GameId, c.FileId)
                        form.DynamicFormId = c.FileId
                        If form.Find Then
                            If form.ObjectData.DataSet IsNot Nothing Then
                                form.ObjectData.DataSet.Tables.Remove(form.ObjectData)
                            End If
                            If Not form.UseApplicationDataField And form.ObjectData.Columns.Contains("app_data") Then
                                form.ObjectData.Columns.Remove("app_data")
                            End If

                            If dataSet.Tables.Contains(form.ObjectData.TableName) Then
                                ' Rows.Find with three values needs the table's primary key to be
                                ' three columns in this order, or it throws; the check keeps a
                                ' form already present from being added twice. form.RowId serves
                                ' as the row index within the form's own table.
                                If dataSet.Tables(form.ObjectData.TableName).Rows.Find(New Object() {form.Source, form.SourceId, form.DynamicFormId}) Is Nothing Then
                                    dataSet.Tables(form.ObjectData.TableName).Rows.Add(form.ObjectData.Rows(form.RowId).ItemArray)
                                End If
                            Else
                                dataSet.Tables.Add(form.ObjectData)
                            End If
                        End If

                        ' Get Config Editor form items of the template
                        Dim formItems As SolneZa.SDK.Objects.ObjectList = SolneZa.SDK.Objects.DynamicFormItem.GetDynamicFormItems(form.Source, form.SourceId, form.DynamicFormId)
                        If formItems.Count > 0 Then
                            Dim formItem As SolneZa.SDK.Objects.DynamicFormItem = formItems(0)
                            If formItem.ObjectData.DataSet IsNot Nothing Then
                                formItem.ObjectData.DataSet.Tables.Remove(formItem.ObjectData)
                            End If
                            If Not formItem.UseApplicationDataField And formItem.ObjectData.Columns.Contains("app_data") Then
                                formItem.ObjectData.Columns.Remove("app_data")
                            End If
                            If dataSet.Tables.Contains(formItem.ObjectData.TableName) Then
                                For Each formItem In formItems
                                    dataSet.Tables(formItem.ObjectData.TableName).Rows.Add(formItem.ObjectData.Rows(formItem.RowId).ItemArray)
                                Next
                            Else
                                dataSet.Tables.Add(formItem.ObjectData)
                            End If
                        End If
                    End If
                Next

                ' GetXml writes data without a schema, so Import's ReadXml infers the tables and
                ' columns from the text; that is why Import's sections add columns missing from
                ' older exports and convert values with CInt and CStr.
                Return dataSet.GetXml()
            End Using
        End Function

        ''' <summary>
        ''' Rebuilds a game from the older GameSettings XML by creating and saving each settings
        ''' object in turn rather than copying table rows. The game is saved first because each
        ''' child record needs its generated GameId. From then on any exception deletes the new game
        ''' through Delete, which removes the child areas it handles, and is rethrown.
        ''' </summary>
        Private Shared Function ImportV1Game(ByVal dbman As SolneZa.Interfaces.Database.IDatabaseProvider, ByVal gameXml As String, ByVal options As GameImportOptions) As Integer
            Dim doc As New System.Xml.XmlDocument
            ' A Nothing XmlResolver stops the document from fetching external resources while it
            ' loads. The root and DataRow nodes are not checked: a missing GameSettings element
            ' leaves root Nothing and the next line throws NullReferenceException before anything
            ' is saved.
            doc.XmlResolver = Nothing
            doc.LoadXml(gameXml)
            Dim root As System.Xml.XmlNode = doc.SelectSingleNode("/GameSettings")
            Dim dataRowNode As System.Xml.XmlNode = root.SelectSingleNode("DataRow")
            ' Each section node may be absent, and its block further down is then skipped; DataRow
            ' holds the single-valued settings read one by one below.
            Dim serverConfigFilesNode As System.Xml.XmlNode = root.SelectSingleNode("ServerConfigFiles")
            Dim customVariablesNode As System.Xml.XmlNode = root.SelectSingleNode("CustomVariables")
            Dim updatesNode As System.Xml.XmlNode = root.SelectSingleNode("Updates")
            Dim mapPacksNode As System.Xml.XmlNode = root.SelectSingleNode("MapPacks")
            Dim modLinksNode As System.Xml.XmlNode = root.SelectSingleNode("ModLinks")
            Dim modsNode As System.Xml.XmlNode = root.SelectSingleNode("Mods")
            Dim modScriptsNode As System.Xml.XmlNode = root.SelectSingleNode("ModScripts")
            Dim updateScriptsNode As System.Xml.XmlNode = root.SelectSingleNode("UpdateScripts")

            Dim gameNode As System.Xml.XmlNode
            Dim defaultInstall As String

            Dim newObjectCreated As Boolean = False
            Dim game As New Game()
            Try
                ' Create the game
                game.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows

                ' The old id is kept only as the V1GameId custom field; the new game receives its
                ' own key from GenerateKey before the save.
                gameNode = dataRowNode.SelectSingleNode("GameId")
                If (gameNode IsNot Nothing) Then
                    game.V1GameId = gameNode.InnerText
                End If

                gameNode = dataRowNode.SelectSingleNode("Name")
                If (gameNode IsNot Nothing) Then
                    game.Name = gameNode.InnerText
                Else
                    game.Name = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("NamePlain")
                If (gameNode IsNot Nothing) Then
                    game.ShortName = gameNode.InnerText
                Else
                    game.ShortName = String.Empty
                End If

                ' Any IsOSSpecific text other than exactly "Windows", including an empty node,
                ' selects Linux; only an absent node keeps Windows. Later Paths, Punkbuster,
                ' config files, updates and mods all take this value, so it must be settled before
                ' them.
                gameNode = dataRowNode.SelectSingleNode("IsOSSpecific")
                If gameNode IsNot Nothing Then
                    game.OperatingSystem = IIf(gameNode.InnerText.Equals("Windows"), SolneZa.SDK.Objects.OperatingSystem.Windows, SolneZa.SDK.Objects.OperatingSystem.Linux)
                Else
                    ' V1 Games are all by default Windows
                    game.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows
                End If

                gameNode = dataRowNode.SelectSingleNode("IsVoice")
                If (gameNode IsNot Nothing) Then
                    ' CBool accepts "True", "False" and numeric text but throws
                    ' InvalidCastException on empty or other text. Before the save below such a
                    ' failure simply propagates; after it, the Catch at the end deletes the partly
                    ' built game. The same holds for the CBool, CInt and Integer.Parse calls
                    ' further down.
                    game.IsVoiceServer = CBool(gameNode.InnerText)
                Else
                    game.IsVoiceServer = False
                End If

                gameNode = dataRowNode.SelectSingleNode("AutoCreate")
                If (gameNode IsNot Nothing) Then
                    game.ShowInCreateList = CBool(gameNode.InnerText)
                Else
                    game.ShowInCreateList = True
                End If

                gameNode = dataRowNode.SelectSingleNode("UseQueryProtocol")
                ' A numeric UseQueryProtocol is turned into a protocol name, and
                ' GetQueryPrivateRuleValues gives the matching rule name and value. Example: an id
                ' with no Case, such as 200, gives an empty QueryProtocol and empty rule name and
                ' value.
                If (gameNode IsNot Nothing AndAlso IsNumeric(gameNode.InnerText)) Then
                    game.QueryProtocol = GetQueryProtocolString(CInt(gameNode.InnerText))
                    Dim rules As String() = GetQueryPrivateRuleValues(game.QueryProtocol)
                    game.PrivateRuleName = rules(0)
                    game.PrivateRuleValue = rules(1)
                Else
                    game.QueryProtocol = String.Empty
                    game.PrivateRuleName = String.Empty
                    game.PrivateRuleValue = String.Empty
                End If

                ' GenerateKey assigns GameId before Save. newObjectCreated turns True only after
                ' Save returns, so a failure inside Save leaves nothing for the Catch to delete.
                game.GenerateKey()
                game.Save()
                newObjectCreated = True

                ' Save App data column
                SetFileSystemPermissions(game)
                game.SaveAppDataColumn()

                ' Identity
                Dim gi As New GameIdentity With {.GameId = game.GameId, .RunAs = RunAs.GameUser}
                gi.Save()

                ' Port
                Dim gp As New GamePorts
                gp.GameId = game.GameId

                gameNode = dataRowNode.SelectSingleNode("DefaultGamePort")
                If (gameNode IsNot Nothing) Then
                    ' Integer.Parse throws on empty or non-numeric port text, which now rolls the
                    ' import back through the Catch. Missing port nodes give 0, and the other port
                    ' fields below follow the same rule.
                    gp.GamePort = Integer.Parse(gameNode.InnerText)
                Else
                    gp.GamePort = 0
                End If

                gameNode = dataRowNode.SelectSingleNode("OnlyUseDefaultPorts")
                If (gameNode IsNot Nothing) Then
                    gp.OnlyUseDefaultPorts = CBool(gameNode.InnerText)
                Else
                    gp.OnlyUseDefaultPorts = False
                End If

                gameNode = dataRowNode.SelectSingleNode("OnlyUseDefaultPorts")
                If (gameNode IsNot Nothing) Then
                    gp.OnlyUseDefaultPorts = CBool(gameNode.InnerText)
                Else
                    gp.OnlyUseDefaultPorts = False
                End If

                gameNode = dataRowNode.SelectSingleNode("DefaultQueryPort")
                If (gameNode IsNot Nothing) Then
                    gp.QueryPort = Integer.Parse(gameNode.InnerText)
                Else
                    gp.QueryPort = 0
                End If

                gameNode = dataRowNode.SelectSingleNode("DefaultRConPort")
                If (gameNode IsNot Nothing) Then
                    gp.RConPort = Integer.Parse(gameNode.InnerText)
                Else
                    gp.RConPort = 0
                End If

                gameNode = dataRowNode.SelectSingleNode("DefaultCustomPort1")
                If (gameNode IsNot Nothing) Then
                    gp.CustomPort1 = Integer.Parse(gameNode.InnerText)
                Else
                    gp.CustomPort1 = 0
                End If

                gameNode = dataRowNode.SelectSingleNode("DefaultCustomPort2")
                If (gameNode IsNot Nothing) Then
                    gp.CustomPort2 = Integer.Parse(gameNode.InnerText)
                Else
                    gp.CustomPort2 = 0
                End If

                gameNode = dataRowNode.SelectSingleNode("DefaultCustomPort3")
                If (gameNode IsNot Nothing) Then
                    gp.CustomPort3 = Integer.Parse(gameNode.InnerText)
                Else
                    gp.CustomPort3 = 0
                End If

                gameNode = dataRowNode.SelectSingleNode("DefaultCustomPort4")
                If (gameNode IsNot Nothing) Then
                    gp.CustomPort4 = Integer.Parse(gameNode.InnerText)
                Else
                    gp.CustomPort4 = 0
                End If

                gameNode = dataRowNode.SelectSingleNode("DefaultCustomPort5")
                If (gameNode IsNot Nothing) Then
                    gp.CustomPort5 = Integer.Parse(gameNode.InnerText)
                Else
                    gp.CustomPort5 = 0
                End If

                gameNode = dataRowNode.SelectSingleNode("PortIncremental")
                If (gameNode IsNot Nothing) Then
                    gp.PortIncrement = Integer.Parse(gameNode.InnerText)
                Else
                    ' PortIncrement defaults to 1 when the node is absent.
                    gp.PortIncrement = 1
                End If

                gameNode = dataRowNode.SelectSingleNode("PortIncrementByJump")
                ' V1 only allow it to increment by jumping ports.  We'd rather incrementing by 1 is the default.

                gameNode = dataRowNode.SelectSingleNode("DefaultQueryPortExpression")
                If (gameNode IsNot Nothing) Then
                    ' Port expressions pass through UpdateV1Variables in config mode, so old
                    ' tokens such as %INSTALLPATH% and %JOIN_IP% become %INSTALL_FOLDER% and %IP%.
                    gp.QueryPortExpression = UpdateV1Variables(gameNode.InnerText, False)
                Else
                    gp.QueryPortExpression = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("DefaultRConPortExpression")
                If (gameNode IsNot Nothing) Then
                    gp.RConPortExpression = UpdateV1Variables(gameNode.InnerText, False)
                Else
                    gp.RConPortExpression = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("DefaultCustomPort1Expression")
                If (gameNode IsNot Nothing) Then
                    gp.CustomPort1Expression = UpdateV1Variables(gameNode.InnerText, False)
                Else
                    gp.CustomPort1Expression = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("DefaultCustomPort2Expression")
                If (gameNode IsNot Nothing) Then
                    gp.CustomPort2Expression = UpdateV1Variables(gameNode.InnerText, False)
                Else
                    gp.CustomPort2Expression = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("DefaultCustomPort3Expression")
                If (gameNode IsNot Nothing) Then
                    gp.CustomPort3Expression = UpdateV1Variables(gameNode.InnerText, False)
                Else
                    gp.CustomPort3Expression = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("DefaultCustomPort4Expression")
                If (gameNode IsNot Nothing) Then
                    gp.CustomPort4Expression = UpdateV1Variables(gameNode.InnerText, False)
                Else
                    gp.CustomPort4Expression = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("DefaultCustomPort5Expression")
                If (gameNode IsNot Nothing) Then
                    gp.CustomPort5Expression = UpdateV1Variables(gameNode.InnerText, False)
                Else
                    gp.CustomPort5Expression = String.Empty
                End If

                gp.Save()

                ' Paths
                Dim pa As New GamePaths(game.OperatingSystem)
                pa.GameId = game.GameId

                gameNode = dataRowNode.SelectSingleNode("StartUpFolderPath")
                If (gameNode IsNot Nothing) Then
                    pa.FilesFolderName = gameNode.InnerText
                Else
                    pa.FilesFolderName = String.Empty
                End If


                gameNode = dataRowNode.SelectSingleNode("ExeFilePath")
                If (gameNode IsNot Nothing) Then
                    pa.RelativeExecutable = gameNode.InnerText
                Else
                    pa.RelativeExecutable = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("WorkingDirectory")
                If (gameNode IsNot Nothing) Then
                    pa.RelativeWorkingDir = gameNode.InnerText
                Else
                    pa.RelativeWorkingDir = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("UserFilesPath")
                ' userFilesPath keeps the UserFilesPath text and is later put in front of each
                ' config file's relative path. A non-empty UseCustomUserFilesPath replaces
                ' RelativeUserFiles but not this local, so config file paths still start from
                ' UserFilesPath.
                Dim userFilesPath As String = String.Empty
                If (gameNode IsNot Nothing) Then
                    pa.RelativeUserFiles = gameNode.InnerText
                    userFilesPath = pa.RelativeUserFiles
                Else
                    pa.RelativeUserFiles = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("UseCustomUserFilesPath")
                If gameNode IsNot Nothing AndAlso Not String.IsNullOrEmpty(gameNode.InnerText) Then
                    pa.RelativeUserFiles = gameNode.InnerText
                End If


                ' Save paths
                pa.Save()

                ' Get the default install value
                defaultInstall = String.Empty
                ' RealDefaultInstall is compared later with each update's UpdateDefaultInstall
                ' text to decide which update is the default install.
                gameNode = dataRowNode.SelectSingleNode("RealDefaultInstall")
                If (gameNode IsNot Nothing) Then
                    defaultInstall = gameNode.InnerText
                End If


                ' General Config
                Dim config As New GameGeneralConfig()
                config.GameId = game.GameId

                gameNode = dataRowNode.SelectSingleNode("StopDelay")
                If (gameNode IsNot Nothing) Then
                    ' StopDelay defaults to 2 when the node is absent; CInt on non-numeric text
                    ' throws and rolls the import back.
                    config.StopDelay = CInt(gameNode.InnerText)
                Else
                    config.StopDelay = 2
                End If

                gameNode = dataRowNode.SelectSingleNode("InteractWithDesktop")
                If (gameNode IsNot Nothing) Then
                    config.InteractWithDesktop = CBool(gameNode.InnerText)
                Else
                    config.InteractWithDesktop = False
                End If

                gameNode = dataRowNode.SelectSingleNode("BrandedText")
                If (gameNode IsNot Nothing) Then
                    config.BrandedText = gameNode.InnerText
                Else
                    config.BrandedText = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("BrandedTextAtEnd")
                If (gameNode IsNot Nothing) Then
                    config.BrandedTextAtEnd = CBool(gameNode.InnerText)
                Else
                    config.BrandedTextAtEnd = False
                End If

                gameNode = dataRowNode.SelectSingleNode("BrandedTextAddSpaceToEnd")
                If (gameNode IsNot Nothing) Then
                    config.AddSpaceToBrandedText = CBool(gameNode.InnerText)
                Else
                    config.AddSpaceToBrandedText = False
                End If

                gameNode = dataRowNode.SelectSingleNode("BrandedTextRegularExpression")
                If (gameNode IsNot Nothing) Then
                    config.BrandedTextRegularExpression = gameNode.InnerText
                Else
                    config.BrandedTextRegularExpression = String.Empty
                End If
                config.BrandedTextRegExCaseInsensitive = True

                gameNode = dataRowNode.SelectSingleNode("UseDefaultProcessNames")
                If (gameNode IsNot Nothing) Then
                    ' The UseDefaultProcessNames value sets EnableDefaultConfigIcon and defaults
                    ' to True when absent.
                    config.EnableDefaultConfigIcon = CBool(gameNode.InnerText)
                Else
                    config.EnableDefaultConfigIcon = True
                End If

                gameNode = dataRowNode.SelectSingleNode("StartOnCPU0")
                If (gameNode IsNot Nothing) Then
                    config.StartOnCPU0 = CBool(gameNode.InnerText)
                Else
                    config.StartOnCPU0 = False
                End If

                gameNode = dataRowNode.SelectSingleNode("LogExtension")
                ' The comma list becomes dot-prefixed extensions joined by vbNullChar. Example:
                ' "log,txt" gives ".log" & vbNullChar & ".txt"; an empty node gives an empty
                ' string. Spaces are kept, so "log, txt" gives ". txt" as the second entry.
                If (gameNode IsNot Nothing) Then
                    Dim logExtensions As String = String.Empty
                    If Not String.IsNullOrEmpty(gameNode.InnerText) Then
                        For Each le In gameNode.InnerText.Split(",")
                            If Not String.IsNullOrEmpty(logExtensions) Then logExtensions &= vbNullChar
                            logExtensions &= "." & le
                        Next
                    End If

                    config.LogExtensions = logExtensions
                Else
                    config.LogExtensions = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("EnableLogProcessor")
                If (gameNode IsNot Nothing) Then
                    config.EnableLogViewer = CBool(gameNode.InnerText)
                Else
                    config.EnableLogViewer = False
                End If


                config.Save()

                ' Command Lines
                Dim cmdLines As New GameCmdLines()
                cmdLines.GameId = game.GameId

                gameNode = dataRowNode.SelectSingleNode("DefaultCommandLine")
                If (gameNode IsNot Nothing) Then
                    ' All four command lines are converted in config mode, so %JOIN_IP% also
                    ' becomes %IP% in them.
                    cmdLines.DefaultCmdLine = UpdateV1Variables(gameNode.InnerText, False)
                Else
                    cmdLines.DefaultCmdLine = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("PrivateCommandLine")
                If (gameNode IsNot Nothing) Then
                    cmdLines.PrivateCmdLine = UpdateV1Variables(gameNode.InnerText, False)
                Else
                    cmdLines.PrivateCmdLine = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("DefaultCustomCommandLine")
                If (gameNode IsNot Nothing) Then
                    cmdLines.DefaultCustomCmdLine = UpdateV1Variables(gameNode.InnerText, False)
                Else
                    cmdLines.DefaultCustomCmdLine = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("PrivateCustomCommandLine")
                If (gameNode IsNot Nothing) Then
                    cmdLines.PrivateCustomCmdLine = UpdateV1Variables(gameNode.InnerText, False)
                Else
                    cmdLines.PrivateCustomCmdLine = String.Empty
                End If

                ' Default Predefined
                Dim pCmdLine As New PredefinedCommandLine()
                ' The default command line is also stored as the single predefined command line,
                ' described "Default" with a new GUID as Id; it reads DefaultCmdLine, so it must
                ' come after that is set.
                pCmdLine.CommandLine = cmdLines.DefaultCmdLine
                pCmdLine.Description = "Default"
                pCmdLine.Id = Guid.NewGuid().ToString()
                cmdLines.PredefinedCmdLines = {pCmdLine}

                cmdLines.Save()

                ' PB Config
                Dim pb As New GamePunkbusterConfig(game.OperatingSystem)
                pb.GameId = game.GameId

                gameNode = dataRowNode.SelectSingleNode("PBInstallFolder")
                If (gameNode IsNot Nothing) Then
                    ' Punkbuster path and download URL are converted in config mode like the
                    ' command lines; the auto-update flag defaults to False.
                    pb.PunkbusterRelativePath = UpdateV1Variables(gameNode.InnerText, False)
                Else
                    pb.PunkbusterRelativePath = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("PBDownload")
                If (gameNode IsNot Nothing) Then
                    pb.PunkbusterDownloadUrl = UpdateV1Variables(gameNode.InnerText, False)
                Else
                    pb.PunkbusterDownloadUrl = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("PBAutoUpdate")
                If (gameNode IsNot Nothing) Then
                    pb.EnablePunkbusterUpdate = CBool(gameNode.InnerText)
                Else
                    pb.EnablePunkbusterUpdate = False
                End If

                pb.Save()

                ' Steam
                Dim steam As New GameSteamConfig()
                steam.GameId = game.GameId

                gameNode = dataRowNode.SelectSingleNode("SteamUpdateId")
                If (gameNode IsNot Nothing) Then
                    ' The SteamUpdateId text is stored as SteamGameType after token conversion.
                    steam.SteamGameType = UpdateV1Variables(gameNode.InnerText, False)
                Else
                    steam.SteamGameType = String.Empty
                End If

                gameNode = dataRowNode.SelectSingleNode("UseSteamAutoUpdating")
                If (gameNode IsNot Nothing) Then
                    steam.EnableSteamUpdateTool = CBool(gameNode.InnerText)
                Else
                    steam.EnableSteamUpdateTool = False
                End If

                steam.Save()

                ' Feature Permissions
                Dim featurePermission As New GamePermission With {.GameId = game.GameId, .PermissionKey = "FileManager"}

                gameNode = dataRowNode.SelectSingleNode("EnableFileManager")
                If (gameNode IsNot Nothing) Then
                    featurePermission.SubAdminAccess = CBool(gameNode.InnerText)
                    featurePermission.ResellerAccess = featurePermission.SubAdminAccess
                    featurePermission.UserAccess = featurePermission.SubAdminAccess
                Else
                    featurePermission.SubAdminAccess = False
                    featurePermission.ResellerAccess = False
                    featurePermission.UserAccess = False
                End If
                featurePermission.ResellerOverride = False
                featurePermission.Save()

                featurePermission = New GamePermission With {.GameId = game.GameId,
                                                             .PermissionKey = "QueryMonitoring"}

                gameNode = dataRowNode.SelectSingleNode("EnableQueryMonitor")
                If (gameNode IsNot Nothing) Then
                    featurePermission.SubAdminAccess = CBool(gameNode.InnerText)
                    featurePermission.ResellerAccess = featurePermission.SubAdminAccess
                    featurePermission.UserAccess = featurePermission.SubAdminAccess
                Else
                    featurePermission.SubAdminAccess = False
                    featurePermission.ResellerAccess = False
                    featurePermission.UserAccess = False
                End If
                featurePermission.ResellerOverride = False
                featurePermission.Save()

                featurePermission = New GamePermission
                featurePermission.GameId = game.GameId
                featurePermission.PermissionKey = "Punkbuster"

                gameNode = dataRowNode.SelectSingleNode("UsePunkBuster")
                If (gameNode IsNot Nothing) Then
                    featurePermission.SubAdminAccess = CBool(gameNode.InnerText)
                    featurePermission.ResellerAccess = featurePermission.SubAdminAccess
                    featurePermission.UserAccess = featurePermission.SubAdminAccess
                Else
                    featurePermission.SubAdminAccess = False
                    featurePermission.ResellerAccess = False
                    featurePermission.UserAccess = False
                End If
                featurePermission.ResellerOverride = False
                featurePermission.Save()

                featurePermission = New GamePermission With {.GameId = game.GameId, .PermissionKey = "Backups"}

                gameNode = dataRowNode.SelectSingleNode("EnableDefaultBackupSched")
                If (gameNode IsNot Nothing) Then
                    featurePermission.SubAdminAccess = CBool(gameNode.InnerText)
                    featurePermission.ResellerAccess = featurePermission.SubAdminAccess
                    featurePermission.UserAccess = featurePermission.SubAdminAccess
                Else
                    featurePermission.SubAdminAccess = False
                    featurePermission.ResellerAccess = False
                    featurePermission.UserAccess = False
                End If
                featurePermission.ResellerOverride = False
                featurePermission.Save()

                featurePermission = New GamePermission With {.GameId = game.GameId, .PermissionKey = "ConfigFiles"}

                gameNode = dataRowNode.SelectSingleNode("DisableConfigEditor")
                If (gameNode IsNot Nothing) Then
                    ' DisableConfigEditor is inverted: True denies access and False grants it,
                    ' while a missing node still denies.
                    featurePermission.SubAdminAccess = Not CBool(gameNode.InnerText)
                    featurePermission.ResellerAccess = featurePermission.SubAdminAccess
                    featurePermission.UserAccess = featurePermission.SubAdminAccess
                Else
                    featurePermission.SubAdminAccess = False
                    featurePermission.ResellerAccess = False
                    featurePermission.UserAccess = False
                End If
                featurePermission.ResellerOverride = False
                featurePermission.Save()

                ' The initializer reads featurePermission before the new object is assigned to it,
                ' so Scripts copies the ConfigFiles access saved just above.
                featurePermission = New GamePermission With {.GameId = game.GameId, .PermissionKey = "Scripts", .SubAdminAccess = featurePermission.SubAdminAccess}
                featurePermission.ResellerAccess = featurePermission.SubAdminAccess
                featurePermission.UserAccess = featurePermission.SubAdminAccess
                featurePermission.ResellerOverride = False
                featurePermission.Save()

                featurePermission = New GamePermission With {.GameId = game.GameId, .PermissionKey = "Logs"}

                gameNode = dataRowNode.SelectSingleNode("EnableLogProcessor")
                If (gameNode IsNot Nothing) Then
                    featurePermission.SubAdminAccess = CBool(gameNode.InnerText)
                    featurePermission.ResellerAccess = featurePermission.SubAdminAccess
                    featurePermission.UserAccess = featurePermission.SubAdminAccess
                Else
                    featurePermission.SubAdminAccess = False
                    featurePermission.ResellerAccess = False
                    featurePermission.UserAccess = False
                End If
                featurePermission.ResellerOverride = False
                featurePermission.Save()

                featurePermission = New GamePermission()
                featurePermission.GameId = game.GameId
                featurePermission.PermissionKey = "ConfigSFTP"

                gameNode = dataRowNode.SelectSingleNode("DisableServerConfigAccess")
                If (gameNode IsNot Nothing) Then
                    ' DisableServerConfigAccess is inverted in the same way as
                    ' DisableConfigEditor.
                    featurePermission.SubAdminAccess = Not CBool(gameNode.InnerText)
                    featurePermission.ResellerAccess = featurePermission.SubAdminAccess
                    featurePermission.UserAccess = featurePermission.SubAdminAccess
                Else
                    featurePermission.SubAdminAccess = False
                    featurePermission.ResellerAccess = False
                    featurePermission.UserAccess = False
                End If
                featurePermission.ResellerOverride = False
                featurePermission.Save()

                ' As with Scripts, the initializer still sees the ConfigSFTP permission, so
                ' Panel-SchedTasks copies its access.
                featurePermission = New GamePermission With {.SubAdminAccess = featurePermission.SubAdminAccess}
                featurePermission.GameId = game.GameId
                featurePermission.PermissionKey = "Panel-SchedTasks"

                featurePermission.ResellerAccess = featurePermission.SubAdminAccess
                featurePermission.UserAccess = featurePermission.SubAdminAccess
                featurePermission.ResellerOverride = False
                featurePermission.Save()

                ' Script(s)
                gameNode = dataRowNode.SelectSingleNode("ServerInstallScripts")
                ' Install and uninstall scripts are created only for non-blank text. They run on
                ' the AfterCreate and AfterDelete service events and use script mode of
                ' UpdateV1Variables, which leaves %JOIN_IP% unchanged.
                If (gameNode IsNot Nothing AndAlso Not String.IsNullOrEmpty(gameNode.InnerText.Trim())) Then
                    Dim script As New GameScript With {.GameId = game.GameId}
                    script.GenerateKey()
                    script.ScriptEngineId = 3
                    script.ServiceEvent = ServiceEvent.AfterCreate
                    script.ScriptContents = UpdateV1Variables(gameNode.InnerText, True)
                    script.Save()
                End If

                gameNode = dataRowNode.SelectSingleNode("ServerUninstallScripts")
                If (gameNode IsNot Nothing AndAlso Not String.IsNullOrEmpty(gameNode.InnerText.Trim())) Then
                    Dim script As New GameScript With {.GameId = game.GameId}
                    script.GenerateKey()
                    script.ScriptEngineId = 3
                    script.ServiceEvent = ServiceEvent.AfterDelete
                    script.ScriptContents = UpdateV1Variables(gameNode.InnerText, True)
                    script.Save()
                End If

                ' Config Files
                If serverConfigFilesNode IsNot Nothing Then
                    ' Each child of ServerConfigFiles becomes a standard config file with ModId 0,
                    ' this game's OperatingSystem and a freshly generated key.
                    For Each serverConfigFileNode As System.Xml.XmlNode In serverConfigFilesNode.ChildNodes
                        Dim gc As New GameConfigFile()
                        gc.GameId = game.GameId
                        gc.ModId = 0
                        gc.OperatingSystem = game.OperatingSystem
                        gc.ReadValues = True
                        gc.GenerateKey()

                        gameNode = serverConfigFileNode.SelectSingleNode("ConfigPath")
                        If (gameNode IsNot Nothing) Then
                            ' Example: userFilesPath "cfg" and ConfigPath "server.cfg" pass
                            ' "cfg/server.cfg" to FixRelativeFilePath; with no UserFilesPath the
                            ' text starts with "/".
                            gc.RelativePath = SolneZa.SDK.Misc.FileSystem.FixRelativeFilePath(userFilesPath & System.IO.Path.AltDirectorySeparatorChar & gameNode.InnerText, game.OperatingSystem)
                        Else
                            gc.RelativePath = String.Empty
                        End If

                        gameNode = serverConfigFileNode.SelectSingleNode("GameConfiguration")
                        If (gameNode IsNot Nothing) Then
                            gc.Template = UpdateV1Variables(gameNode.InnerText, False)
                        Else
                            gc.Template = String.Empty
                        End If

                        gameNode = serverConfigFileNode.SelectSingleNode("ConstantStructureTemplate")
                        ' A non-blank ConstantStructureTemplate replaces the GameConfiguration
                        ' template and turns the config editor on, which later makes Export
                        ' include this file's DynamicForm.
                        If gameNode IsNot Nothing AndAlso Not String.IsNullOrEmpty(gameNode.InnerText.Trim) Then
                            gc.Template = UpdateV1Variables(gameNode.InnerText, False)
                            gc.EnableConfigEditor = True
                        End If

                        gameNode = serverConfigFileNode.SelectSingleNode("ConfigFileDescription")
                        If (gameNode IsNot Nothing) Then
                            gc.Description = gameNode.InnerText
                        Else
                            gc.Description = String.Empty
                        End If
                        ' The file is saved before its variables so its FileId is stored; the
                        ' template is saved again after the placeholders below are put in.
                        gc.Save()

                        ' Variables
                        Dim configFileVariablesNode As System.Xml.XmlNode = serverConfigFileNode.SelectSingleNode("ConfigFileVariables")
                        ' First pass: one CustomVariable per variable node that has a
                        ' TemplateVariable, with its raw text in the template replaced by a
                        ' placeholder.
                        If configFileVariablesNode IsNot Nothing AndAlso configFileVariablesNode.ChildNodes.Count > 0 Then

                            For Each varNode As System.Xml.XmlNode In configFileVariablesNode.ChildNodes
                                gameNode = varNode.SelectSingleNode("TemplateVariable")
                                Dim cv As New SolneZa.SDK.Objects.CustomVariable
                                If (gameNode IsNot Nothing AndAlso Not String.IsNullOrEmpty(gameNode.InnerText)) Then
                                    cv.Source = GetType(Game).ToString()
                                    cv.SourceId = gc.GameId

                                    ' All variables share Source Game and SourceId GameId, so with
                                    ' more than one config file the FileId is appended to keep
                                    ' names apart. Example: cleaned name "port" in file 2 of
                                    ' several becomes "port2", and each occurrence of the raw
                                    ' TemplateVariable text in the template becomes "%%port2%%".
                                    Dim varName As String = SolneZa.SDK.Objects.CustomVariable.CleanVariableName(gameNode.InnerText)
                                    If serverConfigFilesNode.ChildNodes.Count = 1 Then
                                        cv.Name = varName
                                    Else
                                        cv.Name = varName & gc.FileId
                                    End If

                                    gc.Template = gc.Template.Replace(gameNode.InnerText, String.Format("%%{0}%%", cv.Name))

                                    gameNode = varNode.SelectSingleNode("VariableNumeric")
                                    If gameNode IsNot Nothing Then
                                        cv.IsNumeric = CBool(gameNode.InnerText)
                                    Else
                                        cv.IsNumeric = False
                                    End If

                                    gameNode = varNode.SelectSingleNode("VariableOrder")
                                    If gameNode IsNot Nothing Then
                                        cv.ViewOrder = CInt(gameNode.InnerText)
                                    Else
                                        cv.ViewOrder = 0
                                    End If

                                    gameNode = varNode.SelectSingleNode("DefaultVariableValue")
                                    ' VariableType must be present: SelectSingleNode returns
                                    ' Nothing when it is not, and reading InnerText then throws,
                                    ' rolling the import back.
                                    Select Case varNode.SelectSingleNode("VariableType").InnerText
                                        Case "TextBox", "MultilineTextBox"
                                            If gameNode IsNot Nothing Then
                                                cv.DefaultValue = gameNode.InnerText
                                            Else
                                                cv.DefaultValue = String.Empty
                                            End If
                                        Case "DropDownList", "ComboBoxList"
                                            ' For list types the default value holds a small XML
                                            ' document read into a DataSet. The Value of the row
                                            ' marked Selected becomes the default, and when
                                            ' several rows are marked the last one wins; with none
                                            ' marked, DefaultValue stays unset.
                                            If gameNode IsNot Nothing AndAlso Not String.IsNullOrEmpty(gameNode.InnerText) Then
                                                Dim ds As New System.Data.DataSet()
                                                Using s As New StringReader(gameNode.InnerText)
                                                    ds.ReadXml(s)
                                                    s.Close()
                                                End Using


                                                ' Find Selected value
                                                For Each dr As System.Data.DataRow In ds.Tables(0).Rows
                                                    If CBool(dr("Selected")) Then
                                                        cv.DefaultValue = CStr(dr("Value"))
                                                    End If
                                                Next

                                            Else
                                                cv.DefaultValue = String.Empty
                                            End If
                                        Case Else
                                            cv.DefaultValue = String.Empty
                                    End Select

                                    cv.GenerateKey()
                                    cv.Save()
                                End If

                            Next

                            ' Saves the template text now holding the %%name%% placeholders.
                            gc.Save()

                            ' One DynamicForm per config file that has variables, keyed as Export
                            ' expects: type name, "{GameId}_{FileId}" and FileId.
                            Dim form As New SolneZa.SDK.Objects.DynamicForm()
                            form.Source = gc.GetType().ToString()
                            form.SourceId = String.Format("{0}_{1}", gc.GameId, gc.FileId)
                            form.DynamicFormId = gc.FileId
                            form.Save()

                            ' Second pass: the variables just saved are loaded again so each form
                            ' item can refer to a VariableId. Each variable node, including those
                            ' without a TemplateVariable, becomes one form item.
                            Dim variables As SolneZa.SDK.Objects.ObjectList = SolneZa.SDK.Objects.CustomVariable.GetCustomVariables(GetType(Game).ToString(), gc.GameId)
                            For Each varNode As System.Xml.XmlNode In configFileVariablesNode.ChildNodes
                                Dim cv As SolneZa.SDK.Objects.CustomVariable = Nothing
                                Dim parentCv As SolneZa.SDK.Objects.CustomVariable = Nothing

                                gameNode = varNode.SelectSingleNode("TemplateVariable")
                                If (gameNode IsNot Nothing AndAlso Not String.IsNullOrEmpty(gameNode.InnerText)) Then
                                    Dim cvName As String
                                    If serverConfigFilesNode.ChildNodes.Count = 1 Then
                                        cvName = SolneZa.SDK.Objects.CustomVariable.CleanVariableName(gameNode.InnerText)
                                    Else
                                        cvName = SolneZa.SDK.Objects.CustomVariable.CleanVariableName(gameNode.InnerText) & gc.FileId
                                    End If


                                    For Each v As SolneZa.SDK.Objects.CustomVariable In variables
                                        ' Uses the same naming rule as the first pass. No match
                                        ' leaves cv Nothing, which gives the item VariableId 0 and
                                        ' an empty label.
                                        If v.Name.Equals(cvName) Then
                                            cv = v
                                            Exit For
                                        End If
                                    Next
                                End If

                                gameNode = varNode.SelectSingleNode("SelectedRadioButtonLabel")
                                If gameNode IsNot Nothing AndAlso Not String.IsNullOrEmpty(gameNode.InnerText) Then
                                    ' The parent name is built from the radio label by removing
                                    ' "%", ".value" and single quotes, then appending FileId when
                                    ' there is more than one config file. For example, with several
                                    ' files, "%%mode.value%%" with FileId 3 gives "mode3".
                                    Dim cvName As String = gameNode.InnerText.Replace("%", String.Empty).Replace(".value", String.Empty).Replace("'", String.Empty)
                                    If serverConfigFilesNode.ChildNodes.Count <> 1 Then cvName &= gc.FileId
                                    For Each v As SolneZa.SDK.Objects.CustomVariable In variables
                                        If v.Name.Equals(cvName) Then
                                            parentCv = v
                                            Exit For
                                        End If
                                    Next
                                End If


                                Dim item As New SolneZa.SDK.Objects.DynamicFormItem()
                                item.Source = form.Source
                                item.SourceId = form.SourceId
                                item.DynamicFormId = form.DynamicFormId

                                item.VariableSource = GetType(Game).ToString()
                                item.VariableSourceId = gc.GameId.ToString()
                                item.RepeatSectionId = -1

                                If cv IsNot Nothing Then
                                    item.VariableId = cv.VariableId
                                    ' Example: "port2" gives the label "port2: "; a name already
                                    ' ending in ":" does not get a second colon.
                                    item.Label = cv.Name.TrimEnd(":") & ": "
                                Else
                                    item.VariableId = 0
                                    item.Label = String.Empty
                                End If

                                If parentCv IsNot Nothing Then
                                    item.ParentVariableSource = parentCv.Source
                                    item.ParentVariableSourceId = parentCv.SourceId
                                    item.ParentVariableId = parentCv.VariableId
                                    gameNode = varNode.SelectSingleNode("SelectedRadioButtonValue")
                                    If gameNode IsNot Nothing Then
                                        item.ParentVariableValue = gameNode.InnerText
                                    Else
                                        item.ParentVariableValue = String.Empty
                                    End If

                                ElseIf gameNode IsNot Nothing AndAlso gameNode.InnerText = "{CONFIG_FILE_SELECTED_VALUE}" Then
                                    item.ParentVariableSource = GetType(Service).ToString()
                                    item.ParentVariableSourceId = "382"
                                    item.ParentVariableId = 16
                                    gameNode = varNode.SelectSingleNode("SelectedRadioButtonValue")
                                    If gameNode IsNot Nothing Then
                                        item.ParentVariableValue = gameNode.InnerText
                                    Else
                                        item.ParentVariableValue = String.Empty
                                    End If
                                Else
                                    item.ParentVariableSource = String.Empty
                                    item.ParentVariableSourceId = String.Empty
                                    item.ParentVariableId = 0
                                    item.ParentVariableValue = String.Empty
                                End If


                                gameNode = varNode.SelectSingleNode("VariableOrder")
                                If gameNode IsNot Nothing Then
                                    item.ViewOrder = Int32.Parse(gameNode.InnerText)
                                Else
                                    item.ViewOrder = 0
                                End If

                                gameNode = varNode.SelectSingleNode("VariableRequired")
                                If gameNode IsNot Nothing Then
                                    item.ValueRequired = CBool(gameNode.InnerText)
                                Else
                                    item.ValueRequired = False
                                End If
                                item.RequiredMessage = String.Empty

                                gameNode = varNode.SelectSingleNode("VariableDescription")
                                If gameNode IsNot Nothing Then
                                    ' For HR rows the description text becomes the item's label
                                    ' instead of its description.
                                    If varNode.SelectSingleNode("VariableType").InnerText = "HR" Then
                                        item.Label = gameNode.InnerText
                                    Else
                                        item.Description = gameNode.InnerText
                                    End If
                                Else
                                    item.Description = String.Empty
                                End If


                                ' cfg collects settings for the item type and is serialized into
                                ' item.Configuration. HR and Checkbox items clear VariableSource
                                ' and VariableSourceId; the other types keep the Game source set
                                ' above.
                                Dim cfg As New SolneZa.SDK.Database.XmlField
                                Select Case varNode.SelectSingleNode("VariableType").InnerText
                                    Case "HR"
                                        item.ItemType = SolneZa.SDK.Objects.DynamicFormItemType.BlankRow
                                        item.VariableSource = String.Empty
                                        item.VariableSourceId = String.Empty
                                    Case "Checkbox"
                                        item.ItemType = SolneZa.SDK.Objects.DynamicFormItemType.Checkbox
                                        item.VariableSource = String.Empty
                                        item.VariableSourceId = String.Empty
                                    Case "TextBox"
                                        item.ItemType = SolneZa.SDK.Objects.DynamicFormItemType.TextBox
                                        cfg("TextMode") = TextBoxMode.SingleLine.ToString()
                                    Case "MultilineTextBox"
                                        item.ItemType = SolneZa.SDK.Objects.DynamicFormItemType.TextBox
                                        Dim cfg2 As New SolneZa.SDK.Database.XmlField
                                        cfg("TextMode") = TextBoxMode.MultiLine.ToString()
                                    ' DropDownList and ComboBoxList both become ComboBox items;
                                    ' only ComboBoxList sets AllowUserValues.
                                    Case "DropDownList", "ComboBoxList"
                                        Select Case varNode.SelectSingleNode("VariableType").InnerText
                                            Case "DropDownList"
                                                item.ItemType = SolneZa.SDK.Objects.DynamicFormItemType.ComboBox
                                            Case "ComboBoxList"
                                                item.ItemType = SolneZa.SDK.Objects.DynamicFormItemType.ComboBox
                                                cfg("AllowUserValues") = True
                                        End Select
                                        cfg("ListItems") = String.Empty

                                        gameNode = varNode.SelectSingleNode("DefaultVariableValue")
                                        If gameNode IsNot Nothing AndAlso Not String.IsNullOrEmpty(gameNode.InnerText) Then
                                            Dim ds As New System.Data.DataSet()

                                            Using s As New StringReader(gameNode.InnerText)
                                                ds.ReadXml(s)
                                                s.Close()
                                            End Using

                                            Dim listItems As String = "<ListItems>"
                                            For Each dr As System.Data.DataRow In ds.Tables(0).Rows
                                                ' Each DataSet row becomes a ListItem whose text is
                                                ' the row's Value and whose value is its ID, both
                                                ' HTML-encoded. Example: Value "Easy", ID "1",
                                                ' Selected "true" give <ListItem Text="Easy"
                                                ' Value="1" Selected="true" />. A missing column
                                                ' throws ArgumentException.
                                                Dim li As String = String.Format("<ListItem Text=""{0}"" Value=""{1}"" Selected=""{2}"" />", System.Web.HttpUtility.HtmlEncode(CStr(dr("Value"))), System.Web.HttpUtility.HtmlEncode(CStr(dr("ID"))), dr("Selected"))
                                                listItems &= li
                                            Next
                                            listItems &= "</ListItems>"
                                            cfg("ListItems") = listItems
                                        End If
                                End Select

                                item.Configuration = cfg.ToString()

                                item.GenerateKey()
                                item.Save()
                            Next


                        End If


                    Next
                End If

                ' Custom Variables
                If customVariablesNode IsNot Nothing Then
                    ' Each child of CustomVariables becomes a game variable plus its
                    ' GameVariableConfig. VariableName must be present, or reading InnerText on
                    ' Nothing throws and rolls the import back.
                    For Each customVariable As System.Xml.XmlNode In customVariablesNode.ChildNodes
                        Dim cv As New SolneZa.SDK.Objects.CustomVariable
                        cv.Source = GetType(Game).ToString()
                        cv.SourceId = game.GameId

                        gameNode = customVariable.SelectSingleNode("VariableName")
                        Dim v1VarName As String = gameNode.InnerText
                        ' v1VarName keeps the raw name for labels and command-line text, while
                        ' varName is the cleaned name used inside %%placeholders%%.
                        Dim varName As String = SolneZa.SDK.Objects.CustomVariable.CleanVariableName(gameNode.InnerText)
                        cv.Name = varName

                        cv.IsNumeric = False

                        gameNode = customVariable.SelectSingleNode("VariableOrder")
                        If gameNode IsNot Nothing Then
                            cv.ViewOrder = CInt(gameNode.InnerText)
                        Else
                            cv.ViewOrder = 0
                        End If
                        cv.GenerateKey()
                        cv.Save()

                        ' GetVariableConfig returns the view configuration of the saved variable,
                        ' so cv must be saved first; its ViewOrder is copied across.
                        Dim cvv As GameVariableConfig = cv.GetVariableConfig()
                        cvv.ViewOrder = cv.ViewOrder

                        gameNode = customVariable.SelectSingleNode("UserAccess")
                        If gameNode IsNot Nothing Then
                            cvv.UserAccess = CBool(gameNode.InnerText)
                        Else
                            cvv.UserAccess = False
                        End If

                        Dim reqVar As Boolean = False
                        gameNode = customVariable.SelectSingleNode("VariableRequired")
                        If gameNode IsNot Nothing Then
                            reqVar = CBool(gameNode.InnerText)
                        End If
                        cvv.ValueRequired = reqVar

                        cvv.ParentVariableSource = String.Empty
                        cvv.ParentVariableSourceId = String.Empty
                        cvv.ParentVariableId = 0
                        cvv.ParentVariableValue = String.Empty

                        gameNode = customVariable.SelectSingleNode("VariableDescription")
                        If gameNode IsNot Nothing Then
                            cvv.Description = gameNode.InnerText
                        Else
                            cvv.Description = String.Empty
                        End If

                        ' Required variables become text boxes whose CustomCmdLineTemplate builds
                        ' a launch argument; the others become read-only labels showing the
                        ' placeholder.
                        If reqVar Then
                            ' Create a Launch Argument Config
                            cvv.ItemType = SolneZa.SDK.Objects.DynamicFormItemType.TextBox
                            cvv.Label = v1VarName
                            Dim cfg As New SolneZa.SDK.Database.XmlField()
                            cfg.SetValue("TextMode", TextBoxMode.SingleLine.ToString())

                            ' DefaultVariableValue fills the text box default, while
                            ' VariableDefaultValue below is a separate node that is written into
                            ' the argument text.
                            gameNode = customVariable.SelectSingleNode("DefaultVariableValue")
                            If (gameNode IsNot Nothing) Then
                                cfg.SetValue("Default", gameNode.InnerText)
                            Else
                                cfg.SetValue("Default", String.Empty)
                            End If

                            cvv.Configuration = cfg.ToString()

                            Dim isCfgOnly As Boolean = False
                            Dim defaultVal As String = String.Empty
                            Dim wrapDoubleQuotes As Boolean = False
                            Dim useFullPath As Boolean = False
                            Dim append As Boolean = False

                            gameNode = customVariable.SelectSingleNode("UseAsConfigOnly")
                            If gameNode IsNot Nothing Then
                                isCfgOnly = CBool(gameNode.InnerText)
                            End If

                            gameNode = customVariable.SelectSingleNode("VariableDefaultValue")
                            If gameNode IsNot Nothing Then
                                defaultVal = gameNode.InnerText
                            End If

                            gameNode = customVariable.SelectSingleNode("WrapDoubleQuotes")
                            If gameNode IsNot Nothing Then
                                wrapDoubleQuotes = CBool(gameNode.InnerText)
                            End If

                            gameNode = customVariable.SelectSingleNode("UseFullPath")
                            If gameNode IsNot Nothing Then
                                useFullPath = CBool(gameNode.InnerText)
                            End If

                            gameNode = customVariable.SelectSingleNode("UseAppend")
                            If gameNode IsNot Nothing Then
                                append = CBool(gameNode.InnerText)
                            End If

                            ' Quotes are added as the encoded text "&quot;". For example,
                            ' v1VarName "+map " with only WrapDoubleQuotes True and a cleaned name
                            ' m gives "&quot;+map %%m%%". With UseAsConfigOnly the placeholder
                            ' becomes "%%m.value%%".
                            Dim argument As String = v1VarName
                            If wrapDoubleQuotes Then argument = System.Web.HttpUtility.HtmlEncode(""""c) & argument
                            If useFullPath Then argument &= System.Web.HttpUtility.HtmlEncode(""""c)

                            ' Example: v1VarName "-port " with UseFullPath True,
                            ' VariableDefaultValue "x", UseAppend True and cleaned name p gives
                            ' "-port &quot;x&quot;%%p%%": the quote after the name, then x, then
                            ' the closing quote, then the placeholder.
                            If Not String.IsNullOrEmpty(defaultVal) Then
                                argument &= defaultVal
                                If append Then
                                    argument &= System.Web.HttpUtility.HtmlEncode(""""c)
                                End If
                            End If

                            If isCfgOnly Then
                                argument &= String.Format("%%{0}.value%%", varName)
                            Else
                                argument &= String.Format("%%{0}%%", varName)
                            End If

                            cvv.CustomCmdLineTemplate = argument
                        Else
                            ' Example: cleaned name "m" and raw name "+map " give a Configuration
                            ' with DefaultValue "%%m%%" and NameLabel "+map ", and
                            ' CustomCmdLineTemplate "%%m%%".
                            cvv.ItemType = SolneZa.SDK.Objects.DynamicFormItemType.Label
                            Dim cfg As New SolneZa.SDK.Database.XmlField()
                            cfg.SetValue("DefaultValue", String.Format("%%{0}%%", varName))
                            cfg.SetValue("NameLabel", v1VarName)
                            cfg.SetValue("ReadOnly", String.Empty)
                            cvv.Configuration = cfg.ToString()
                            cvv.CustomCmdLineTemplate = String.Format("%%{0}%%", varName)
                        End If


                        cvv.Save()
                    Next
                End If

                ' Updates
                If updatesNode IsNot Nothing Then
                    ' Each update gets a new UniqueUpdateId GUID; its file name goes into the slot
                    ' for the game's OperatingSystem and the other slot is cleared.
                    For Each updateNode As System.Xml.XmlNode In updatesNode.ChildNodes
                        Dim u As New GameUpdate()
                        u.GameId = game.GameId
                        u.GenerateKey()
                        u.UniqueUpdateId = Guid.NewGuid.ToString()
                        u.ExtractPath = String.Empty

                        gameNode = updateNode.SelectSingleNode("UpdateName")
                        If gameNode IsNot Nothing Then
                            u.Name = gameNode.InnerText
                        Else
                            u.Name = String.Empty
                        End If

                        gameNode = updateNode.SelectSingleNode("UpdateComments")
                        If gameNode IsNot Nothing Then
                            u.Comments = gameNode.InnerText
                        Else
                            u.Comments = String.Empty
                        End If

                        gameNode = updateNode.SelectSingleNode("UpdateFileName")
                        If gameNode IsNot Nothing Then
                            Select Case game.OperatingSystem
                                Case SolneZa.SDK.Objects.OperatingSystem.Windows
                                    u.WindowsFileName = gameNode.InnerText
                                    u.LinuxFileName = String.Empty
                                Case SolneZa.SDK.Objects.OperatingSystem.Linux
                                    u.WindowsFileName = String.Empty
                                    u.LinuxFileName = gameNode.InnerText
                                Case Else
                                    Throw New NotImplementedException("The specified OS is not supported")
                            End Select
                        Else
                            u.WindowsFileName = String.Empty
                            u.LinuxFileName = String.Empty
                        End If

                        gameNode = updateNode.SelectSingleNode("AdminOnly")
                        If gameNode IsNot Nothing Then
                            Dim enableAdminAccess As Boolean = CBool(gameNode.InnerText)
                            ' AdminOnly True removes sub-admin, reseller and user access; an
                            ' absent node grants all three.
                            u.SubAdminAccess = Not enableAdminAccess
                            u.ResellerAccess = Not enableAdminAccess
                            u.UserAccess = Not enableAdminAccess
                        Else
                            u.SubAdminAccess = True
                            u.ResellerAccess = True
                            u.UserAccess = True
                        End If

                        gameNode = updateNode.SelectSingleNode("UpdateDefaultInstall")
                        If gameNode IsNot Nothing Then
                            ' Example: RealDefaultInstall "Full" with UpdateDefaultInstall "Full"
                            ' marks this update as default. When RealDefaultInstall is absent,
                            ' defaultInstall stays empty, so an update whose UpdateDefaultInstall
                            ' node is empty is marked default.
                            u.DefaultInstall = gameNode.InnerText = defaultInstall
                        Else
                            u.DefaultInstall = False
                        End If

                        u.Save()
                    Next
                End If

                ' game.Updates loads the updates just saved, through UpdatesTemplate, which with
                ' no template entry reads this GameId, and caches them in this instance. The
                ' Updates permission is granted only when at least one exists.
                If updatesNode IsNot Nothing AndAlso game.Updates.Count > 0 Then
                    ' Updates are enabled, enable permissions
                    Dim perm As New GamePermission()
                    perm.GameId = game.GameId
                    perm.PermissionKey = "Updates"
                    perm.SubAdminAccess = True
                    perm.ResellerAccess = True
                    perm.UserAccess = True
                    perm.ResellerOverride = False
                    perm.Save()
                End If

                ' Mods
                If modsNode IsNot Nothing Then
                    For Each modNode As System.Xml.XmlNode In modsNode.ChildNodes
                        Dim m As New GameMod
                        m.GameId = game.GameId
                        m.GenerateKey()
                        m.Uninstallable = False
                        m.ExtractPath = String.Empty

                        gameNode = modNode.SelectSingleNode("ModName")
                        If gameNode IsNot Nothing Then
                            m.Name = gameNode.InnerText
                        Else
                            m.Name = String.Empty
                        End If

                        gameNode = modNode.SelectSingleNode("ModComments")
                        If gameNode IsNot Nothing Then
                            m.Comments = gameNode.InnerText
                        Else
                            m.Comments = String.Empty
                        End If

                        gameNode = modNode.SelectSingleNode("ModIsStartArg")
                        ' A mod's command line is read only when ModIsStartArg is True; otherwise
                        ' CommandLine is left unset.
                        If gameNode IsNot Nothing AndAlso CBool(gameNode.InnerText) Then
                            gameNode = modNode.SelectSingleNode("DefaultCommandLine")
                            If gameNode IsNot Nothing Then
                                m.CommandLine = UpdateV1Variables(gameNode.InnerText, False)
                            Else
                                m.CommandLine = String.Empty
                            End If
                        End If

                        gameNode = modNode.SelectSingleNode("ModFileName")
                        If gameNode IsNot Nothing Then
                            Select Case game.OperatingSystem
                                Case SolneZa.SDK.Objects.OperatingSystem.Windows
                                    m.WindowsFileName = gameNode.InnerText
                                    m.LinuxFileName = String.Empty
                                Case SolneZa.SDK.Objects.OperatingSystem.Linux
                                    m.WindowsFileName = String.Empty
                                    m.LinuxFileName = gameNode.InnerText
                                Case Else
                                    Throw New NotImplementedException("The specified OS is not supported")
                            End Select
                        Else
                            m.WindowsFileName = String.Empty
                            m.LinuxFileName = String.Empty
                        End If

                        gameNode = modNode.SelectSingleNode("PermissionLevel")
                        If gameNode IsNot Nothing Then
                            Dim adminOnly As Boolean = CBool(gameNode.InnerText)
                            m.SubAdminAccess = Not adminOnly
                            m.ResellerAccess = Not adminOnly
                            m.UserAccess = Not adminOnly
                        Else
                            m.SubAdminAccess = True
                            m.ResellerAccess = True
                            m.UserAccess = True
                        End If

                        Dim allVariablesUnchecked As Boolean = False
                        Dim canChangeInstall As Boolean = False
                        Dim canChangeUnisntall As Boolean = False

                        gameNode = modNode.SelectSingleNode("AllVariablesUnchecked")
                        If (gameNode IsNot Nothing) Then
                            allVariablesUnchecked = CBool(gameNode.InnerText)
                        End If
                        gameNode = modNode.SelectSingleNode("CanChangeInstall")
                        If (gameNode IsNot Nothing) Then
                            canChangeInstall = CBool(gameNode.InnerText)
                        End If
                        gameNode = modNode.SelectSingleNode("CanChangeUninstall")
                        If (gameNode IsNot Nothing) Then
                            canChangeUnisntall = CBool(gameNode.InnerText)
                        End If

                        ' Any of the three old flags selects the DefaultValues install type; with
                        ' none of them set the mod installs silently.
                        If allVariablesUnchecked Or canChangeInstall Or canChangeUnisntall Then
                            m.InstallType = InstallType.DefaultValues
                        Else
                            m.InstallType = InstallType.Silent
                        End If

                        m.UniqueModId = Guid.NewGuid().ToString()
                        m.Save()

                        gameNode = modNode.SelectSingleNode("UseConfigTemplate")
                        ' A mod config file is created only when UseConfigTemplate is True and
                        ' both path and template are non-empty. It is tied to the mod by ModId,
                        ' available after the mod's save above, and its path starts from
                        ' userFilesPath like the standard files.
                        If gameNode IsNot Nothing AndAlso CBool(gameNode.InnerText) Then
                            Dim relativePath As String = String.Empty
                            Dim configTemplate As String = String.Empty

                            gameNode = modNode.SelectSingleNode("ConfigurationTemplate")
                            If gameNode IsNot Nothing Then
                                configTemplate = UpdateV1Variables(gameNode.InnerText, False)
                            End If

                            gameNode = modNode.SelectSingleNode("ConfigPath")
                            If (gameNode IsNot Nothing) Then
                                relativePath = gameNode.InnerText
                            End If

                            If Not String.IsNullOrEmpty(relativePath) And Not String.IsNullOrEmpty(configTemplate) Then
                                Dim c As New GameConfigFile()
                                c.GameId = m.GameId
                                c.ModId = m.ModId
                                c.GenerateKey()
                                c.RelativePath = SolneZa.SDK.Misc.FileSystem.FixRelativeFilePath(userFilesPath & System.IO.Path.AltDirectorySeparatorChar & relativePath, game.OperatingSystem)
                                c.Template = configTemplate
                                c.Save()
                            End If
                        End If
                    Next

                    ' game.Mods loads and caches the mods just saved; the Mods permission is
                    ' granted when at least one exists.
                    If game.Mods.Count > 0 Then
                        ' Mods are enabled, enable permissions
                        Dim perm As New GamePermission()
                        perm.GameId = game.GameId
                        perm.PermissionKey = "Mods"
                        perm.SubAdminAccess = True
                        perm.ResellerAccess = True
                        perm.UserAccess = True
                        perm.ResellerOverride = False
                        perm.Save()
                    End If

                End If

                Return game.GameId
            Catch
                ' Delete if new import
                If newObjectCreated Then
                    ' Delete removes the new game's child areas and row. If Delete itself throws,
                    ' that exception propagates in place of the original one.
                    game.Delete()
                End If
                Throw
            End Try

        End Function

        ''' <summary>
        ''' Renames old-format placeholders to current ones with case-sensitive String.Replace.
        ''' Script mode leaves %JOIN_IP% as it is; config mode also maps it to %IP%. Example:
        ''' "%INSTALLPATH%/srv" becomes "%INSTALL_FOLDER%/srv" in either mode. A Nothing value
        ''' throws NullReferenceException.
        ''' </summary>
        Public Shared Function UpdateV1Variables(ByVal value As String, ByVal script As Boolean) As String
            If script Then
                ' Basic Paths
                value = value.Replace("%INSTALL_PATH%", "%INSTALL_FOLDER%")
                value = value.Replace("%INSTALLPATH%", "%INSTALL_FOLDER%")
                value = value.Replace("%DEFAULT_APP_PATH%", "%GENERAL_CONFIG_FILES_FOLDER%")
                value = value.Replace("%GAME_INSTALL_FOLDER%", "%INSTALL_FOLDER_GAME%")
                value = value.Replace("%SERVER_PATH%", "%GENERAL_CONFIG_FILES_FOLDER%")
            Else
                ' Config
                value = value.Replace("%JOIN_IP%", "%IP%")
                value = value.Replace("%INSTALL_PATH%", "%INSTALL_FOLDER%")
                value = value.Replace("%INSTALLPATH%", "%INSTALL_FOLDER%")
                value = value.Replace("%DEFAULT_APP_PATH%", "%GENERAL_CONFIG_FILES_FOLDER%")
                value = value.Replace("%GAME_INSTALL_FOLDER%", "%INSTALL_FOLDER_GAME%")
                value = value.Replace("%SERVER_PATH%", "%GENERAL_CONFIG_FILES_FOLDER%")
            End If
            Return value
        End Function

        ''' <summary>
        ''' Turns an old-format numeric protocol id into a QueryProtocol name. Many ids share one
        ''' name, some return an empty string explicitly, and an id with no Case also returns an
        ''' empty string, which ImportV1Game stores as no protocol.
        ''' </summary>
        Private Shared Function GetQueryProtocolString(ByVal v1TypeId As Integer) As String
            Select Case v1TypeId
                Case 50
                    Return "BattlefieldV2"
                Case 51
                    Return "BattlefieldV2"
                Case 52
                    Return "BattlefieldBC2"
                Case 40
                    Return "BattlefieldV2"
                Case 28
                    Return "FarCry"
                Case 29
                    Return "CrysisWars"
                Case 1001
                    Return "ARMA2"
                Case 7
                    Return "FarCry"
                Case 105
                    Return "FarCry"
                Case 17
                    Return "Starmade"
                Case 110
                    Return "Starmade"
                Case 53
                    Return "BattlefieldV2"
                Case 54
                    Return "BattlefieldV2"
                Case 59
                    Return "CrysisWars"
                Case 67
                    Return "CrysisWars"
                Case 100
                    Return "CrysisWars"
                Case 15
                    Return "Source"
                Case 16
                    Return "Source"
                Case 39
                    Return "Source"
                Case 102
                    Return "Quake3body"
                Case 22
                    Return "Source"
                Case 75
                    Return "CrysisWars"
                Case 27
                    Return "CrysisWars"
                Case 34
                    Return "CrysisWars"
                Case 60
                    Return "BattlefieldV2"
                Case 76
                    Return "CrysisWars"
                Case 3
                    Return "Chivalry"
                Case 77
                    Return "CrysisWars"
                Case 78
                    Return "CrysisWars"
                Case 98
                    Return "EGS"
                Case 24
                    Return "CrysisWars"
                Case 6
                    Return "FarCry"
                Case 1002
                    Return "CallOfDuty4"
                Case 104
                    Return "CallOfDuty4"
                Case 61
                    Return "CrysisWars"
                Case 62
                    Return "CrysisWars"
                Case 45
                    Return "CrysisWars"
                Case 79
                    Return "CrysisWars"
                Case 4
                    Return "Chivalry"
                Case 38
                    Return "CrysisWars"
                Case 30
                    Return "FarCry"
                Case 43
                    Return "Terraria"
                Case 101
                    Return "CrysisWars"
                Case 44
                    Return "CrysisWars"
                Case 35
                    Return "CrysisWars"
                Case 36
                    Return "CrysisWars"
                Case 80
                    Return "CrysisWars"
                Case 81
                    Return "CrysisWars"
                Case 18
                    Return "Valve"
                Case 26
                    Return "Quake3body"
                Case 82
                    Return "Valve"
                Case 19
                    Return "Mumble"
                Case 20
                    Return "Mumble"
                Case 106
                    Return "Mumble"
                Case 21
                    Return "Mumble"
                Case 41
                    Return "CrysisWars"
                Case 42
                    Return "CrysisWars"
                Case 83
                    Return "Ventrilo"
                Case 63
                    Return "CrysisWars"
                Case 47
                    Return "CrysisWars"
                Case 97
                    Return "CrysisWars"
                Case 55
                    Return "CrysisWars"
                Case 56
                    Return "CrysisWars"
                Case 8
                    Return "FarCry"
                Case 64
                    Return "CrysisWars"
                Case 1
                    Return "AOC2"
                Case 2
                    Return "Chivalry"
                Case 0
                    Return "AOC2"
                Case 95
                    Return "CrysisWars"
                Case 96
                    Return "CrysisWars"
                Case 65
                    Return "CrysisWars"
                Case 66
                    Return "CrysisWars"
                Case 1000
                    Return "ARMA2"
                Case 85
                    Return "CrysisWars"
                Case 13
                    Return "AOC2"
                Case 99
                    Return "CrysisWars"
                Case 68
                    Return "CrysisWars"
                Case 103
                    Return "TeamSpeak3"
                Case 48
                    Return "CallOfDuty"
                Case 49
                    Return "CallOfDuty"
                Case 57
                    Return "CallOfDuty5"
                Case 58
                    Return "CrysisWars"
                Case 23
                    Return "CallOfDuty5"
                Case 12
                    Return "AlienSwarm"
                Case 37
                    Return "CrysisWars"
                Case 109
                    Return "CrysisWars"
                Case 32
                    Return "Quake3body"
                Case 33
                    Return "Quake3body"
                Case 111
                    Return "FarCry"
                Case 70
                    Return "CrysisWars"
                Case 94
                    Return "CrysisWars"
                Case 91
                    Return "CrysisWars"
                Case 92
                    Return "CrysisWars"
                Case 113
                    Return "CrysisWars"
                Case 90
                    Return "Rage"
                Case 112
                    Return "CrysisWars"
                Case 88
                    Return "CrysisWars"
                Case 87
                    Return "CrysisWars"
                Case 71
                    Return "CrysisWars"
                Case 72
                    Return "Starbound"
                Case 11
                    Return "CrysisWars"
                Case 25
                    Return "CrysisWars"
                Case 9
                    Return "AOC2"
                Case 10
                    Return "TeamSpeak3"
                Case 93
                    Return "CrysisWars"
                Case 46
                    Return "CrysisWars"
                Case 73
                    Return "CrysisWars"
                Case 14
                    Return "Ventrilo"
                Case 74
                    Return "CrysisWars"
                Case 1003
                    Return "Terraria"
                Case 1004
                    Return "Source"
                Case 69
                    Return "Valve"
                Case 1005
                    Return "CallOfDuty2"
                Case 1006
                    Return "Source"
                Case 1007
                    Return "Source"
                Case 1008
                    Return "Steam"
                Case 1011
                    Return "Minecraft"
                Case 1012
                    Return "Minecraft"
                Case 1010
                    Return ""
                Case 1009
                    Return "Minecraft"
                Case 5
                    Return ""
                Case 86
                    Return ""
                Case 108
                    Return ""
                Case 89
                    Return ""
                Case 31
                    Return ""
                Case 107
                    Return ""
                Case 84
                    Return ""
                Case 1013
                    Return "Source"
                Case 1014
                    Return "TerrariaFall"
                Case 1015
                    Return "ARMA2"
                Case Else
                    Return String.Empty
            End Select
        End Function

        ''' <summary>
        ''' Accepts three shapes of XML, chosen by the first table ReadXml produces: GameSettings
        ''' goes to ImportV1Game, TC_ExportInfo is refused, and anything else is treated as an
        ''' Export DataSet whose tables are written to the database through dbman section by
        ''' section, each gated by a GameImportFeatures flag in options.ImportFeatures. Returns the
        ''' GameId written to.
        ''' </summary>
        Public Shared Function Import(ByVal dbman As SolneZa.Interfaces.Database.IDatabaseProvider, ByVal gameXml As String, ByVal options As GameImportOptions) As Integer
            Using ds As New System.Data.DataSet()
                Using sr As New StringReader(gameXml)
                    ' DTD processing is prohibited and no resolver is set, so a document
                    ' containing a DTD makes ReadXml throw XmlException instead of processing it.
                    Dim settings As New System.Xml.XmlReaderSettings With {.DtdProcessing = System.Xml.DtdProcessing.Prohibit, .XmlResolver = Nothing}
                    Using xr As System.Xml.XmlReader = System.Xml.XmlReader.Create(sr, settings)
                        ds.ReadXml(xr)
                    End Using
                    sr.Close()
                End Using


                ' ds.Tables(0) throws when the XML produced no table. The GameSettings branch
                ' hands the raw text to ImportV1Game, which parses it again as an XmlDocument
                ' because it reads nodes rather than tables.
                If ds.Tables(0).TableName = "GameSettings" Then
                    Dim result As Integer = ImportV1Game(dbman, gameXml, options)
                    If result = -1 Then
                        Throw New Exception("No game was imported")
                    End If
                    Return result
                ElseIf ds.Tables(0).TableName = "TC_ExportInfo" Then
                    ' A service-only export is written to "_Service.xml" in the temp folder,
                    ' replacing any earlier file of that name, and the path is reported in the
                    ' exception text.
                    Dim path As String = IO.Path.Combine(SolneZa.SDK.Utility.GetTempPath(), "_Service.xml")
                    IO.File.WriteAllText(path, gameXml)
                    Throw New Exception("The XML you are attempting to import is a service only export and is not compatible.  This file has been placed in your temp folder as: " & path)
                End If


                ' Add default condition options
                Dim newGame As Boolean = options.UpdateGameId < 1
                Dim gameId As Integer

                Try
                    Dim gameWhere As New SolneZa.Interfaces.Database.WhereList()
                    ' Game
                    If newGame Then
                        ' A throwaway Game only generates the new id; the game row itself is
                        ' inserted below from the imported row.
                        Dim g As New Game()
                        g.GenerateKey()
                        gameId = g.GameId
                        gameWhere.Add("GameId", gameId)
                    Else
                        gameId = options.UpdateGameId
                        gameWhere.Add("GameId", gameId)
                    End If

                    ' Make sure GameId is set in the XML
                    ds.Tables("GameHosting_Games").Rows(0)("GameId") = gameId

                    ' Set App Data
                    If Not SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.DcSettings) Then
                        ' Unless DcSettings is requested, the DCAllowGameEdit entry is removed
                        ' from the imported app_data; DcGameExport does the same for
                        ' DCAllowGameExport. CStr throws when app_data is DBNull.
                        Dim field As New SolneZa.SDK.Database.XmlField(CStr(ds.Tables("GameHosting_Games").Rows(0)("app_data")))
                        field.RemoveValue(String.Format("{0}.DCAllowGameEdit", PermissionKeyName))
                        ds.Tables("GameHosting_Games").Rows(0)("app_data") = field.ToString()
                    End If
                    If Not SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.DcGameExport) Then
                        Dim field As New SolneZa.SDK.Database.XmlField(CStr(ds.Tables("GameHosting_Games").Rows(0)("app_data")))
                        field.RemoveValue(String.Format("{0}.DCAllowGameExport", PermissionKeyName))
                        ds.Tables("GameHosting_Games").Rows(0)("app_data") = field.ToString()
                    End If

                    If newGame Then
                        ' A new game's row is inserted; an existing one is updated where GameId
                        ' matches the target.
                        dbman.Insert("GameHosting_Games", ds.Tables("GameHosting_Games").Rows(0))
                    Else
                        dbman.Update("GameHosting_Games", ds.Tables("GameHosting_Games").Rows(0), gameWhere)
                    End If

                    ' dbman reports failures through GetLastError rather than throwing, so each
                    ' write is followed by this check, and the error is thrown so the Catch below
                    ' can undo a new game.
                    If dbman.GetLastError() IsNot Nothing Then
                        Throw dbman.GetLastError()
                    End If


                    Dim tn As String

                    ' Paths
                    tn = GamePaths.DataTableName
                    ' Each single-object area follows one pattern: when its flag is set and the
                    ' export contains its table, the target game's existing rows are deleted and
                    ' each exported row is inserted with GameId rewritten. With the flag off or
                    ' the table missing, the target's rows are left untouched.
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.FileSystem) AndAlso ds.Tables.Contains(tn) Then
                        dbman.Delete(tn, gameWhere)
                        For Each obRow As DataRow In ds.Tables(tn).Rows
                            obRow("GameId") = gameId
                            dbman.Insert(tn, obRow)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                    End If

                    ' General Config
                    tn = GameGeneralConfig.DataTableName
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.GeneralSettings) AndAlso ds.Tables.Contains(tn) Then
                        dbman.Delete(tn, gameWhere)
                        For Each obRow As DataRow In ds.Tables(tn).Rows
                            obRow("GameId") = gameId
                            ' ExcludeFromLoadBalancing is reset to 0 on each imported
                            ' general-config row that has the column.
                            If ds.Tables(tn).Columns.Contains("ExcludeFromLoadBalancing") Then
                                obRow("ExcludeFromLoadBalancing") = 0
                            End If
                            dbman.Insert(tn, obRow)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                    End If

                    ' Ports
                    tn = GamePorts.DataTableName
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.IpAndPorts) AndAlso ds.Tables.Contains(tn) Then
                        dbman.Delete(tn, gameWhere)
                        For Each obRow As DataRow In ds.Tables(tn).Rows
                            obRow("GameId") = gameId
                            dbman.Insert(tn, obRow)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                    End If

                    ' Command Lines
                    tn = GameCmdLines.DataTableName
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.CommandLines) AndAlso ds.Tables.Contains(tn) Then
                        dbman.Delete(tn, gameWhere)
                        For Each obRow As DataRow In ds.Tables(tn).Rows
                            obRow("GameId") = gameId
                            dbman.Insert(tn, obRow)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                    End If

                    ' Steam
                    tn = GameSteamConfig.DataTableName
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.SteamSettings) AndAlso ds.Tables.Contains(tn) Then
                        dbman.Delete(tn, gameWhere)
                        For Each obRow As DataRow In ds.Tables(tn).Rows
                            obRow("GameId") = gameId
                            dbman.Insert(tn, obRow)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                    End If

                    ' Punkbuster
                    tn = GamePunkbusterConfig.DataTableName
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.PunkbusterSettings) AndAlso ds.Tables.Contains(tn) Then
                        dbman.Delete(tn, gameWhere)
                        For Each obRow As DataRow In ds.Tables(tn).Rows
                            obRow("GameId") = gameId
                            dbman.Insert(tn, obRow)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                    End If

                    ' V2
                    tn = "GameHosting_Games_Identity"
                    ' These GameHosting_Games_* tables are named by literal strings rather than a
                    ' DataTableName constant but follow the same delete-then-insert pattern under
                    ' their own flags.
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.RunAs) AndAlso ds.Tables.Contains(tn) Then
                        dbman.Delete(tn, gameWhere)
                        For Each obRow As DataRow In ds.Tables(tn).Rows
                            obRow("GameId") = gameId
                            dbman.Insert(tn, obRow)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                    End If

                    tn = "GameHosting_Games_TextConsole"
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.TextConsole) AndAlso ds.Tables.Contains(tn) Then
                        dbman.Delete(tn, gameWhere)
                        For Each obRow As DataRow In ds.Tables(tn).Rows
                            obRow("GameId") = gameId
                            dbman.Insert(tn, obRow)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                    End If

                    tn = "GameHosting_Games_WebConsole"
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.WebConsole) AndAlso ds.Tables.Contains(tn) Then
                        dbman.Delete(tn, gameWhere)
                        For Each obRow As DataRow In ds.Tables(tn).Rows
                            obRow("GameId") = gameId
                            dbman.Insert(tn, obRow)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                    End If

                    tn = "GameHosting_Games_GameTrackerDotCom"
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.GameTracker) AndAlso ds.Tables.Contains(tn) Then
                        dbman.Delete(tn, gameWhere)
                        For Each obRow As DataRow In ds.Tables(tn).Rows
                            obRow("GameId") = gameId
                            dbman.Insert(tn, obRow)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                    End If

                    tn = "GameHosting_Games_FastDownload"
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.FastDownload) AndAlso ds.Tables.Contains(tn) Then
                        dbman.Delete(tn, gameWhere)
                        For Each obRow As DataRow In ds.Tables(tn).Rows
                            obRow("GameId") = gameId
                            dbman.Insert(tn, obRow)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                    End If

                    ' Feature Permissions
                    tn = "SDK_Permissions"
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.FeaturePermissions) AndAlso ds.Tables.Contains(tn) Then
                        ' Permission rows are keyed by SourceKey, the Game type name, and SourceId
                        ' rather than GameId, so the delete uses its own WhereList and each row
                        ' gets SourceId set to the target id.
                        Dim wl As New SolneZa.Interfaces.Database.WhereList
                        wl.Add("SourceKey", GetType(Game).ToString())
                        wl.Add("SourceId", gameId)
                        dbman.Delete(tn, wl)
                        For Each obRow As DataRow In ds.Tables(tn).Rows
                            obRow("SourceId") = gameId
                            dbman.Insert(tn, obRow)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next

                        ' SDK_AppData is imported only together with FeaturePermissions.
                        ' Game-keyed and "Service_{id}" entries are deleted first; then rows whose
                        ' SourceKey is the Game type get the bare id and other keys get
                        ' "Service_{id}", as Export wrote them. Example: target 55 gives 55 or
                        ' "Service_55". A set DefaultValueSourceId is remapped the same way.
                        tn = "SDK_AppData"

                        If ds.Tables.Contains(tn) Then
                            dbman.Delete(tn, wl)
                            Dim wlFields As New SolneZa.Interfaces.Database.WhereList
                            wlFields.Add("SourceKey", GetType(Service).ToString())
                            wlFields.Add("SourceId", String.Format("Service_{0}", gameId))
                            dbman.Delete(tn, wlFields)
                            For Each obRow As DataRow In ds.Tables(tn).Rows
                                If obRow("SourceKey").ToString() = GetType(Game).ToString() Then
                                    obRow("SourceId") = gameId
                                Else
                                    obRow("SourceId") = String.Format(String.Format("Service_{0}", gameId))
                                End If
                                If Not IsDBNull(obRow("DefaultValueSourceId")) AndAlso Not String.IsNullOrEmpty(CStr(obRow("DefaultValueSourceId"))) Then
                                    If obRow("DefaultValueSourceKey").ToString() = GetType(Game).ToString() Then
                                        obRow("DefaultValueSourceId") = gameId
                                    Else
                                        obRow("DefaultValueSourceId") = String.Format(String.Format("Service_{0}", gameId))
                                    End If
                                End If
                                dbman.Insert(tn, obRow)
                                If dbman.GetLastError() IsNot Nothing Then
                                    Throw dbman.GetLastError()
                                End If
                            Next
                        End If
                    End If

                    ' Variables
                    tn = "SDK_CustomVariables"
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.Variables) AndAlso ds.Tables.Contains(tn) Then
                        ' Custom variable rows are matched by a GameId column here, unlike
                        ' permissions, which use SourceKey and SourceId.
                        dbman.Delete(tn, gameWhere)
                        For Each obRow As DataRow In ds.Tables(tn).Rows
                            obRow("GameId") = gameId

                            If newGame Then
                                ' Generating a new ID so that this isn't a constant value for exported Services
                                Try
                                    ' A row whose app_data is DBNull or not readable as an
                                    ' XmlField makes this Try fail, and the row is then inserted
                                    ' with its app_data unchanged.
                                    Dim field As New SolneZa.SDK.Database.XmlField(CStr(obRow("app_data")))
                                    field("GuidMap") = System.Guid.NewGuid().ToString()
                                    obRow("app_data") = field.ToString()
                                Catch
                                    ' Didn't exist before, keep going.
                                End Try
                            End If

                            dbman.Insert(tn, obRow)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                    End If

                    ' V1 Variable Config
                    tn = "TC_Variables_Config"
                    ' Rows with ServiceId 0 or DBNull are unmapped and follow
                    ' CustomVariablesViews; rows with ServiceId above 0 are mapped and follow
                    ' Variables. Each flag deletes only its own class of existing rows.
                    Dim importVariableConfig As Boolean = SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.CustomVariablesViews)
                    Dim importMappedVariableConfigs As Boolean = SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.Variables)
                    If (importVariableConfig OrElse importMappedVariableConfigs) AndAlso ds.Tables.Contains(tn) Then
                        Dim configIds As New List(Of Integer)()
                        If importVariableConfig Then
                            ' If we are importing variables, we have to delete all those that do not exist
                            Dim deleteWl As New SolneZa.Interfaces.Database.WhereList
                            deleteWl.Add("GameId", gameId)
                            deleteWl.Add("ServiceId", 0)
                            dbman.Delete(tn, deleteWl)
                        End If
                        If importMappedVariableConfigs Then
                            ' If we are importing variables, we have to delete all those that do not exist
                            Dim deleteWl As New SolneZa.Interfaces.Database.WhereList
                            deleteWl.Add("GameId", gameId)
                            deleteWl.Add("ServiceId", SolneZa.Interfaces.Database.ColumnOperator.GreaterThan, 0)
                            dbman.Delete(tn, deleteWl)
                        End If

                        ' Exports without ServiceId get the column filled with 0, so all of their
                        ' rows count as unmapped.
                        If Not ds.Tables(tn).Columns.Contains("ServiceId") Then
                            ' Column does not exist, add it w/ default value to all rows
                            ds.Tables(tn).Columns.Add("ServiceId", GetType(Integer))
                            For Each r As DataRow In ds.Tables(tn).Rows
                                r("ServiceId") = 0
                            Next
                        End If
                        For Each r As DataRow In ds.Tables(tn).Rows
                            Dim doImport As Boolean = False
                            If IsDBNull(r("ServiceId")) OrElse CInt(r("ServiceId")) = 0 Then
                                ' Not Mapped Variable
                                doImport = importVariableConfig
                            Else
                                ' Mapped Variable
                                doImport = importMappedVariableConfigs
                            End If
                            If doImport Then
                                ' Add to cache data set
                                r("GameId") = gameId
                                dbman.Insert(tn, r)
                                If dbman.GetLastError() IsNot Nothing Then
                                    Throw dbman.GetLastError()
                                End If
                                ' ConfigIds of inserted rows are collected so that TC_AppData
                                ' below brings in only entries for configs actually imported.
                                configIds.Add(CInt(r("ConfigId")))
                            End If
                        Next

                        tn = "TC_AppData"
                        If ds.Tables.Contains(tn) Then
                            ' V1 AppData for Configs (var config, config files)
                            Dim wlFields As New SolneZa.Interfaces.Database.WhereList
                            wlFields.Add("SourceKey", GetType(GameConfigFile).ToString())
                            wlFields.Add("SourceId", SolneZa.Interfaces.Database.ColumnOperator.[Like], String.Format("{0}_", gameId))
                            wlFields.Add("ItemId", SolneZa.Interfaces.Database.ColumnOperator.[In], configIds.ToArray())
                            dbman.Delete(tn, wlFields)
                            For Each r As DataRow In ds.Tables(tn).Rows
                                If configIds.Contains(CInt(r("ItemId"))) Then
                                    ' Example: target 40 with imported ConfigId 7 gives the
                                    ' TC_AppData row SourceId "40_7"; rows whose ItemId was not
                                    ' imported are skipped.
                                    r("SourceId") = String.Format("{0}_{1}", gameId, r("ItemId"))
                                    dbman.Insert(tn, r)
                                    If dbman.GetLastError() IsNot Nothing Then
                                        Throw dbman.GetLastError()
                                    End If
                                End If
                            Next
                        End If

                    End If

                    ' V2 Variable Config
                    Dim importAllVariableConfigs As Boolean = SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.Variables) OrElse SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.CustomVariablesViews)
                    Dim importVariableFormData As Boolean = SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.CustomVariablesViews)
                    Dim importVariableFormItemCfgData As Boolean = True

                    tn = "GameHosting_GameVariableConfigs"

                    ' In V2, we us the same disable table so the lists will overlap and we will want to process it with both switches.
                    If (importAllVariableConfigs Or importVariableFormData) AndAlso ds.Tables.Contains(tn) Then

                        ' Don't replace, just insert otherwise we could blank out local values
                        If importAllVariableConfigs Then
                            ' Delete server variables
                            Dim deleteWl As New SolneZa.Interfaces.Database.WhereList
                            deleteWl.Add("GameId", gameId)
                            deleteWl.Add("ServiceId", 0)
                            deleteWl.Add("GameId1", 0)
                            dbman.Delete(tn, deleteWl)
                        End If

                        If importVariableFormData Then
                            ' Delete the current mapped configurations (service priority)
                            Dim deleteWl As New SolneZa.Interfaces.Database.WhereList
                            deleteWl.Add("GameId", gameId)
                            deleteWl.Add("ServiceId", SolneZa.Interfaces.Database.ColumnOperator.GreaterThan, 0)
                            deleteWl.Add("GameId1", 0)
                            dbman.Delete(tn, deleteWl)
                        End If

                        ' Because importVariableFormItemCfgData is True, existing rows with
                        ' ServiceId 0 and GameId1 above 0 are deleted whenever this section runs.
                        If importVariableFormItemCfgData Then
                            ' Delete all mapped variables where there isn't a cfg
                            Dim deleteWl As New SolneZa.Interfaces.Database.WhereList
                            deleteWl.Add("GameId", gameId)
                            deleteWl.Add("ServiceId", 0)
                            deleteWl.Add("GameId1", SolneZa.Interfaces.Database.ColumnOperator.GreaterThan, 0)
                            dbman.Delete(tn, deleteWl)
                        End If

                        ' Just in case the older ones don't export the column.
                        If Not ds.Tables(tn).Columns.Contains("GameId1") Then
                            ' Older exports without GameId1 get the column with DBNull values,
                            ' which the loop below treats as server rows.
                            ds.Tables(tn).Columns.Add("GameId1", GetType(Integer))
                        End If

                        For Each r As DataRow In ds.Tables(tn).Rows
                            ' Determine Import or not importing

                            Dim doImport As Boolean = False
                            ' Check Service Id
                            ' Updated export to remove the Game-Game reference.
                            If Not IsDBNull(r("ServiceId")) AndAlso CInt(r("ServiceId")) > 0 Then
                                ' Service Condition
                                doImport = importVariableFormData
                            ElseIf Not IsDBNull(r("GameId1")) AndAlso CInt(r("GameId1")) > 0 Then
                                ' Game Condition
                                doImport = importVariableFormItemCfgData
                            Else
                                ' Server Condition
                                doImport = importAllVariableConfigs
                            End If
                            If doImport Then
                                ' Add to cache data set
                                r("GameId") = gameId
                                ' Imported rows get GameId1 0. Example: a row with ServiceId 0 and
                                ' GameId1 12 is inserted with the target GameId and GameId1 0.
                                r("GameId1") = 0
                                dbman.Insert(tn, r)
                                If dbman.GetLastError() IsNot Nothing Then
                                    Throw dbman.GetLastError()
                                End If

                            End If
                        Next
                    End If

                    ' Custom Fields
                    tn = "TC_Variables"
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.CustomFields) AndAlso ds.Tables.Contains(tn) Then
                        dbman.Delete(tn, gameWhere)
                        ' Exports without Sort get the column, and any DBNull Sort is set to 0
                        ' before insert.
                        If Not ds.Tables(tn).Columns.Contains("Sort") Then
                            ' Column does not exist, add it w/ default value to all rows
                            ds.Tables(tn).Columns.Add("Sort", GetType(Integer))
                        End If
                        For Each r As DataRow In ds.Tables(tn).Rows
                            ' Add to cache data set
                            r("GameId") = gameId
                            If IsDBNull(r("Sort")) Then
                                r("Sort") = 0
                            End If
                            dbman.Insert(tn, r)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If

                        Next
                    End If

                    ' Extra xml data
                    tn = "TC_ExtraData"
                    ' Extra data needs both the ExtraData and Variables flags. The V1_TC_ExtraData
                    ' cache is cleared after the inserts so later reads see the new rows.
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.ExtraData) AndAlso ds.Tables.Contains(tn) AndAlso SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.Variables) Then
                        dbman.Delete(tn, gameWhere)
                        For Each r As DataRow In ds.Tables(tn).Rows
                            ' Add to cache data set
                            r("GameId") = gameId
                            dbman.Insert(tn, r)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                        SolneZa.SDK.Cache.ClearCache("V1_TC_ExtraData")
                    End If

                    ' Config Files
                    tn = "TC_Variables_Array_XML_Struct"

                    ' Existing rows with UseGeneralConfig 0 are replaced when ModConfigFiles is
                    ' set, and rows with any other UseGeneralConfig when ConfigurationFiles is
                    ' set. On insert, a row with UseGeneralConfig above 0 follows
                    ' ConfigurationFiles, and a row with both UseGeneralConfig and IsModConfig
                    ' zero or DBNull follows ModConfigFiles.
                    Dim importStdCf As Boolean = SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.ConfigurationFiles)
                    Dim importModCf As Boolean = SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.ModConfigFiles)
                    If (importModCf OrElse importStdCf) AndAlso ds.Tables.Contains(tn) Then
                        If importModCf Then
                            ' Updating V1 ones only
                            Dim delWl As New SolneZa.Interfaces.Database.WhereList
                            delWl.Add("GameId", gameId)
                            delWl.Add("UseGeneralConfig", 0)
                            delWl.Add("IsModConfig", 0)
                            dbman.Delete(tn, delWl)
                        End If
                        If importStdCf Then
                            ' Updating V1 ones only
                            Dim delWl As New SolneZa.Interfaces.Database.WhereList
                            delWl.Add("GameId", gameId)
                            delWl.Add("UseGeneralConfig", SolneZa.Interfaces.Database.ColumnOperator.Different, 0)
                            delWl.Add("IsModConfig", 0)
                            dbman.Delete(tn, delWl)
                        End If
                        If Not ds.Tables(tn).Columns.Contains("IsModConfig") Then
                            ' Column does not exist, add it w/ default value to all rows
                            ds.Tables(tn).Columns.Add("IsModConfig", GetType(Integer))
                        End If
                        For Each r As DataRow In ds.Tables(tn).Rows
                            Dim whereUpdate As Boolean = False
                            If Not IsDBNull(r("UseGeneralConfig")) AndAlso CInt(r("UseGeneralConfig")) > 0 Then
                                whereUpdate = importStdCf
                            ElseIf Not IsDBNull(r("IsModConfig")) AndAlso CInt(r("IsModConfig")) > 0 Then
                                whereUpdate = importStdCf
                            Else
                                whereUpdate = importModCf
                            End If
                            If whereUpdate Then
                                ' Add to cache data set
                                r("GameId") = gameId
                                dbman.Insert(tn, r)
                                If dbman.GetLastError() IsNot Nothing Then
                                    Throw dbman.GetLastError()
                                End If
                            End If
                        Next
                    End If

                    ' Scripts
                    tn = Constants.DataTables.Objects.Scripts

                    ' resetScriptDeletedFlag is fixed True, so whenever this section runs,
                    ' existing rows with ScriptType 0 and IsDeleted above 0 are deleted and
                    ' exported rows of that kind inserted. Rows with ScriptType above 0 follow
                    ' CustomScripts, and the remaining rows follow ModScripts.
                    Dim importStdScripts As Boolean = SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.CustomScripts)
                    Dim importModScripts As Boolean = SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.ModScripts)
                    Dim resetScriptDeletedFlag As Boolean = True
                    If (importModScripts OrElse importStdScripts) AndAlso ds.Tables.Contains(tn) Then

                        ' Delete the scripts exported (reset)
                        If importModScripts Then
                            Dim deleteWl As New SolneZa.Interfaces.Database.WhereList
                            deleteWl.Add("GameId", gameId)
                            deleteWl.Add("ScriptType", 0)
                            deleteWl.Add("IsDeleted", 0)
                            dbman.Delete(tn, deleteWl)
                        End If

                        If importStdScripts Then
                            Dim deleteWl As New SolneZa.Interfaces.Database.WhereList
                            deleteWl.Add("GameId", gameId)
                            deleteWl.Add("ScriptType", SolneZa.Interfaces.Database.ColumnOperator.GreaterThan, 0)
                            deleteWl.Add("IsDeleted", 0)
                            dbman.Delete(tn, deleteWl)
                        End If

                        If resetScriptDeletedFlag Then
                            Dim deleteWl As New SolneZa.Interfaces.Database.WhereList
                            deleteWl.Add("GameId", gameId)
                            deleteWl.Add("ScriptType", 0)
                            deleteWl.Add("IsDeleted", SolneZa.Interfaces.Database.ColumnOperator.GreaterThan, 0)
                            dbman.Delete(tn, deleteWl)
                        End If

                        ' Exports without IsDeleted get a DBNull column, so their ScriptType 0
                        ' rows follow ModScripts.
                        If Not ds.Tables(tn).Columns.Contains("IsDeleted") Then
                            ' Column does not exist, add it w/ default value to all rows
                            ds.Tables(tn).Columns.Add("IsDeleted", GetType(Integer))
                        End If
                        For Each r As DataRow In ds.Tables(tn).Rows
                            Dim whereUpdate As Boolean = False
                            If Not IsDBNull(r("ScriptType")) AndAlso CInt(r("ScriptType")) > 0 Then
                                whereUpdate = importStdScripts
                            ElseIf Not IsDBNull(r("IsDeleted")) AndAlso CInt(r("IsDeleted")) > 0 Then
                                whereUpdate = resetScriptDeletedFlag
                            Else
                                whereUpdate = importModScripts
                            End If
                            If whereUpdate Then
                                ' Add to cache data set
                                r("GameId") = gameId
                                dbman.Insert(tn, r)
                                If dbman.GetLastError() IsNot Nothing Then
                                    Throw dbman.GetLastError()
                                End If
                            End If
                        Next
                    End If

                    tn = Constants.DataTables.Objects.GameFiles
                    ' All existing game-file rows of the target are replaced, and IsModFile
                    ' defaults to 0 for rows that lack it.
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.Updates) AndAlso ds.Tables.Contains(tn) Then
                        Dim delWl As New SolneZa.Interfaces.Database.WhereList
                        delWl.Add("GameId", gameId)
                        dbman.Delete(tn, delWl)
                        If Not ds.Tables(tn).Columns.Contains("IsModFile") Then
                            ' Column does not exist, add it w/ default value to all rows
                            ds.Tables(tn).Columns.Add("IsModFile", GetType(Integer))
                        End If
                        For Each r As DataRow In ds.Tables(tn).Rows
                            ' Add to cache data set
                            r("GameId") = gameId
                            If IsDBNull(r("IsModFile")) Then
                                r("IsModFile") = 0
                            End If
                            dbman.Insert(tn, r)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                    End If

                    ' Import DbCommands
                    tn = Constants.DataTables.Objects.DatabaseCommands
                    ' After DbCommands, TaskSchedulerTasks and Keys are inserted, each area's
                    ' cache is cleared so later reads load the new rows from the database.
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.DbCommands) AndAlso ds.Tables.Contains(tn) Then
                        Dim wl As New SolneZa.Interfaces.Database.WhereList
                        wl.Add("GameId", gameId)
                        dbman.Delete(tn, wl)
                        For Each r As DataRow In ds.Tables(tn).Rows
                            ' Add to cache data set
                            r("GameId") = gameId
                            dbman.Insert(tn, r)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                        SolneZa.SDK.Cache.ClearCache(Constants.CacheNames.DbCommands)
                    End If

                    ' Import TaskScheduler Tasks
                    tn = Constants.DataTables.Objects.TaskSchedulerTasks
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.TaskSchedulerTasks) AndAlso ds.Tables.Contains(tn) Then
                        Dim wl As New SolneZa.Interfaces.Database.WhereList
                        wl.Add("GameId", gameId)
                        dbman.Delete(tn, wl)
                        For Each r As DataRow In ds.Tables(tn).Rows
                            ' Add to cache data set
                            r("GameId") = gameId
                            dbman.Insert(tn, r)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                        SolneZa.SDK.Cache.ClearCache(Constants.CacheNames.TaskSchedulerTasks)
                    End If

                    tn = Constants.DataTables.Objects.GameKeys
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.Keys) AndAlso ds.Tables.Contains(tn) Then
                        Dim wl As New SolneZa.Interfaces.Database.WhereList
                        wl.Add("GameId", gameId)
                        dbman.Delete(tn, wl)
                        For Each r As DataRow In ds.Tables(tn).Rows
                            ' Add to cache data set
                            r("GameId") = gameId
                            dbman.Insert(tn, r)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                        SolneZa.SDK.Cache.ClearCache(Constants.CacheNames.GameKeys)
                    End If

                    tn = Constants.DataTables.Objects.Links
                    ' Links replace the target's rows the same way, with IsModFile added and
                    ' defaulted to 0 when the export lacks it.
                    If SolneZa.SDK.Misc.Flags.ContainsFlag(options.ImportFeatures, GameImportFeatures.CustomLinks) AndAlso ds.Tables.Contains(tn) Then
                        Dim wl As New SolneZa.Interfaces.Database.WhereList
                        wl.Add("GameId", gameId)
                        dbman.Delete(tn, wl)

                        If Not ds.Tables(tn).Columns.Contains("IsModFile") Then
                            ' Column does not exist, add it w/ default value to all rows
                            ds.Tables(tn).Columns.Add("IsModFile", GetType(Integer))
                        End If

                        For Each r As DataRow In ds.Tables(tn).Rows
                            ' Add to cache data set
                            If IsDBNull(r("IsModFile")) Then
                                r("IsModFile") = 0
                            End If
                            r("GameId") = gameId
                            dbman.Insert(tn, r)
                            If dbman.GetLastError() IsNot Nothing Then
                                Throw dbman.GetLastError()
                            End If
                        Next
                    End If
                Catch
                    ' Only a new game whose row was actually inserted is undone; Find confirms
                    ' that before Delete removes the child areas too. An existing game being
                    ' updated keeps whatever the import had written before the failure.
                    If newGame And gameId > 0 Then
                        Dim g As New Game()
                        g.GameId = gameId
                        If g.Find() Then
                            g.Delete()
                        End If
                    End If
                    Throw
                End Try

                Return gameId
            End Using

        End Function

        Public Shared Function GetGames() As SolneZa.SDK.Objects.ObjectList
            Return GetGames(String.Empty)
        End Function

        ''' <summary>
        ''' Example: "craft" is searched as "%craft%", while "craft%" or "%craft" is used as given;
        ''' an empty or Nothing search returns all games. Only a leading or trailing % counts, so
        ''' "cr%ft" is wrapped to "%cr%ft%".
        ''' </summary>
        Public Shared Function GetGames(ByVal nameSearch As String) As SolneZa.SDK.Objects.ObjectList
            Dim wl As New SolneZa.Interfaces.Database.WhereList
            If Not String.IsNullOrEmpty(nameSearch) Then
                If nameSearch.EndsWith("%") Or nameSearch.StartsWith("%") Then
                    wl.Add("Name", SolneZa.Interfaces.Database.ColumnOperator.[Like], nameSearch)
                Else
                    wl.Add("Name", SolneZa.Interfaces.Database.ColumnOperator.[Like], String.Format("%{0}%", nameSearch))
                End If
            End If

            Dim result As New SolneZa.SDK.Objects.ObjectList()
            Return (New Game()).GetObjectList(wl)
        End Function

        Public Shared Function GetGames(ByVal operatingSystem As SolneZa.SDK.Objects.OperatingSystem) As SolneZa.SDK.Objects.ObjectList
            Dim result As New SolneZa.SDK.Objects.ObjectList()
            Dim g As New Game()
            Dim where As New SolneZa.Interfaces.Database.WhereList()
            ' Filters on the stored integer form of the enum, the same form the OperatingSystem
            ' setter writes.
            Dim os As Integer = operatingSystem
            where.Add("OperatingSystem", os)
            Return g.GetObjectList(where)
        End Function

        Public Shared Function GetGameTemplates() As SolneZa.SDK.Objects.ObjectList
            Dim result As New SolneZa.SDK.Objects.ObjectList()
            Dim g As New Game()
            Dim where As New SolneZa.Interfaces.Database.WhereList()
            ' Templates are the games whose IsTemplate column holds 1.
            where.Add("IsTemplate", SolneZa.Interfaces.Database.ColumnOperator.Equal, 1)
            Return g.GetObjectList(where)
        End Function

        Public Shared Function GetSelectedGame() As Game
            ' Returns the game named by the request's GameId query string, cached in
            ' PageLoadVariables for the rest of the request. A missing or non-numeric id returns
            ' Nothing and is not cached, so the next call reads the query string again; an id with
            ' no game throws from the Game constructor. HttpContext.Current must exist when
            ' nothing is cached yet.
            Dim plv As Hashtable = SolneZa.SDK.Utility.PageLoadVariables
            If (plv Is Nothing) Then Return Nothing

            If plv(PageLoadVarGame) Is Nothing Then
                ' Grab the GameId from the querystring
                Dim gameId As String = System.Web.HttpContext.Current.Request.QueryString("GameId")

                ' Ensure we have a GameId from the queryString
                If gameId IsNot Nothing AndAlso IsNumeric(gameId) Then
                    plv(PageLoadVarGame) = New Game(CInt(gameId))
                    Return plv(PageLoadVarGame)
                Else
                    ' No GameId in queryString return nothing
                    Return Nothing
                End If
            Else
                Return plv(PageLoadVarGame)
            End If
        End Function

        Public Shared Function GetSelectedGameCustomVariable() As SolneZa.SDK.Objects.CustomVariable
            ' PageLoadVariables must not be Nothing here. An empty GameId falls back to
            ' GetSelectedGame, which reads the same query string and so yields a game only when
            ' one was already cached for this request. Missing or non-numeric ids return Nothing
            ' without caching.
            Dim plv As Hashtable = SolneZa.SDK.Utility.PageLoadVariables
            If (plv(PageLoadVarGameCustomVariable) Is Nothing) Then
                Dim gameId As String = System.Web.HttpContext.Current.Request.QueryString("GameId")
                If String.IsNullOrEmpty(gameId) AndAlso GetSelectedGame() IsNot Nothing Then gameId = CStr(GetSelectedGame().GameId)
                Dim variableId As String = System.Web.HttpContext.Current.Request.QueryString("VariableId")
                If gameId IsNot Nothing AndAlso variableId IsNot Nothing AndAlso IsNumeric(gameId) AndAlso IsNumeric(variableId) Then
                    plv(PageLoadVarGameCustomVariable) = New SolneZa.SDK.Objects.CustomVariable(GetType(Game).ToString, gameId, CInt(variableId))
                    Return plv(PageLoadVarGameCustomVariable)
                Else
                    ' No ids in queryString return nothing
                    Return Nothing
                End If
            Else
                Return plv(PageLoadVarGameCustomVariable)
            End If
        End Function
#End Region

#Region "Overridden Methods"
        Protected Overrides Sub ValidateKeys()
            ' GameId must be above 0; the -1 set by the parameterless constructor fails until a
            ' key is generated or assigned.
            If Me.GameId <= 0 Then
                Throw New ArgumentOutOfRangeException("GameId")
            End If
        End Sub

        ''' <summary>
        ''' Runs only when RowStatus is InsertOnly and the game is not a template. It refuses the
        ''' save when any gsp_Services row (the services table) references this GameId. The constructor sets
        ''' AlwaysSave, so the check applies only after RowStatus is changed.
        ''' </summary>
        Protected Overrides Sub ValidateDataFields()
            ' Runs only for RowStatus DataModified on a game that is not a template: such a save
            ' is refused when any gsp_Services row has this GameId. A database manager is created
            ' when the object has none.
            If Me.RowStatus = SolneZa.SDK.Objects.RowStatus.DataModified And Not Me.IsTemplate Then
                ' Make sure this isn't being used by a service
                Dim dbman As SolneZa.Interfaces.Database.IDatabaseProvider = Me.GetDatabaseManager()
                If dbman Is Nothing Then dbman = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
                Dim tables As New SolneZa.Interfaces.Database.TableList()
                tables.Add("gsp_Services")
                Dim where As New SolneZa.Interfaces.Database.WhereList()
                where.Add("GameId", GameId)
                If dbman.TableSelect(tables, where).Rows.Count > 0 Then
                    Throw New System.Exception(Resources.Objects.Game.Message_SaveErrorTemplateInUse)
                End If
            End If
        End Sub


        ''' <summary>
        ''' Returns the TemplateGameId stored for this game and area key, or 0. The first FindByKey
        ''' is a probe: if it throws, the GameTemplates map cache is cleared and the list loaded
        ''' again before the real lookup, which may then throw. The list is loaded once per
        ''' instance, so templates added afterwards are not seen by it.
        ''' </summary>
        Private Function GetTemplate(ByVal key As String) As Integer
            If _gameTemplate Is Nothing Then
                _gameTemplate = GameTemplate.GetGameTemplates(Me.GameId)
            End If
            Try
                _gameTemplate.FindByKey(Me.GameId, key)
            Catch
                SolneZa.SDK.Cache.ClearCache(String.Format(Constants.CacheNames.GameTemplatesMap, (New GameTemplate).GetType().ToString()))
                _gameTemplate = GameTemplate.GetGameTemplates(Me.GameId)
            End Try
            Dim template As GameTemplate = _gameTemplate.FindByKey(Me.GameId, key)
            If template Is Nothing Then
                Return 0
            Else
                Return template.TemplateGameId
            End If
        End Function

        ''' <summary>
        ''' Throws when services reference this game or another game uses it as a template;
        ''' otherwise returns the base result. Delete calls this first, so these exceptions stop
        ''' it before any child record is removed.
        ''' </summary>
        Protected Overrides Function PreDelete() As Boolean
            ' Make sure this isn't associated with any services
            Dim lSrvs As SolneZa.SDK.Objects.ObjectList = Service.GetServicesByGameId(Me.GameId)
            ' Services are found through Service.GetServicesByGameId, while use as a template is
            ' checked with a direct query on GameTemplates.TemplateGameId, so a game whose
            ' settings another game borrows cannot be deleted.
            If lSrvs.Count > 0 Then
                Throw New System.Exception(Resources.Objects.Game.Message_DeleteErrorServicesExist)
            Else
                ' Make sure this isn't being used by a template
                Dim dbman As SolneZa.Interfaces.Database.IDatabaseProvider = Me.GetDatabaseManager()
                If dbman Is Nothing Then dbman = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
                Dim tables As New SolneZa.Interfaces.Database.TableList()
                tables.Add("GameTemplates")
                Dim where As New SolneZa.Interfaces.Database.WhereList()
                where.Add("TemplateGameId", GameId)
                If dbman.TableSelect(tables, where).Rows.Count > 0 Then
                    Throw New System.Exception(Resources.Objects.Game.Message_DeleteErrorTemplateInUse)
                Else

                    ' Returns True only when both checks pass and the base PreDelete agrees.
                    ' Delete ignores this return value, so only the exceptions above stop it.
                    If MyBase.PreDelete() Then
                        ' Don't save any changes since we are deleting
                        Return True
                    End If
                End If
            End If
            Return False
        End Function

        Public Overrides Function Delete() As Boolean
            ' Removes each child area listed below, each through its own object, most sharing this
            ' game's database manager, then the game row through the base Delete. Areas are
            ' removed by this game's own GameId, not a template's, so template games keep their
            ' rows.
            Dim dbman As SolneZa.Interfaces.Database.IDatabaseProvider = Me.GetDatabaseManager()
            If dbman Is Nothing Then dbman = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()

            ' Do pre delete
            PreDelete()

            ' Fast Download
            _fastDownload = New GameFastDownload()
            _fastDownload.GameId = GameId
            _fastDownload.SetDatabaseManager(dbman)
            If (_fastDownload.Find()) Then
                _fastDownload.Delete()
            End If


            ' Port
            _ports = New GamePorts()
            _ports.GameId = Me.GameId
            _ports.SetDatabaseManager(dbman)
            If _ports.Find Then
                _ports.Delete()
            End If

            ' Path
            _paths = New GamePaths(Me.OperatingSystem)
            _paths.GameId = Me.GameId
            _paths.SetDatabaseManager(dbman)
            If _paths.Find() Then
                _paths.Delete()
            End If

            ' General Config
            _generalConfig = New GameGeneralConfig()
            _generalConfig.GameId = Me.GameId
            _generalConfig.SetDatabaseManager(dbman)
            If _generalConfig.Find Then
                _generalConfig.Delete()
            End If

            ' Command Line
            _commandLines = New GameCmdLines()
            _commandLines.GameId = Me.GameId
            _commandLines.SetDatabaseManager(dbman)
            If _commandLines.Find Then
                _commandLines.Delete()
            End If

            ' Steam
            _steam = New GameSteamConfig()
            _steam.GameId = Me.GameId
            _steam.SetDatabaseManager(dbman)
            If _steam.Find Then
                _steam.Delete()
            End If

            ' Punkbuster
            _punkbuster = New GamePunkbusterConfig(Me.OperatingSystem)
            _punkbuster.GameId = Me.GameId
            _punkbuster.SetDatabaseManager(dbman)
            If _punkbuster.Find Then
                _punkbuster.Delete()
            End If

            ' Feature Permissions
            GamePermission.GetGamePermissions(Me.GameId).DeleteAll()

            ' Run As
            _identity = New GameIdentity()
            _identity.GameId = Me.GameId
            _identity.SetDatabaseManager(dbman)
            If _identity.Find() Then
                _identity.Delete()
            End If

            _textConsole = New GameTextConsole()
            _textConsole.GameId = Me.GameId
            _textConsole.SetDatabaseManager(dbman)
            If _textConsole.Find() Then
                _textConsole.Delete()
            End If

            _webConsole = New GameWebConsole()
            _webConsole.GameId = Me.GameId
            _webConsole.SetDatabaseManager(dbman)
            If _webConsole.Find() Then
                _webConsole.Delete()
            End If

            ' GameTracker.com
            _gametrackerDotCom = New GameTrackerConfig()
            _gametrackerDotCom.GameId = Me.GameId
            If _gametrackerDotCom.Find() Then
                _gametrackerDotCom.Delete()
            End If

            ' GameTemplates rows owned by this game are removed here; rows naming this game as the
            ' template were already refused by PreDelete.
            GameTemplate.GetGameTemplates(Me.GameId).DeleteAll()

            ' Query Monitoring
            _queryMonitoring = New GameQueryMonitoring()
            _queryMonitoring.GameId = Me.GameId
            _queryMonitoring.SetDatabaseManager(dbman)
            If _queryMonitoring.Find Then
                _queryMonitoring.Delete()
            End If

            ' Custom Variables
            SolneZa.SDK.Objects.CustomVariable.GetCustomVariables(Me.GetType().ToString(), CStr(Me.GameId)).DeleteAll()
            dbman.ExecuteNonQuery(String.Format("DELETE FROM [TC_Variables_Config] WHERE [GameId] = {0} AND [ConfigType] = 2", GameId))

            ' Config Files
            GameConfigFile.GetStandardConfigFiles(Me.GameId).DeleteAll()
            GameConfigFile.GetAllModConfigFiles(Me.GameId).DeleteAll()

            ' Scripts
            GameScript.GetStandardScripts(Me.GameId, True).DeleteAll()
            GameScript.GetAllModScripts(Me.GameId).DeleteAll()

            ' When deleting through GameUpdate objects throws, direct SQL removes TC_Scripts rows
            ' of ScriptType 1 and TC_Downloads rows with IsModFile 0 for this game; mods fall back
            ' the same way with ScriptType 2 and IsModFile 1. The original exception is discarded.
            Try
                ' Updates
                GameUpdate.GetUpdates(Me.GameId).DeleteAll()
            Catch
                dbman.ExecuteNonQuery(String.Format("DELETE FROM [TC_Scripts] WHERE [GameId] = {0} AND [ScriptType] = 1", GameId))
                dbman.ExecuteNonQuery(String.Format("DELETE FROM [TC_Downloads] WHERE [GameId] = {0} AND [IsModFile] = 0", GameId))
            End Try

            Try
                ' Mods
                GameMod.GetMods(Me.GameId).DeleteAll()
            Catch
                dbman.ExecuteNonQuery(String.Format("DELETE FROM [TC_Scripts] WHERE [GameId] = {0} AND [ScriptType] = 2", GameId))
                dbman.ExecuteNonQuery(String.Format("DELETE FROM [TC_Downloads] WHERE [GameId] = {0} AND [IsModFile] = 1", GameId))
            End Try

            ' Map Packs
            GameMapPack.GetMapPacks(Me.GameId).DeleteAll()

            ' Keys
            GameKey.GetKeys(Me.GameId).DeleteAll()

            ' Mail Templates
            Dim mtt As New GameMailTemplates()
            mtt.GameId = Me.GameId
            mtt.SetDatabaseManager(dbman)
            If (mtt.Find()) Then mtt.Delete()

            ' BukGet
            _bukGet = New GameBukGetConfig()
            _bukGet.GameId = Me.GameId
            _bukGet.SetDatabaseManager(dbman)
            If (_bukGet.Find()) Then _bukGet.Delete()

            ' Links
            GameLink.GetLinks(Me.GameId).DeleteAll()

            ' V1 Default Service Install
            Dim dv As String = SolneZa.SDK.Utility.GetDatabaseValue("AdminControlPanel", String.Empty)

            ' AdminControlPanel holds an encrypted XmlField. An empty stored value is left alone;
            ' otherwise the three entries for this GameId are removed, e.g. ServiceInstall_40,
            ' ServiceInstallId_40 and ServiceInstallType_40 for GameId 40, and the text is
            ' encrypted again and written back.
            If Not String.IsNullOrEmpty(dv) Then
                Dim xf As New SolneZa.SDK.Database.XmlField(SolneZa.SDK.Security.Encryption.DecryptString128Bit(dv))
                xf.RemoveValue(String.Format("ServiceInstall_{0}", GameId))
                xf.RemoveValue(String.Format("ServiceInstallId_{0}", GameId))
                xf.RemoveValue(String.Format("ServiceInstallType_{0}", GameId))
                SolneZa.SDK.Utility.SetDatabaseValue("AdminControlPanel", SolneZa.SDK.Security.Encryption.EncryptString128Bit(xf.ToString))
            End If

            ' The game row goes last, after its children have been removed.
            Return MyBase.Delete()
        End Function

        Protected Overrides Function PreSave() As Boolean
            ' A new game without stored permissions gets the default set before the base PreSave,
            ' so the first save writes it; later saves keep whatever AppData already holds.
            If Me.RowStatus = SolneZa.SDK.Objects.RowStatus.[New] AndAlso Not Me.AppData.HasValue("FileSystemPermissions") Then
                SetFileSystemPermissions(Me)
            End If
            Return MyBase.PreSave()
        End Function

        Protected Overrides Sub PostSave()
            MyBase.PostSave()

            ' Clears the service lists cached under the Service type after each save, so they are
            ' built again on their next read.
            SolneZa.SDK.Cache.ClearCache(Constants.CacheNames.ServiceLists & GetType(Service).ToString())
        End Sub

#End Region

#Region "Private Functions"
        Private Shared Sub SetFileSystemPermissions(ByVal game As Game)
            ' Builds a three-slot root permission array from a read-only Basic root entry and one
            ' Advanced sub-directory rule allowing read, write and delete with Filters
            ' "obj;resources", and stores it in AppData under FileSystemPermissions, where the
            ' FileSystemPermissions property reads it. It only sets AppData; PreSave relies on the
            ' following save, and ImportV1Game calls SaveAppDataColumn.
            Dim basePerm As New SolneZa.SDK.VirtualFileSystem.VirtualDirectorySecurity()
            Dim perms(2) As SolneZa.SDK.VirtualFileSystem.VirtualDirectorySecurity
            Dim subPerms(0) As SolneZa.SDK.VirtualFileSystem.VirtualDirectorySecurity
            Dim subPerm As New SolneZa.SDK.VirtualFileSystem.VirtualDirectorySecurity()
            basePerm.PermissionMode = SolneZa.SDK.VirtualFileSystem.PermissionMode.Basic
            basePerm.PermissionType = SolneZa.SDK.VirtualFileSystem.PermissionType.Root
            basePerm.Permissions = SolneZa.SDK.VirtualFileSystem.Permission.Read


            subPerm.PermissionMode = SolneZa.SDK.VirtualFileSystem.PermissionMode.Advanced
            subPerm.Permissions = (SolneZa.SDK.VirtualFileSystem.Permission.Read Or SolneZa.SDK.VirtualFileSystem.Permission.Write Or SolneZa.SDK.VirtualFileSystem.Permission.Delete)
            subPerm.PermissionType = SolneZa.SDK.VirtualFileSystem.PermissionType.SubDirectoryPath
            subPerm.ServerId = 0

            perms(0) = basePerm
            perms(0).ServerId = 1
            perms(0).RootPhysicalPath = "c:\solneza\usermirror"
            perms(0).VirtualDirectoryName = "manager"

            perms(1) = basePerm
            perms(1).ServerId = 2
            perms(1).RootPhysicalPath = "/var/solneza/usermirror"
            perms(1).VirtualDirectoryName = "linux"

            perms(2) = basePerm
            perms(2).ServerId = 3
            perms(2).RootPhysicalPath = "/var/solneza/usermirror"
            perms(2).VirtualDirectoryName = "linux"


            subPerms(0) = subPerm
            subPerms(0).Filters = "obj;resources"

            perms(0).AdditionalPermissions = subPerms
            perms(1).AdditionalPermissions = subPerms
            perms(2).AdditionalPermissions = subPerms

            game.AppData.SetObject("FileSystemPermissions", perms)
        End Sub

        Public Shared Function GetQueryPrivateRuleValues(queryProtocol As String) As String()
            ' Returns a two-item array whose item 0 becomes PrivateRuleName and item 1
            ' PrivateRuleValue in ImportV1Game. Several protocol names share one pair, and a name
            ' with no Case, including empty text, returns two empty strings.
            Dim proto As String() = {String.Empty, String.Empty}
            Select Case queryProtocol
                Case "Ventrilo", "Quake3body", "AOC2", "Battlefield2142"
                    proto(0) = "[II]94[II]165"
                    proto(1) = "Windows"
                Case "Terraria"
                    proto(0) = "[II]55[II]71"
                    proto(1) = "Windows"
                Case "FarCry"
                    proto(0) = "[II]11[II]21"
                    proto(1) = "Windows"
                Case "Starmade"
                    proto(0) = "[II]20762[II]4242"
                    proto(1) = "Windows"
                Case "BattlefieldBC2"
                    proto(0) = "[II]35[II]48"
                    proto(1) = "FEAR FilePipeVoting"
                Case "Chivalry"
                    proto(0) = "[II]2[II]18"
                    proto(1) = "Windows"
                Case "Source", "Steam"
                    proto(0) = "[II]11[II]21"
                    proto(1) = "Windows"
                Case "TeamSpeak3"
                    proto(0) = "[II]39[II]57[9]"
                    proto(1) = "PartyPoppers"
                Case "Minecraft"
                    proto(0) = ""
                    proto(1) = "Windows"
                Case "TerrariaFall"
                    proto(0) = "[II]1[II]25[II]50"
                    proto(1) = "cryzer"
            End Select
            Return proto
        End Function
#End Region

    End Class

End Namespace
