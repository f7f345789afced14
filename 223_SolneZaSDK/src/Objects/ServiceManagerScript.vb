' Serializable script entry tied to a ServiceManagerEvent, with switches for ignoring errors and
' running as the service user.
Namespace Objects
    <Serializable>
    Public Structure ServiceManagerScript
        Public Script As String
        Public IgnoreErrors As Boolean
        Public TypeName As String
        Public ServiceEvent As ServiceManagerEvent
        Public RunAsServiceUser As Boolean
    End Structure
End Namespace
