' Declares an empty class in the Objects namespace, with no members or behavior.
Namespace Objects
Public Class CustomMailTemplateType

End Class
End Namespace
