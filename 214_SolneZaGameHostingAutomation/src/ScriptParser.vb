Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Objects

''' <summary>
''' The variables a game script uses: the default variables of a service and the custom
''' variables of the game whose names appear in the script's text.
''' </summary>
Friend NotInheritable Class ScriptParser
    Private ReadOnly _defaultVariables As New List(Of DefaultVariable)
    Private ReadOnly _customVariables As New List(Of CustomVariable)

    Public Sub New(ByVal scriptContents As String, ByVal gameId As Integer)
        If String.IsNullOrEmpty(scriptContents) Then Return
        For Each variable As DefaultVariable In DefaultVariable.GetDefaultVariables(GetType(SolneZa.GameHosting.SDK.Objects.Service).ToString())
            If scriptContents.IndexOf(variable.Name, StringComparison.OrdinalIgnoreCase) >= 0 Then _defaultVariables.Add(variable)
        Next
        For Each variable As CustomVariable In New Game(gameId).CustomVariables
            If scriptContents.IndexOf(variable.Name, StringComparison.OrdinalIgnoreCase) >= 0 Then _customVariables.Add(variable)
        Next
    End Sub

    Public ReadOnly Property DefaultVariables As List(Of DefaultVariable)
        Get
            Return _defaultVariables
        End Get
    End Property

    Public ReadOnly Property CustomVariables As List(Of CustomVariable)
        Get
            Return _customVariables
        End Get
    End Property
End Class
