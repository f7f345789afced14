' Returns its variables as DictionaryEntry pairs for a given prefix.
Namespace Scripting.Engines
    Public Interface IScriptingObject
        Function GetVariables(variablePrefix As String) As DictionaryEntry()
    End Interface
End Namespace
