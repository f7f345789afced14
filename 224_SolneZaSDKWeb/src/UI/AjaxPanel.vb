Imports Telerik.Web.UI

Namespace UI
	Public Class AjaxPanel
		Inherits RadAjaxPanel

#Region "Properties"

		<ComponentModel.DefaultValue(GetType(Boolean), "False")>
		Public Property IsHeaderContainer As Boolean
			Get
				Return CBool(ViewState("IsHeaderContainer"))
			End Get
			Set(value As Boolean)
				ViewState("IsHeaderContainer") = value
			End Set
		End Property

#End Region

#Region "Methods"

		Public Sub New()
			MyBase.New()
		End Sub

		Private Sub AjaxPanel_AjaxSettingCreated(ByVal sender As Object, ByVal e As AjaxSettingCreatedEventArgs) Handles MyBase.AjaxSettingCreated
			' Add the script for height fix
			If Not Me.Height.IsEmpty AndAlso Me.Height.Value > 0 Then
				' Set to block so it respects the height set
				e.UpdatePanel.RenderMode = System.Web.UI.UpdatePanelRenderMode.Block

				' Add the fix script
				Me.Page.Header.Controls.Add(New System.Web.UI.LiteralControl(String.Format("<script>Sys.Application.add_load(function() {{UpdatePanelUpdated('{0}', '{1}');}});</script>", e.UpdatePanel.ClientID, Me.Height.ToString)))
			End If
		End Sub

		Private Sub AjaxPanel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
			' Enable AJAX on the update panel?
			Me.EnableAJAX = Utility.IsAjaxEnabled

			' Are we a header container?
			If CBool(ViewState("IsHeaderContainer")) Then
				Dim layoutManager As New LayoutManager
				layoutManager.RegisterHeaderContainer(Me)
			End If
		End Sub

#End Region

	End Class
End Namespace
