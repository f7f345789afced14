Imports System
Namespace Security
''' <summary>
''' Serializable, and with the protected constructor below instances can be serialized and rebuilt.
''' It adds no data of its own beyond Exception.
''' </summary>
<System.Serializable()> _
Public Class SecurityException
	Inherits Exception

	Public Sub New(ByVal message As String)
		MyBase.New(message)
	End Sub

	''' <summary>
	''' Deserialization constructor used by the serializer; it only passes the stored state to
	''' Exception.
	''' </summary>
	Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
		MyBase.New(info, context)
	End Sub

	Public Overrides Sub GetObjectData(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
		MyBase.GetObjectData(info, context)
	End Sub
End Class
End Namespace
