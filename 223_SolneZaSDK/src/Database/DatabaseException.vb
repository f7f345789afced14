' Serializable exception that wraps another exception from database code, either reusing its
' message or taking a new one; the protected constructor and GetObjectData only pass through to
' Exception so serialization round-trips.
Imports System.Runtime.Serialization

Namespace Database
    <Serializable()> _
    Public Class DatabaseException
        Inherits Exception

        ''' <summary>
        ''' Reads innerException.Message before the base call, so Nothing fails here with a
        ''' NullReferenceException.
        ''' </summary>
        Public Sub New(ByVal innerException As Exception)
            MyBase.New(innerException.Message, innerException)
        End Sub

        Public Sub New(ByVal message As String, ByVal innerException As Exception)
            MyBase.New(message, innerException)
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Overrides Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.GetObjectData(info, context)
        End Sub
    End Class
End Namespace
