Imports System.IO
Imports System.Reflection
Imports System.Web
Imports System.Web.Hosting
Imports System.Web.UI
Imports SolneZa.SDK.Web
Imports Xunit

Public Class ViewStateCompressorTests

    ''' <summary>
    ''' A form post carrying the given url-encoded body.
    ''' </summary>
    Private NotInheritable Class FormPost
        Inherits SimpleWorkerRequest

        Private ReadOnly _body As Byte()

        Public Sub New(ByVal body As String)
            MyBase.New("/", Path.GetTempPath(), "page.aspx", String.Empty, New StringWriter())
            _body = Text.Encoding.ASCII.GetBytes(body)
        End Sub

        Public Overrides Function GetHttpVerbName() As String
            Return "POST"
        End Function

        Public Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
            If index = HeaderContentType Then Return "application/x-www-form-urlencoded"
            If index = HeaderContentLength Then Return _body.Length.ToString()
            Return MyBase.GetKnownRequestHeader(index)
        End Function

        Public Overrides Function GetPreloadedEntityBody() As Byte()
            Return _body
        End Function

        Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
            Return True
        End Function
    End Class

    ''' <summary>
    ''' What one request saves into __Compressed_VIEWSTATE, the postback loads back. Mono keeps a
    ''' page's registered hidden fields in ClientScriptManager.hiddenFields and its request in
    ''' Page._request (set by ProcessRequest, which needs a hosted site).
    ''' </summary>
    <Fact>
    Public Sub StateSavedInTheCompressedFieldLoadsOnPostBack()
        Dim firstPage As New Page()
        Dim saver As New ViewStateCompressor(firstPage)
        saver.ViewState = New Pair("title", New ArrayList From {1, "two"})
        saver.ControlState = "selected tab"
        saver.Save()

        Dim hiddenFields = CType(GetType(ClientScriptManager).GetField("hiddenFields", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(firstPage.ClientScript), Hashtable)
        Dim field As String = CStr(hiddenFields("__Compressed_VIEWSTATE"))
        Assert.False(String.IsNullOrEmpty(field))

        Dim postBack As New Page()
        Dim context As New HttpContext(New FormPost("__Compressed_VIEWSTATE=" & HttpUtility.UrlEncode(field)))
        GetType(Page).GetField("_request", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(postBack, context.Request)
        Dim loader As New ViewStateCompressor(postBack)
        loader.Load()

        Dim viewState = Assert.IsType(Of Pair)(loader.ViewState)
        Assert.Equal("title", viewState.First)
        Assert.Equal(New Object() {1, "two"}, CType(viewState.Second, ArrayList).ToArray())
        Assert.Equal("selected tab", loader.ControlState)
    End Sub

End Class
