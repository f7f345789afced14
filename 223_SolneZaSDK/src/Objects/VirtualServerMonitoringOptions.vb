' Memory-check settings for a virtual server: an interval, flag actions for a limit breach, and a
' second set of flag actions once the detection count reaches a maximum, with user and admin mail
' templates for each.
Namespace Objects
    Public Structure VirtualServerMonitoringOptions
        Public CheckInterval As Integer
        Public MemoryLimitActions As VirtualServerMemoryActions
        Public MemoryLimitMailUserTemplateId As String
        Public MemoryLimitMailAdminTemplateId As String
        Public MemoryLimitMaxDetections As Integer
        Public MemoryLimitMaxDetectionsActions As VirtualServerMemoryActions
        Public MemoryLimitMaxDetectionsUserTemplateId As String
        Public MemoryLimitMaxDetectionsAdminTemplateId As String
    End Structure
End Namespace
