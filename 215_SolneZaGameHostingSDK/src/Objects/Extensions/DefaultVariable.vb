' Finds the GameVariableConfig for a default variable within one game. It follows the same two
' paths as the custom variable lookup: during API requests it searches configs filtered by Source
' in memory, and otherwise it calls Find directly. The game id is formatted as text for SourceId,
' and custom default variables are always looked up under SourceId "0", whatever game id is
' passed.
Imports SolneZa.SDK.Objects
Imports SolneZa.GameHosting.SDK.Objects

Namespace Objects.Extensions
    Public Module DefaultVariable
        ''' <summary>
        ''' Gets the variable's configuration object.
        ''' </summary>
        <System.Runtime.CompilerServices.Extension>
        Public Function GetVariableConfig(defaultVariable As SolneZa.SDK.Objects.DefaultVariable, ByVal gameId As Integer) As GameVariableConfig
            If SolneZa.SDK.Utility.IsApiRequest() Then
                ' Custom variables for SourceId 0
                If defaultVariable.IsCustom Then
                    gameId = 0
                End If

                Dim allConfigs = GameVariableConfig.GetAllGameVariableConfigs(defaultVariable.Source)

                ' For game id 27 the key searched is (Source, "27", VariableId). A variable with
                ' IsCustom set uses "0" instead.
                Dim config As GameVariableConfig = CType(allConfigs.FindByKey(defaultVariable.Source, String.Format("{0}", gameId), defaultVariable.VariableId), GameVariableConfig)
                If config Is Nothing Then
                    config = New GameVariableConfig()
                    config.Source = defaultVariable.Source
                    config.SourceId = String.Format("{0}", gameId)
                    config.VariableId = defaultVariable.VariableId
                End If

                Return config
            Else
                ' Custom variables for SourceId 0
                If defaultVariable.IsCustom Then
                    gameId = 0
                End If

                Dim config As GameVariableConfig = New GameVariableConfig() With {
                    .Source = defaultVariable.Source,
                    .SourceId = String.Format("{0}", gameId),
                    .VariableId = defaultVariable.VariableId
                    }
                config.Find()
                Return config
            End If
        End Function
    End Module
End Namespace
