' Component kind; InvalidComponent is -1, outside the 0 to 3 range of the others.
Namespace Objects
    Public Enum ServerComponentType
        Standard = 0
        WebSite = 1
        Service = 2
        InvalidComponent = -1
        MonitorService = 3
    End Enum
End Namespace
