Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects

Namespace Objects
''' <summary>
''' Service not found exception
''' </summary>
<Serializable()> _
Public Class ServiceNotFoundException : Inherits ObjectNotFoundException

	Private _serviceId As Integer

	''' <summary>
	''' Friend, so only code in this assembly can raise it; the missing id is kept for callers to
	''' read through ServiceId.
	''' </summary>
	Friend Sub New(serviceId As Integer, message As String)
		MyBase.New(message) : _serviceId = serviceId
	End Sub

	''' <summary>
	''' Constructor used by deserialization
	''' </summary>
	''' <param name="info">Serialized info</param>
	''' <param name="context">The streaming context</param>
	Protected Sub New(info As Runtime.Serialization.SerializationInfo, context As Runtime.Serialization.StreamingContext)
		MyBase.New(info, context)
		' The key name must match the one written in GetObjectData, or deserialization cannot find
		' the value and throws.
		_serviceId = CType(info.GetValue("ServiceId", GetType(Integer)), Integer)
	End Sub

	''' <summary>
	''' Id of service that couldn't be found
	''' </summary>
	''' <value>Integer service id</value>
	''' <returns>Integer service id</returns>
	Public ReadOnly Property ServiceId() As Integer
		Get
			Return _serviceId
		End Get
	End Property

	''' <summary>
	''' When overridden in a derived class, sets the <see cref="System.Runtime.Serialization.SerializationInfo" /> with information about the exception.
	''' </summary>
	''' <param name="info">The <see cref="System.Runtime.Serialization.SerializationInfo" /> that holds the serialized object data about the exception being thrown.</param>
	''' <param name="context">The <see cref="System.Runtime.Serialization.StreamingContext" /> that contains contextual information about the source or destination.</param>
	Public Overrides Sub GetObjectData(info As Runtime.Serialization.SerializationInfo, context As Runtime.Serialization.StreamingContext)
		MyBase.GetObjectData(info, context)
		' Written after the base data so the service id survives serialization with the rest of
		' the exception.
		info.AddValue("ServiceId", ServiceId)
	End Sub
End Class
End Namespace
