' Telerik RadMaskedTextBox subclass that takes input focus when the page first loads. This happens
' only if DefaultFocus is set and the box is enabled, editable and visible.
Imports System.ComponentModel
Imports Telerik.Web.UI

Namespace UI
    Public Class MaskedTextBox
        Inherits RadMaskedTextBox

        Public Property DefaultFocus As Boolean
            Get
                If ViewState("DefaultFocus") Is Nothing Then Return False
                Return CBool(ViewState("DefaultFocus"))
            End Get
            Set(value As Boolean)
                ViewState("DefaultFocus") = value
            End Set
        End Property

        Private Sub MaskedTextBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            ' Not IsPostBack limits focus to the initial request, so postbacks do not pull focus
            ' back to this box.
            If Me.Enabled And Not [ReadOnly] And Visible And DefaultFocus And Not Page.IsPostBack Then
                Me.Focus()
            End If
        End Sub
    End Class
End Namespace
