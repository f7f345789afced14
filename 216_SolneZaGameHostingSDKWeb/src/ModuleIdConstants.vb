''' <summary>
''' Module ids of the pages the game hosting icon and page managers answer for.
''' </summary>
Public NotInheritable Class ModuleIdConstants
    Public Const GameHosting As String = SolneZa.GameHosting.SDK.ModuleInfo.ModuleId
End Class
