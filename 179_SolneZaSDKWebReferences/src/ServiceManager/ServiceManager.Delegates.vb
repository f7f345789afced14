Option Strict Off
Option Explicit On

Namespace ServiceManager

    '''<remarks/>
    Public Delegate Sub ExecuteCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetConsoleLogFileCompletedEventHandler(ByVal sender As Object, ByVal e As GetConsoleLogFileCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatusCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub InitializeWebServiceCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub InstallCompletedEventHandler(ByVal sender As Object, ByVal e As InstallCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub RestartCompletedEventHandler(ByVal sender As Object, ByVal e As RestartCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub Restart1CompletedEventHandler(ByVal sender As Object, ByVal e As Restart1CompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub Restart2CompletedEventHandler(ByVal sender As Object, ByVal e As Restart2CompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub StartCompletedEventHandler(ByVal sender As Object, ByVal e As StartCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub Start1CompletedEventHandler(ByVal sender As Object, ByVal e As Start1CompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub Start2CompletedEventHandler(ByVal sender As Object, ByVal e As Start2CompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub StopCompletedEventHandler(ByVal sender As Object, ByVal e As StopCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub Stop1CompletedEventHandler(ByVal sender As Object, ByVal e As Stop1CompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub Stop2CompletedEventHandler(ByVal sender As Object, ByVal e As Stop2CompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub UninstallCompletedEventHandler(ByVal sender As Object, ByVal e As UninstallCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub UpdateVirtualServerAffinityCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

End Namespace
