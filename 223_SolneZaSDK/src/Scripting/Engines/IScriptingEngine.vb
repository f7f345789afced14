' Script engine contract: variables are added and read by name, SetScript loads text that Execute
' runs under Credentials, and output arrives through OutputReceived.
Imports SolneZa.SDK.Security

Namespace Scripting.Engines
    Public Interface IScriptingEngine
        Sub AddVariable(name As String, value As Object)
        Function GetVariable(name As String) As Object

        Sub SetScript(script As String)
        Function Execute(credentials As Credentials) As Integer

        Sub CheckSyntax(script As String)
        Sub WriteToConsole(script As String)

        Event OutputReceived(output As String)
    End Interface
End Namespace
