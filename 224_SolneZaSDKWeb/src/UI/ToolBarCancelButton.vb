' A toolbar button that cancels by navigating to the parent page's URL, set on Load unless
' UseCustomUrl is true, and that never posts back.
Imports System
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI

Namespace UI
Public Class ToolBarCancelButton
    Inherits RadToolBarButton

#Region "Constructor"

    Public Sub New()
    End Sub

    Public Sub New(ByVal cancelText As String)
        Me.Text = cancelText
        Me.SkinID = r.a(-1095472973)
    End Sub

#End Region

#Region "Properties"

    Public Property UseCustomUrl() As Boolean
        Get
            ' CBool of an unset entry gives False, so by default the parent page URL replaces
            ' NavigateUrl.
            Return CBool(Me.ViewState(r.a(-1095473072)))
        End Get
        Set(ByVal value As Boolean)
            Me.ViewState(r.a(-1095473072)) = value
        End Set
    End Property

#End Region

#Region "Methods"

    Private Sub ToolBarCancelButton_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Not Me.UseCustomUrl Then
            Me.NavigateUrl = Utility.GetParentPageUrl()
        End If
        Me.PostBack = False
    End Sub

#End Region

End Class
End Namespace
