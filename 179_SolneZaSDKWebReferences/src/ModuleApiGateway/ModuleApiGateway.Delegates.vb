Option Strict Off
Option Explicit On

Namespace ModuleApiGateway

    '''<remarks/>
    Public Delegate Sub ExecuteModuleCommandCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteModuleCommandCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ExecuteModuleCommand1CompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteModuleCommand1CompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub InitializeWebServiceCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

End Namespace
