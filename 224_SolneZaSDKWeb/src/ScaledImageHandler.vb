Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net

''' <summary>
''' ~/Image.ashx?width=&amp;height=&amp;url= (the 16x16 and 24x24 icons of the MVC service pages' links and
''' scripts): the image at the URL (http or https), or at the site path it names, scaled to the width
''' and height asked, as PNG.
''' </summary>
Public Class ScaledImageHandler
    Implements IHttpHandler

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim url As String = context.Request.QueryString("url")
        Dim data As Byte()
        If url.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse url.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
            Using client As New WebClient()
                data = client.DownloadData(url)
            End Using
        Else
            data = File.ReadAllBytes(context.Server.MapPath(url))
        End If
        Using source As New Bitmap(New MemoryStream(data)),
              scaled As New Bitmap(source, CInt(context.Request.QueryString("width")), CInt(context.Request.QueryString("height"))),
              png As New MemoryStream()
            scaled.Save(png, ImageFormat.Png)
            context.Response.ContentType = "image/png"
            context.Response.BinaryWrite(png.ToArray())
        End Using
    End Sub

End Class
