' Image button that runs Utility.CheckDemoMode on each server click unless AvailableInDemoMode is
' set. It copies AlternateText into the title attribute and, before rendering, resolves a
' {selected_skin} URL and sizes itself from the image file.
Imports System.Drawing
Imports System.IO
Imports System.Web.UI

Namespace UI
    Public Class ImageButton
        Inherits System.Web.UI.WebControls.ImageButton

        <ComponentModel.DefaultValue(GetType(Boolean), "False")> _
        Public Property AvailableInDemoMode() As Boolean
            Get
                ' Kept in ViewState so it survives postbacks; a missing entry reads as False.
                If ViewState("AvailableInDemoMode") Is Nothing Then
                    Return False
                End If

                Return DirectCast(ViewState("AvailableInDemoMode"), Boolean)
            End Get
            Set(value As Boolean)
                If IsNothing(value) Then Throw New ArgumentNullException("ImageButton.AvailableInDemoMode")
                ViewState("AvailableInDemoMode") = value
            End Set
        End Property

        Private Sub ImageButton_Click(sender As Object, e As ImageClickEventArgs) Handles MyBase.Click
            ' The demo check is skipped only when AvailableInDemoMode is true.
            If (Not AvailableInDemoMode) Then
                Utility.CheckDemoMode()
            End If
        End Sub

        Private Sub ImageButton_PreRender(sender As Object, e As EventArgs) Handles MyBase.PreRender
            If Not String.IsNullOrEmpty(AlternateText) Then
                ' The title attribute makes browsers show the alternate text as a tooltip.
                Attributes("title") = AlternateText
            End If

            ' Failures from MapPath or from loading the bitmap are swallowed, leaving the size
            ' unchanged.
            Try
                If ImageUrl <> String.Empty Then
                    ' Only the {selected_skin} prefix is resolved here; {selected_theme} URLs go
                    ' to MapPath unchanged.
                    If ImageUrl.StartsWith("{selected_skin}") Then
                        ImageUrl = Theme.GetThemeFileUrl(ImageUrl.Substring(21))
                    End If

                    Dim physicalImagePath As String = Page.MapPath(ImageUrl)
                    If File.Exists(physicalImagePath) Then
                        Using bmp As New Bitmap(physicalImagePath)
                            Height = bmp.Height
                            Width = bmp.Width
                        End Using
                    End If
                End If
            Catch
            End Try
        End Sub
    End Class
End Namespace
