''' <summary>
''' Abstract, memberless base class marked serializable; it cannot be instantiated directly.
''' </summary>
<Serializable()>
Public MustInherit Class SDKBase

End Class
