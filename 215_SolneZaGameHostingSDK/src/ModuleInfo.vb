''' <summary>
''' The game hosting module: its id keys the module settings kept on SDK objects and is the
''' module id of its pages ("GameHosting").
''' </summary>
Public NotInheritable Class ModuleInfo
    Public Const ModuleId As String = "GameHosting"
End Class
