Imports System.Drawing
Imports System.IO
Imports System.Web
Imports Xunit

Public Class ScaledImageHandlerTests

    ''' <summary>A request to ~/Image.ashx on the shipped site folder that keeps what the handler sends.</summary>
    Private NotInheritable Class ImageRequest
        Inherits Hosting.SimpleWorkerRequest

        Public ReadOnly Body As New MemoryStream()
        Public ContentType As String

        Public Sub New(site As String, query As String)
            MyBase.New("/", site, "Image.ashx", query, TextWriter.Null)
        End Sub

        Public Overrides Function MapPath(virtualPath As String) As String
            Return Path.Combine(GetAppPathTranslated(), virtualPath.TrimStart("/"c))
        End Function

        Public Overrides Sub SendResponseFromMemory(data As Byte(), length As Integer)
            Body.Write(data, 0, length)
        End Sub

        Public Overrides Sub SendKnownResponseHeader(index As Integer, value As String)
            If index = HeaderContentType Then ContentType = value
        End Sub
    End Class

    ''' <summary>
    ''' The MVC service pages' 16x16 icon link, through the handler the shipped web.config registers
    ''' for Image.ashx: the theme's logo (a site path) comes back as a 16x16 PNG.
    ''' </summary>
    <Fact>
    Public Sub Image_ScalesTheSitesImageToTheAskedSizeAsPng()
        Dim site As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(site.FullName, "deploy", "web", "web.config"))
            site = site.Parent
        Loop
        Dim web As String = Path.Combine(site.FullName, "deploy", "web")
        Dim entry = XDocument.Load(Path.Combine(web, "web.config")).Descendants("httpHandlers").Elements("add").Single(Function(e) CStr(e.Attribute("path")) = "Image.ashx")
        Dim handler = CType(Activator.CreateInstance(Type.GetType(CStr(entry.Attribute("type")), True)), IHttpHandler)
        AppDomain.CurrentDomain.SetData(".appPath", web & Path.DirectorySeparatorChar)
        AppDomain.CurrentDomain.SetData(".appVPath", "/")

        Dim request As New ImageRequest(web, "width=16&height=16&url=" & HttpUtility.UrlEncode("~/App_Themes/Default/Images/Logo.png"))
        Dim context As New HttpContext(request)
        handler.ProcessRequest(context)
        context.Response.Flush()

        Assert.Equal("image/png", request.ContentType)
        Using image As New Bitmap(New MemoryStream(request.Body.ToArray()))
            Assert.Equal(Imaging.ImageFormat.Png, image.RawFormat)
            Assert.Equal(New Size(16, 16), image.Size)
        End Using
    End Sub

End Class
