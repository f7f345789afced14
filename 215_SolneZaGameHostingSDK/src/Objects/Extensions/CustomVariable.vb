' Finds the GameVariableConfig that matches a custom variable's Source, SourceId and VariableId.
' During an API request it searches the full list from GetAllGameVariableConfigs in memory, and on
' no match it builds a new config carrying those three keys. Otherwise it sets the keys on a new
' config and calls Find, returning the object whether or not a row was found.
Imports SolneZa.SDK.Objects

Namespace Objects.Extensions
    Public Module CustomVariable
        ''' <summary>
        ''' Gets the variable's configuration object.
        ''' </summary>
        <System.Runtime.CompilerServices.Extension>
        Public Function GetVariableConfig(customVariable As SolneZa.SDK.Objects.CustomVariable) As GameVariableConfig
            If SolneZa.SDK.Utility.IsApiRequest() Then
                Dim allConfigs = GameVariableConfig.GetAllGameVariableConfigs()

                Dim config As GameVariableConfig = CType(allConfigs.FindByKey(customVariable.Source, customVariable.SourceId, customVariable.VariableId), GameVariableConfig)
                If config Is Nothing Then
                    config = New GameVariableConfig()
                    config.Source = customVariable.Source
                    config.SourceId = customVariable.SourceId
                    config.VariableId = customVariable.VariableId
                End If

                Return config
            Else
                Dim config As GameVariableConfig = New GameVariableConfig() With {
                    .Source = customVariable.Source,
                    .SourceId = customVariable.SourceId,
                    .VariableId = customVariable.VariableId
                    }
                config.Find()
                Return config
            End If
        End Function
    End Module
End Namespace
