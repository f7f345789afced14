' Exception that carries only a message; its protected serialization constructor and GetObjectData
' pass straight to Exception, so it adds nothing of its own to serialize.
Imports System.Runtime.Serialization

Namespace Objects
    Public Class ObjectNotFoundException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Overrides Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.GetObjectData(info, context)
        End Sub
    End Class
End Namespace
