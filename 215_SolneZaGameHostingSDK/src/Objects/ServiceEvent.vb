Imports System.CodeDom.Compiler

Namespace Objects
''' <summary>
''' Defines service event types
''' </summary>
Public Enum ServiceEvent

    ''' <summary>
    ''' None
    ''' </summary>
    None = 0

    ''' <summary>
    ''' Before create
    ''' </summary>
    BeforeCreate = 1

    ''' <summary>
    ''' After create
    ''' </summary>
    AfterCreate = 2

    ''' <summary>
    ''' Before delete
    ''' </summary>
    BeforeDelete = 3

    ''' <summary>
    ''' After delete
    ''' </summary>
    AfterDelete = 4

    ''' <summary>
    ''' Before reinstall
    ''' </summary>
    BeforeReinstall = 5

    ''' <summary>
    ''' After reinstall
    ''' </summary>
    AfterReinstall = 6

    ''' <summary>
    ''' Before move
    ''' </summary>
    BeforeMove = 7

    ''' <summary>
    ''' After move
    ''' </summary>
    AfterMove = 8

    ''' <summary>
    ''' Before mod install
    ''' </summary>
    BeforeModInstall = 9

    ''' <summary>
    ''' After mod ZIP/TAR extraction
    ''' </summary>
    AfterModExtractFiles = 10

    ''' <summary>
    ''' After mod install
    ''' </summary>
    AfterModInstall = 11

    ''' <summary>
    ''' Before mod uninstall
    ''' </summary>
    BeforeModUninstall = 12

    ''' <summary>
    ''' After mod uninstall
    ''' </summary>
    AfterModUninstall = 13

    ''' <summary>
    ''' Before start
    ''' </summary>
    BeforeStart = 14

    ''' <summary>
    ''' After stop
    ''' </summary>
    AfterStop = 15

    ''' <summary>
    ''' After startup changes
    ''' </summary>
    AfterStart = 16

    ''' <summary>
    ''' Before stop
    ''' </summary>
    BeforeStop = 17

    ''' <summary>
    ''' Custom action
    ''' </summary>
    CustomAction = 18

    ''' <summary>
    ''' Custom icons
    ''' </summary>
    CustomIcon = 19

    ''' <summary>
    ''' After update
    ''' </summary>
    AfterSteamUpdate = 20

    ''' <summary>
    ''' Before update
    ''' </summary>
    BeforeSteamUpdate = 21

    ''' <summary>
    ''' Before FastDL sync
    ''' </summary>
    BeforeFastDownloadSync = 22

    ''' <summary>
    ''' After FastDL sync
    ''' </summary>
    AfterFastDownloadSync = 23

    ''' <summary>
    ''' Before update install
    ''' </summary>
    BeforeUpdateInstall = 24

    ''' <summary>
    ''' After update install
    ''' </summary>
    AfterUpdateInstall = 25

    ''' <summary>
    ''' After upgrade/downgrade
    ''' </summary>
    AfterUpgradeDowngrade = 26

    ''' <summary>
    ''' After suspension
    ''' </summary>
    AfterSuspend = 27

    ''' <summary>
    ''' After enabling
    ''' </summary>
    AfterEnable = 28

    ''' <summary>
    ''' After query monitoring query has executed
    ''' </summary>
    QueryMonitoring = 29

    ''' <summary>
    ''' Execute custom query
    ''' </summary>
    CustomQuery = 30

    ''' <summary>
    ''' Execute custom rcon method
    ''' </summary>
    CustomRCon = 31

    ''' <summary>
    ''' After workshop install/update
    ''' </summary>
    AfterWorkshopInstall = 32

    ''' <summary>
    ''' After workshop uninstall
    ''' </summary>
    AfterWorkshopUninstall = 33

    ''' <summary>
    ''' After workshop update
    ''' </summary>
    AfterWorkshopUpdate = 34

    ''' <summary>
    ''' Before workshop update
    ''' </summary>
    BeforeWorkshopUpdate = 35

    ''' <summary>
    ''' Before workshop install
    ''' </summary>
    BeforeWorkshopInstall = 36

    ''' <summary>
    ''' Before workshop auto update
    ''' </summary>
    BeforeWorkshopAutoUpdate = 37

    ''' <summary>
    ''' Before Steam Auto Update
    ''' </summary>
    BeforeSteamAutoUpdate = 38

    ''' <summary>
    ''' Before update install
    ''' </summary>
    BeforeModUpdate = 39

    ''' <summary>
    ''' After update install
    ''' </summary>
    AfterModUpdate = 40

    ''' <summary>
    ''' Used for Global Recurring Tasks
    ''' </summary>
    GlobalRecurringTask = 41

    ''' <summary>
    ''' Used before switching games
    ''' </summary>
    BeforeGameSwitch = 42

    ''' <summary>
    ''' Used after switching games
    ''' </summary>
    AfterGameSwitch = 43

    ''' <summary>
    ''' Used for teamspeak create
    ''' </summary>
    AfterTeamSpeakCreate = 44

    ''' <summary>
    ''' Used for teamspeak delete
    ''' </summary>
    AfterTeamSpeakDelete = 45

    ''' <summary>
    ''' Used when a process crashes
    ''' </summary>
    ProcessCrashed = 46

    ''' <summary>
    ''' After custom mod install
    ''' </summary>
    CustomModInstall = 48

    ''' <summary>
    ''' After custom mod uninstall
    ''' </summary>
    CustomModUninstall = 50
End Enum
End Namespace
