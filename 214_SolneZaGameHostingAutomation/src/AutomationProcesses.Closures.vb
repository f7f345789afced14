Partial Public Class AutomationProcesses

    ''' <summary>
    ''' The state that the script run of class ac reads: the script text (a), the script utility
    ''' that runs it (b), the account it runs as (c) and the step it belongs to (d).
    ''' </summary>
    Friend NotInheritable Class ab
        Public a As String
        Public b As SolneZa.SDK.Scripting.ScriptUtility
        Public c As SolneZa.SDK.Security.Credentials
        Public d As AutomationProcesses
    End Class

End Class
