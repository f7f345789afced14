' SendMessage takes its message ByRef, so the callee can hand back a changed argument.
Namespace Remote
    Public Interface IModuleApiGatewayProxy
        Sub SendMessage(ByRef e As ModuleApiMessageArgs)
        Sub Ping()
    End Interface
End Namespace
