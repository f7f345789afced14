Namespace UI

	Public Class DateTimePicker
		Inherits Telerik.Web.UI.RadDateTimePicker

#Region "Properties"

#End Region

#Region "Constructors"

		Public Sub New()
			MyBase.New()
		End Sub

#End Region

#Region "Methods"

		''' <summary>
		''' During an AJAX postback, focus targets the DateInput child's element instead of the
		''' picker wrapper. Otherwise the base Focus runs.
		''' </summary>
		Public Overloads Overrides Sub Focus()
			If Utility.IsAjaxPostBack Then
				Utility.AddClientScript("document.getElementById('" & Me.DateInput.ClientID & "').focus();", True, True, True, True)
			Else
				MyBase.Focus()
			End If
		End Sub

#End Region

	End Class

End Namespace
