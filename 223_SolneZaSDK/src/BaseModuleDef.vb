''' <summary>
''' Holds one fixed module id as a constant; the class cannot be instantiated.
''' </summary>
Public NotInheritable Class BaseModuleDef
    Public Const ModuleId As String = "07405876-e8c2-4b24-a774-4ef57f596384"

    Private Sub New()
    End Sub
End Class
