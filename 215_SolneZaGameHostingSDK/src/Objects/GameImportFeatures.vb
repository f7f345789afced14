Imports System.CodeDom.Compiler

Namespace Objects
''' <summary>
''' Flags to specify which features should be imported using the ImportGame automation function
''' </summary>
<Flags()>
Public Enum GameImportFeatures As Long

    ''' <summary>
    ''' Import file manager restrictions and specific game file restrictions
    ''' </summary>
    FileManager = 1

    ''' <summary>
    ''' Import system variable, paths and other related custom variable from the Game Installer
    ''' </summary>
    FileSystem = 2

    ''' <summary>
    ''' Import IP and port related custom variables from the Game Installer
    ''' </summary>
    IpAndPorts = 4

    ''' <summary>
    ''' Import all files and directories from the Game Installer
    ''' </summary>
    FilesAndDirectories = 8

    ''' <summary>
    ''' Import name, author, upload limit and other general settings from the Game Installer
    ''' </summary>
    GeneralSettings = 16

    ''' <summary>
    ''' Import command line data from the Game Installer
    ''' </summary>
    CommandLines = 32

    ''' <summary>
    ''' Import Steam related settings from the Game Installer, also imports the Steam related custom variables
    ''' </summary>
    SteamSettings = 64

    ''' <summary>
    ''' Import Punkbuster CVars/files from the game installer
    ''' </summary>
    PunkbusterSettings = 128

    ''' <summary>
    ''' Import game and feature permissions
    ''' </summary>
    FeaturePermissions = 256

    ''' <summary>
    ''' Import run as settings and custom variables
    ''' </summary>
    RunAs = 512

    ''' <summary>
    ''' Import Game Monitor settings and custom variables
    ''' </summary>
    QueryMonitoring = 1024

    ''' <summary>
    ''' Import custom variables
    ''' </summary>
    Variables = 2048

    ''' <summary>
    ''' Import game configuration files
    ''' </summary>
    ConfigurationFiles = 4096

    ''' <summary>
    ''' Import custom scripts
    ''' </summary>
    CustomScripts = 8192

    ''' <summary>
    ''' Import mail templates
    ''' </summary>
    MailTemplates = 16384

    ''' <summary>
    ''' Import configurable mods
    ''' </summary>
    Mods = 32768

    ''' <summary>
    ''' Import text console settings and custom variables
    ''' </summary>
    TextConsole = 65536

    ''' <summary>
    ''' Import web console settings and custom variables
    ''' </summary>
    WebConsole = 131072

    ''' <summary>
    ''' Import FastDownload settings and custom variables
    ''' </summary>
    FastDownload = 262144

    ''' <summary>
    ''' Import BukGet settings
    ''' </summary>
    BukGetSettings = 524288

    ''' <summary>
    ''' Import custom links
    ''' </summary>
    CustomLinks = 1048576

    ''' <summary>
    ''' Import Counter Strike: Source Map Packs
    ''' </summary>
    MapPacks = 2097152

    ''' <summary>
    ''' Import updates
    ''' </summary>
    Updates = 4194304

    ''' <summary>
    ''' Import GameTracker settings
    ''' </summary>
    GameTracker = 8388608

    ''' <summary>
    ''' Import Game Keys
    ''' </summary>
    Keys = 16777216

    ''' <summary>
    ''' Import Spiget settings
    ''' </summary>
    SpigetSettings = 33554432
    ' Import parts and role feature flags the import and the icon manager name beyond the above.
    DcSettings = 67108864L
    DcGameExport = 134217728L
    CustomVariablesViews = 268435456L
    CustomFields = 536870912L
    ExtraData = 1073741824L
    ModConfigFiles = 2147483648L
    ModScripts = 4294967296L
    DbCommands = 8589934592L
    TaskSchedulerTasks = 17179869184L
    Configuration = 34359738368L
    SwitchGames = 68719476736L
    ModDownload = 137438953472L
    LogViewers = 274877906944L
    BackupVaults = 549755813888L
    UpdateTool = 1099511627776L
    AutoWorkshopPublishing = 2199023255552L
    ServerMapPacks = 4398046511104L
    ModScriptScheduler = 8796093022208L
    GameUpdateScheduler = 17592186044416L
    MapPackScheduler = 35184372088832L
    CustomFastDownloads = 70368744177664L
    GameTrackerMonitors = 140737488355328L
End Enum

''' <summary>
''' Defines options for game templates, used by the GameImport automation routine
''' </summary>
Public Structure GameImportOptions

    ''' <summary>
    ''' Data to import from the Game Installer
    ''' </summary>
    Public ImportFeatures As GameImportFeatures

    ''' <summary>
    ''' Game ID to update from the Game Installer. -1 to create a new game
    ''' </summary>
    Public UpdateGameId As Integer

End Structure
End Namespace
