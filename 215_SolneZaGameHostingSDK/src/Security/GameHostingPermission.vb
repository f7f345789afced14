Namespace Security
''' <summary>
''' Permission names for the Game Hosting product
''' </summary>
Public Enum GameHostingPermission

    ''' <summary>
    ''' Not used
    ''' </summary>
    None = -1

    ''' <summary>
    ''' Can administrate all integrated games and settings
    ''' </summary>
    SubAdminGameSettings = 1

    ''' <summary>
    ''' Can administrate all server locations, slot packages, builds and WHMCS settings
    ''' </summary>
    SubAdminTeamspeakSettings = 2

    ''' <summary>
    ''' Can create, suspend, enable, upgrade and edit the settings of game services they own and game reseller packages as well as access SubAdminGame related functions
    ''' </summary>
    GameServerReseller = 3

    ''' <summary>
    ''' Can view services they own or have access to
    ''' </summary>
    SubAdminViewGameServices = 5

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminViewVoiceServices = 6

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminViewTeamSpeakServices = 10

    ''' <summary>
    ''' Can create services (not required for game server resellers)
    ''' </summary>
    SubAdminCreateGameServices = 4

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminCreateVoiceServices = 13

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminCreateTeamSpeakServices = 14

    ''' <summary>
    ''' Can view an owned game service's settings
    ''' </summary>
    SubAdminViewGameServiceSettings = 9

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminViewVoiceServiceSettings = 16

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminViewTeamSpeakServiceSettings = 12

    ''' <summary>
    ''' Can edit an owned game service's settings
    ''' </summary>
    SubAdminEditGameServiceSettings = 15

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminEditVoiceServiceSettings = 17

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminEditTeamSpeakServiceSettings = 21

    ''' <summary>
    ''' Can delete an owned game service
    ''' </summary>
    SubAdminDeleteGameServices = 7

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminDeleteVoiceServices = 18

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminDeleteTeamSpeakServices = 22

    ''' <summary>
    ''' Can move an owned game service to a different server
    ''' </summary>
    SubAdminMoveGameServices = 8

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminMoveVoiceServices = 19

    ''' <summary>
    ''' Can enable, suspend or unsuspend an owned game service
    ''' </summary>
    SubAdminEnableSuspendGameServices = 11

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminEnableSuspendVoiceServices = 20

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminEnableSuspendTeamSpeakServices = 23

    ''' <summary>
    ''' Can import a game template
    ''' </summary>
    SubAdminImportGame = 24

    ''' <summary>
    ''' Can export an owned game template
    ''' </summary>
    SubAdminExportGame = 25

    ''' <summary>
    ''' Can delete an owned game template
    ''' </summary>
    SubAdminDeleteGame = 26

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminAccessOtherSubAdminServices = 27

    ''' <summary>
    ''' Can view File Server Users administration
    ''' </summary>
    FileServerUsers = 28

    ''' <summary>
    ''' Can detach an owned game service from a server
    ''' </summary>
    SubAdminDetachGameService = 29

    ''' <summary>
    ''' Can override game package slot capacity
    ''' </summary>
    SubAdminOverrideGameMaxSlots = 30

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminDetachVoiceService = 31

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminOverrideVoiceMaxSlots = 32

    ''' <summary>
    ''' Can override the minimum number of game package slots
    ''' </summary>
    SubAdminOverrideGameMinSlots = 33

    ''' <summary>
    ''' Not used
    ''' </summary>
    SubAdminOverrideVoiceMinSlots = 34
End Enum
End Namespace
