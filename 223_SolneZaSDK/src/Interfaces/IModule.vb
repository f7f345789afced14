' Contract for a module: an identifier and a command handler returning a response.
Imports SolneZa.SDK.Integration
Imports SolneZa.SDK.Language

Namespace Integration
	Friend Interface IModule
		Property ModuleId() As String
		Function ProcessCommand(p As Object, e As IntegrationEventArgs) As CommandResponse
	End Interface
End Namespace
