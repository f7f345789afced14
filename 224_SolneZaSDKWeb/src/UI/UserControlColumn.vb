' Hosts one user control, loaded during Init from the virtual path stored in view state under
' "UserControl", as its only child. The constructor's arguments and this column's "UCVState"
' view-state entry are handed to the child before it is added. Text reads the child's Text
' property by reflection, so the path must be set before Init.
Namespace UI
	Public Class UserControlColumn
		Inherits System.Web.UI.UserControl

		Private _arguments() As Object = Nothing

		Public Sub New(ByVal arguments() As Object)

			Me._arguments = arguments

		End Sub

		''' <summary>
		''' Returns Nothing when there is no child or the child has no readable Text property.
		''' </summary>
		Public ReadOnly Property [Text] As String
			Get
				If Me.Controls.Count > 0 Then
					Dim control = CType(Me.Controls(0), UserControl)

					If SolneZa.SDK.Misc.Reflection.CanGetPropertyValue(control, "Text") Then
						Dim value As Object = SolneZa.SDK.Misc.Reflection.GetPropertyValue(control, "Text")
						Return If(value Is Nothing, Nothing, value.ToString)
					End If
				End If

				Return Nothing
			End Get
		End Property


		Public Property UserControl As String
			Get
				' An unset path reads as an empty string, not Nothing.
				Return If(Me.ViewState("UserControl") Is Nothing, String.Empty, Me.ViewState("UserControl").ToString)
			End Get
			Set(ByVal value As String)
				Me.ViewState("UserControl") = value
			End Set
		End Property

		Public Function GetVariable(ByVal key As String) As Object
			If IsNothing(key) Then
				Throw New ArgumentNullException("Missing key name")
			End If

			Return ViewState(key)
		End Function

		Public Sub SetVariable(ByVal key As String, ByVal value As Object)
			If IsNothing(key) Then
				Throw New ArgumentNullException("Missing key name")
			End If

			ViewState(key) = value
		End Sub

		Private Sub UserControlColumn_DataBinding(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DataBinding

		End Sub

		Private Sub UserControlColumn_Init(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Init
			' The count check stops a repeated Init from adding a second child.
			If Me.Controls.Count = 0 Then
				LoadControl()
			End If
		End Sub

		Private Sub UserControlColumn_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

		End Sub

		Private Sub LoadControl()
			Dim u As UserControl = Me.Page.LoadControl(Me.UserControl)
			' The column's ID gets a suffix, so a column "Price" gets a child "PriceUserControl".
			u.ID = Me.ID & "UserControl"
			u.SetVariable("UCVState", GetVariable("UCVState"))
			u.SetVariable("Arguments", _arguments)
			Me.Controls.Add(u)
		End Sub

	End Class
End Namespace
