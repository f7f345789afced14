Namespace UI

	''' <summary>
	''' Adds no behavior to RadDatePicker, and its constructor only calls the base one.
	''' </summary>
	Public Class DatePicker
		Inherits Telerik.Web.UI.RadDatePicker

#Region "Properties"


#End Region

#Region "Constructors"

		Public Sub New()
			MyBase.New()
		End Sub

#End Region


#Region "Methods"

#End Region

	End Class

End Namespace
