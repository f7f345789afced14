Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Web.Hosting
Imports Xunit

Public Class PageTests

    ''' <summary>
    ''' Runs requests inside the ASP.NET domain of a site folder.
    ''' </summary>
    Public Class Host
        Inherits MarshalByRefObject

        Public Function Process(ByVal page As String, ByVal form As String) As String
            Dim output As New StringWriter()
            HttpRuntime.ProcessRequest(New Request(page, form, output))
            Return output.ToString()
        End Function
    End Class

    ''' <summary>
    ''' A GET, or a form post when form is given.
    ''' </summary>
    Private NotInheritable Class Request
        Inherits SimpleWorkerRequest

        Private ReadOnly _body As Byte()

        Public Sub New(ByVal page As String, ByVal form As String, ByVal output As TextWriter)
            MyBase.New(page, String.Empty, output)
            If form IsNot Nothing Then _body = Text.Encoding.ASCII.GetBytes(form)
        End Sub

        Public Overrides Function GetHttpVerbName() As String
            Return If(_body Is Nothing, "GET", "POST")
        End Function

        Public Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
            If _body IsNot Nothing AndAlso index = HeaderContentType Then Return "application/x-www-form-urlencoded"
            If _body IsNot Nothing AndAlso index = HeaderContentLength Then Return _body.Length.ToString()
            Return MyBase.GetKnownRequestHeader(index)
        End Function

        Public Overrides Function GetPreloadedEntityBody() As Byte()
            Return _body
        End Function

        Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
            Return _body IsNot Nothing
        End Function
    End Class

    ''' <summary>
    ''' A site with the built assemblies in bin/, the system theme the SDK reads and one C# page
    ''' (Mono compiles C# pages at run time) on SolneZa.SDK.Web.UI.Page that needs no sign-in.
    ''' </summary>
    Private Shared Function CreateSite() As String
        Dim site As String = Path.Combine(Path.GetTempPath(), "sdkweb-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(site, "bin"))
        For Each assembly As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.dll")
            File.Copy(assembly, Path.Combine(site, "bin", Path.GetFileName(assembly)))
        Next
        Directory.CreateDirectory(Path.Combine(site, "themes", "system", "Default"))
        File.WriteAllText(Path.Combine(site, "themes", "system", "Default", "Theme.config"), String.Empty)
        File.WriteAllText(Path.Combine(site, "web.config"),
            "<?xml version=""1.0""?><configuration><appSettings><add key=""AjaxEnabled"" value=""true""/>" &
            "<add key=""AjaxCallBackEnabled"" value=""true""/></appSettings><system.web>" &
            "<compilation debug=""true"" targetFramework=""4.5""/><customErrors mode=""Off""/></system.web></configuration>")
        File.WriteAllText(Path.Combine(site, "state.aspx"),
            "<%@ Page Language=""C#"" Inherits=""SolneZa.SDK.Web.UI.Page"" RequiresAuthentication=""false"" %>" &
            "<script runat=""server"">protected void Page_Load(object s, System.EventArgs e) {" &
            " if (!IsPostBack) ViewState[""greeting""] = ""kept""; Out.Text = ""state="" + ViewState[""greeting""]; }</script>" &
            "<html><body><form id=""form1"" runat=""server""><asp:Label runat=""server"" id=""Out""/></form></body></html>")
        Return site
    End Function

    ''' <summary>
    ''' The page renders its script manager and compressed view state, and a postback of that
    ''' state gets the page's view state back.
    ''' </summary>
    <Fact>
    Public Sub PageKeepsItsViewStateAcrossAPostBack()
        Dim site As String = CreateSite()
        Try
            Dim siteHost = CType(ApplicationHost.CreateApplicationHost(GetType(Host), "/", site), Host)

            Dim firstResponse As String = siteHost.Process("state.aspx", Nothing)
            Assert.Contains("PageRequestManager._initialize('ScriptManager'", firstResponse)
            Dim field = Regex.Match(firstResponse, "name=""__Compressed_VIEWSTATE"" id=""__Compressed_VIEWSTATE"" value=""([^""]*)""")
            Assert.True(field.Success, firstResponse)

            Dim postBack As String = siteHost.Process("state.aspx",
                "__VIEWSTATE=&__EVENTTARGET=&__EVENTARGUMENT=&__Compressed_VIEWSTATE=" & HttpUtility.UrlEncode(field.Groups(1).Value))
            Assert.Contains("<span id=""Out"">state=kept</span>", postBack)
        Finally
            Directory.Delete(site, True)
        End Try
    End Sub

End Class
