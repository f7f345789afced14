Namespace Objects
''' <summary>
''' Row of the API configuration table, keyed by ApiConfigId. Its settings are held in the row's
''' application data (module settings); see the GameHosting SDK's ApiConfig extensions.
''' </summary>
Public Class ApiConfig
	Inherits ObjectBase
	Public Sub New()
		TableName = "ApiConfigs"
		KeyColumns = "ApiConfigId".Split()
		SetValue("ApiConfigId", -1)

		RowStatus = RowStatus.New
	End Sub
	''' <summary>
	''' Loads the configuration; when no row matches, the object stays new.
	''' </summary>
	Public Sub New(ByVal apiConfigId As Integer)
		Me.New()

		SetValue("ApiConfigId", apiConfigId)
		Find()
	End Sub
	Public Property ApiConfigId() As Integer
		Get
			Return GetIntegerValue("ApiConfigId", -1)
		End Get
		Set(ByVal value As Integer)
			SetValue("ApiConfigId", value)
		End Set
	End Property
End Class
End Namespace
