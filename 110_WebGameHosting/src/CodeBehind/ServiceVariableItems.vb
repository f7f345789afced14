Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.DynamicForms

''' <summary>
''' The form items of a service's game variables (custom variables of its game and the default
''' variables of services) whose configuration the caller picks, that the current user may see,
''' for the form viewer of the command-line and script pages.
''' </summary>
Friend Module ServiceVariableItems

    Friend Function GetItems(service As Service, include As Func(Of GameVariableConfig, Boolean)) As NodeConfig()
        Dim configs As New List(Of GameVariableConfig)
        Dim gameId As Integer = If(service.Game.CustomVariablesTemplate > 0, service.Game.CustomVariablesTemplate, service.GameId)
        configs.AddRange(GameVariableConfig.GetGameVariableConfigs(gameId).Cast(Of GameVariableConfig)())
        configs.AddRange(GameVariableConfig.GetGameVariableConfigs(GetType(Service).ToString(), CStr(service.GameId)).Cast(Of GameVariableConfig)())

        Dim items As New List(Of NodeConfig)
        For Each config As GameVariableConfig In configs.OrderBy(Function(c) c.ViewOrder)
            If Not include(config) OrElse Not config.CurrentUserHasPermission(service) Then Continue For
            items.Add(New NodeConfig With {.ItemId = items.Count + 1, .ItemType = config.ItemType, .ValueRequired = config.ValueRequired, .RequiredMessage = config.RequiredMessage,
                      .Label = config.Label, .Description = config.Description, .Config = config.Configuration, .VariableSource = config.Source, .VariableSourceId = config.SourceId,
                      .VariableId = config.VariableId, .ParentVariableSource = config.ParentVariableSource, .ParentVariableSourceId = config.ParentVariableSourceId,
                      .ParentVariableId = config.ParentVariableId, .ParentVariableValue = config.ParentVariableValue, .RepeatSectionId = -1})
        Next
        Return items.ToArray()
    End Function

    Friend Function GetDefaultVariables() As SolneZa.SDK.Objects.ObjectList
        Return SolneZa.SDK.Objects.DefaultVariable.GetDefaultVariables(GetType(Service).ToString())
    End Function

End Module
