Namespace UI
	''' <summary>
	''' Panel of the control panel's pages; as a header container it registers its layout script
	''' the same way <see cref="AjaxPanel"/> does.
	''' </summary>
	Public Class Panel
		Inherits System.Web.UI.WebControls.Panel

		<ComponentModel.DefaultValue(GetType(Boolean), "False")>
		Public Property IsHeaderContainer As Boolean
			Get
				Return CBool(ViewState("IsHeaderContainer"))
			End Get
			Set(value As Boolean)
				ViewState("IsHeaderContainer") = value
			End Set
		End Property

		Private Sub Panel_Load(sender As Object, e As EventArgs) Handles Me.Load
			If Me.IsHeaderContainer Then
				Dim layoutManager As New LayoutManager
				layoutManager.RegisterHeaderContainer(Me)
			End If
		End Sub

	End Class
End Namespace
