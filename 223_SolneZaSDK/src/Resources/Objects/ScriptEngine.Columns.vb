Namespace Resources.Objects
    ''' <summary>
    ''' Table and column names of the script engines table.
    ''' </summary>
    Partial Public Class ScriptEngine
        Public Const ClassName As String = "ScriptEngines"
        Public Const Column_ScriptEngineId As String = "ScriptEngineId"
        Public Const Column_Name As String = "Name"
        Public Const Column_EmbeddedDotNet As String = "EmbeddedDotNet"
        Public Const Column_ShortName As String = "ShortName"
        Public Const Column_TypeName As String = "TypeName"
        Public Const Column_SyntaxFile As String = "SyntaxFile"
    End Class
End Namespace
