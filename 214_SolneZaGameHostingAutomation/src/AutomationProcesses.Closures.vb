Partial Public Class AutomationProcesses

    ''' <summary>
    ''' The state that ScriptFileRun reads: the script text, the script utility that runs it,
    ''' the account it runs as and the automation step it belongs to.
    ''' </summary>
    Friend NotInheritable Class ScriptRunContext
        Public ScriptText As String
        Public ScriptUtility As SolneZa.SDK.Scripting.ScriptUtility
        Public Credentials As SolneZa.SDK.Security.Credentials
        Public Automation As AutomationProcesses
    End Class

End Class
