' Just before rendering, resolves image URLs that start with a {selected_skin} or {selected_theme}
' prefix through Theme.GetThemeFileUrl. When the file exists on disk, it sets Height and Width
' from the image's pixel size. Any exception is swallowed, so the control renders with whatever
' values it had.
Imports System.Drawing
Imports System.IO

Namespace UI
    Public Class Image
        Inherits System.Web.UI.WebControls.Image

        Private Sub Image_PreRender(sender As Object, e As EventArgs) Handles MyBase.PreRender
            Try
                If ImageUrl.StartsWith("{selected_skin}") Then
                    ImageUrl = Theme.GetThemeFileUrl(ImageUrl.Substring(21))
                ElseIf ImageUrl.StartsWith("{selected_theme}") Then
                    ImageUrl = Theme.GetThemeFileUrl(ImageUrl.Substring(17))
                End If

                If ImageUrl <> String.Empty Then
                    ' MapPath turns the virtual URL into a disk path; the Bitmap is loaded only to
                    ' read its size and is disposed by Using.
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
