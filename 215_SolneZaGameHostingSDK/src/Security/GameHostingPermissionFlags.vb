Imports System.CodeDom.Compiler

Namespace Security
''' <summary>
''' Defines flags for checking certain interface access or service permissions
''' </summary>
<Flags()>
Public Enum GameHostingPermissionFlags

    ''' <summary>
    ''' No flags
    ''' </summary>
    None = 0

    ''' <summary>
    ''' Checks if the selected service is a game service
    ''' </summary>
    SelectedGameServiceRequired = 1

    ''' <summary>
    ''' Checks if the selected service is a VOIP server
    ''' </summary>
    SelectedVoiceServiceRequired = 2

    ''' <summary>
    ''' Checks if the selected service is a TeamSpeak server
    ''' </summary>
    SelectedTeamSpeakServiceRequired = 4

    ''' <summary>
    ''' Checks if the user has at least 1 game with hosting products assigned
    ''' </summary>
    SelectedGameRequired = 8

    ''' <summary>
    ''' Checks if the user has at least 1 teamspeak server
    ''' </summary>
    SelectedTeamSpeakServerRequired = 16

    ''' <summary>
    ''' Checks if the user has a service selected
    ''' </summary>
    SelectedServiceRequired = 32

    ''' <summary>
    ''' Checks if the selected service is being uninstalled or reinstalled on its server
    ''' </summary>
    ServiceReinstall = 64

    ''' <summary>
    ''' Checks if the selected service is assigned to a reseller package
    ''' </summary>
    SelectedServiceAssignedToPackage = 128

    ''' <summary>
    ''' Checks if the selected TeamSpeak service is assigned to a reseller package
    ''' </summary>
    SelectedTeamSpeakServiceAssignedToPackage = 256

    ''' <summary>
    ''' Checks if the user has at least one server with game hosting assigned
    ''' </summary>
    UserHasServerWithGameHostingAssigned = 512

    ''' <summary>
    ''' Checks if the selected service's server belongs to the user or the user's package belongs to the user
    ''' </summary>
    UserIsServiceServerOwner = 1024

    ''' <summary>
    ''' Checks if the selected service's server's owner belongs to the user
    ''' </summary>
    UserOwnerIsServiceServerOwner = 2048

    ''' <summary>
    ''' Checks if the user has at least 1 server with teamspeak assigned
    ''' </summary>
    UserHasTeamSpeakServerAssigned = 4096

    ''' <summary>
    ''' Checks if the selected teamspeak service's server belongs to the user or the user's package belongs to the user
    ''' </summary>
    UserIsTeamSpeakServerOwner = 8192

    ''' <summary>
    ''' Checks if the selected teamspeak service's server's owner belongs to the user
    ''' </summary>
    UserOwnerIsTeamSpeakServiceServerOwner = 16384

    ''' <summary>
    ''' Checks if the selected service has repair files available
    ''' </summary>
    ServiceRepair = 32768
End Enum
End Namespace
