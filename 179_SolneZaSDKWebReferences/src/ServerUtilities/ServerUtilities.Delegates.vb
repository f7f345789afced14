Option Strict Off
Option Explicit On

Namespace ServerUtilities

    '''<remarks/>
    Public Delegate Sub BeginUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ClearCacheCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ConfigureVirtualServerCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ExecuteScriptCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteScriptCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ExecuteScript1CompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteScript1CompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ExecuteScript2CompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteScript2CompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ExecuteSqlCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteSqlCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ExecuteSqlNonQueryCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteSqlNonQueryCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ExecuteSqlResultAsBase64StringCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteSqlResultAsBase64StringCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ExecuteSqlResultAsStringCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteSqlResultAsStringCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetAppSettingCompletedEventHandler(ByVal sender As Object, ByVal e As GetAppSettingCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetAvailableUpdatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAvailableUpdatesCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetConfigUtilitySettingsCompletedEventHandler(ByVal sender As Object, ByVal e As GetConfigUtilitySettingsCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetDatabaseProviderCompletedEventHandler(ByVal sender As Object, ByVal e As GetDatabaseProviderCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetDownloadUrlCompletedEventHandler(ByVal sender As Object, ByVal e As GetDownloadUrlCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetFromCacheCompletedEventHandler(ByVal sender As Object, ByVal e As GetFromCacheCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetLicenseInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetLicenseInfoCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetLicenseInfo1CompletedEventHandler(ByVal sender As Object, ByVal e As GetLicenseInfo1CompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetLicenseInfo2CompletedEventHandler(ByVal sender As Object, ByVal e As GetLicenseInfo2CompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetMonitorAppSettingCompletedEventHandler(ByVal sender As Object, ByVal e As GetMonitorAppSettingCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetMonitorDirectoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetMonitorDirectoryCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetMonitorLogsDirectoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetMonitorLogsDirectoryCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetMonitorPIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetMonitorPIDCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetMonitorVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetMonitorVersionCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetOverrideSettingsCompletedEventHandler(ByVal sender As Object, ByVal e As GetOverrideSettingsCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetServerIpsCompletedEventHandler(ByVal sender As Object, ByVal e As GetServerIpsCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetServiceManagerLogsDirectoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetServiceManagerLogsDirectoryCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetTemporaryDirectoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetTemporaryDirectoryCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetUpdateDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdateDetailsCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub InitializeWebServiceCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub RestartMonitorCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub RestartMonitor1CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub RestartServiceManagerCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub SendMailCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub SetConfigUtilitySettingsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub SetMonitorAppSettingCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub SetOverrideSettingsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub SetSolneZaAffinityAndPriorityCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub StartProcessCompletedEventHandler(ByVal sender As Object, ByVal e As StartProcessCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub StorePageParameterCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub StoreToCacheCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub UpdateLicenseCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub UpdateSolneZaFilesCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub VerifyLicenseCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyLicenseCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub WriteMonitorConfigCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub WriteUserActivityCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

End Namespace
