''' <summary>
''' Names the automation stores things under: custom-field keys of a service, setting names and
''' folder-name templates of the game file store, and the mail template module.
''' </summary>
Partial Public Class AutomationProcesses

    ' Setting names (Utility.GetDatabaseValue) and the game file store's folder names.
    Friend Const DatabaseKey_AutomationField_InstallStep As String = "Automation.InstallStep"
    Friend Const DatabaseKey_AutomationResource_DownloadInstallationFiles As String = "Downloads"
    Friend Const DatabaseKey_AutomationBackupSteps_DownloadGameUpdateFormat As String = "updates{0}"
    Friend Const DatabaseKey_AutomationBackupSteps_DownloadGameModFormat As String = "mods{0}"
    Friend Const DatabaseKey_AutomationBackupSteps_DownloadGameMapPackFormat As String = "mappacks{0}"
    Friend Const DatabaseKey_AutomationProcess_DownloadGameUpdateFormat As String = "{0}/{1}/{2}"
    Friend Const DatabaseKey_AutomationProcess_DownloadGameModFormat As String = "{0}/{1}/{2}"
    Friend Const DatabaseKey_AutomationProcess_DownloadGameMapPackFormat As String = "{0}/{1}/{2}"
    Friend Const DatabaseKey_SteamAccountUsername As String = "SteamUser"
    Friend Const DatabaseKey_SteamAccountPassword As String = "SteamPassword"

    Friend Const DebugMessage_DownloadingUrlToFormat As String = "Downloading to {0}."
    Friend Const DebugMessage_MovingFolderToFormat As String = "Moving {0} to {1}."
    Friend Const Message_ExtractingFiles As String = "Extracting files."

    ''' <summary>The module id the game hosting mail templates are stored under.</summary>
    Friend Const TeamSpeakCreationMailTemplate As String = "d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9"

    Friend Enum TeamSpeakVersions
        TeamSpeak2 = 2
        TeamSpeak3 = 3
    End Enum

    ''' <summary>Keys of a step's XML response.</summary>
    Friend NotInheritable Class AutomationResponseTokens
        Public Const Emails As String = "Emails"
    End Class

    ''' <summary>Custom fields of a service that the automation sets while it works on it.</summary>
    Friend NotInheritable Class CustomField
        ''' <summary>The service is being processed by a task (the control panel refuses changes meanwhile).</summary>
        Friend NotInheritable Class ERROR_CHECKING
            Public Const _CUSTOM_AUTOMATION_TASK As String = "__TCA:PROCESSING"
        End Class
        Friend NotInheritable Class INSTALLED_MODS
            Public Const _CUSTOM As String = "__TCA:INSTALLED_MODS"
        End Class
        Public Const TASK_UPDATEID As String = "__TCA:TASKID"
        Public Const GAMEMOD_CUSTOM As String = "__TCA:GAMEMOD:"
    End Class

    ''' <summary>Custom fields of a service being moved.</summary>
    Friend NotInheritable Class CommonDatabaseFields
        Public Const SvcDatabaseFieldNameMoving As String = "Moving"
        Public Const SvcDatabaseFieldTaskId As String = "MoveTaskId"
        Public Const SvcDatabaseFieldSourceArchive As String = "MoveSourceArchive"
        Public Const SvcDatabaseFieldSourceSvcStatus As String = "MoveSourceStatus"
    End Class

End Class

Namespace Resources
    ''' <summary>Names under which the automation hands objects to a service's scripts.</summary>
    Friend NotInheritable Class ScriptVariables
        Public Const CurrentTask As String = "task"
        Public Const UserFilesPath As String = "userFilesPath"
    End Class
End Namespace

''' <summary>Service setting names of a TeamSpeak 3 service.</summary>
Friend NotInheritable Class SettingNames
    Public Const Ts3UploadQuota As String = "Ts3UploadQuota"
    Public Const Ts3DownloadQuota As String = "Ts3DownloadQuota"
End Class

''' <summary>Keys the game hosting services store per service.</summary>
Friend NotInheritable Class GameHostingServices
    ''' <summary>Prefix of the custom field holding the one-time command line a restart applied.</summary>
    Public Const MapProcessCallerFunctionToKey As String = "RestartServer"
End Class
