''' <summary>
''' Code-behind of ~/Interface/GameHosting/ServiceLink.aspx (ASP.interface_gamehosting_servicelink_aspx): the controls its compiled class assigns, and the page
''' logic: the game link the query string selects (linkid), opened inside the panel for the selected
''' service, its [name] and {name} tokens replaced by the service's variables.
''' </summary>
Public Class ServiceLink
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents CustomLink As System.Web.UI.HtmlControls.HtmlGenericControl

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim service As SolneZa.GameHosting.SDK.Objects.Service = ServiceTasks.SelectedService()
        Dim link As SolneZa.GameHosting.SDK.Objects.GameLink = SolneZa.GameHosting.SDK.Objects.GameLink.GetSelectedLink()
        If service Is Nothing OrElse link Is Nothing OrElse Not link.CurrentUserHasPermission(SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(service.ServerId), service) Then
            CustomLink.Visible = False
            Return
        End If

        Dim url As String = link.Url
        Dim vars As SolneZa.SDK.Database.XmlField = service.Variables
        For Each v As String In vars.Keys
            If vars(v) IsNot Nothing Then
                url = url.Replace(String.Format("[{0}]", v), CStr(vars(v))).Replace(String.Format("{{{0}}}", v), CStr(vars(v)))
            End If
        Next
        If url.StartsWith("/") OrElse url.StartsWith("~") Then url = ResolveUrl(url)
        CustomLink.Attributes("src") = url
    End Sub

End Class
