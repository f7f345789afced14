Option Strict Off
Option Explicit On

Namespace ServerUtilities

    '''<remarks/>
    Public Delegate Sub ConfigureVirtualServerCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ConfigureServiceCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub IsPortAvailableCompletedEventHandler(ByVal sender As Object, ByVal e As IsPortAvailableCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub CheckGameServerPortsCompletedEventHandler(ByVal sender As Object, ByVal e As CheckGameServerPortsCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ConfigureGameAccountCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ConfigureCustomGameAccountCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub UpdateVariableValuesInConfigFileCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub CreateDefaultGameConfigsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub CreateDefaultGameConfigs1CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub UpdateConfigFileVariableValuesCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetAvailableGameAndVoiceServersCompletedEventHandler(ByVal sender As Object, ByVal e As GetAvailableGameAndVoiceServersCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetAvailableGameAndVoiceServers1CompletedEventHandler(ByVal sender As Object, ByVal e As GetAvailableGameAndVoiceServers1CompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ConfigureGameAccountPermissionsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub PrepareSteamCmdCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub RequestSteamGuardCodeCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ExecuteEventScriptsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ExecuteEventScripts1CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetVirtualDirectoriesCompletedEventHandler(ByVal sender As Object, ByVal e As GetVirtualDirectoriesCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub InitializeWebServiceCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

End Namespace
