''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/WorkshopBrowser.ascx (ASP.interface_gamehosting_usercontrols_workshopbrowser_ascx): the controls its compiled class assigns and the handlers it wires:
''' the selected service's workshop files (or collections), newest first when sorted so, filtered by
''' the search text; a search for a file id shows that Steam Workshop item. Install and Update run
''' the automation's workshop install job for the service.
''' </summary>
Public Class WorkshopBrowser1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents CheckBoxCollections As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents PlaceHolderCollections As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelSortBy As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelBatchActions As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListSortBy As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents DownloadButtonSpan As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents ButtonBatchUpdate As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PlaceHolderButtonSpacer As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents RefreshButtonSpan As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents ButtonBatchReinstall As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PlaceHolderButtonSpacer2 As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents DeleteButtonSpan As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents ButtonBatchUninstall As SolneZa.SDK.Web.UI.Button
    Protected WithEvents LabelSortOverTimePeriod As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListSortTrendDays As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents PlaceHolderSortTrendDays As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelContentTypes As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListContentType As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TextboxSearch As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents DivFilters As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Repeater1 As System.Web.UI.WebControls.Repeater
    Protected WithEvents LabelTitle As SolneZa.SDK.Web.UI.Label
    Protected WithEvents HyperLinkPageSize9 As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents HyperLinkPageSize18 As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents HyperLinkPageSize30 As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents ImageFirst As SolneZa.SDK.Web.UI.Image
    Protected WithEvents HyperLinkFirstPage As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents ImagePrev As SolneZa.SDK.Web.UI.Image
    Protected WithEvents HyperLinkPrevPage As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents PlaceHolderPageLinks As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents ImageNext As SolneZa.SDK.Web.UI.Image
    Protected WithEvents HyperLinkNextPage As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents ImageLast As SolneZa.SDK.Web.UI.Image
    Protected WithEvents HyperLinkLastPage As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents PlaceHolderWorkshopFooter As System.Web.UI.WebControls.PlaceHolder

    Protected ReadOnly Property Message_Uninstall As String
        Get
            Return GetLocalResourceMessage("Message_Uninstall")
        End Get
    End Property

    Protected ReadOnly Property Message_Install As String
        Get
            Return GetLocalResourceMessage("Message_Install")
        End Get
    End Property

    Protected ReadOnly Property Message_Details As String
        Get
            Return GetLocalResourceMessage("Message_Details")
        End Get
    End Property

    Protected ReadOnly Property Message_By As String
        Get
            Return GetLocalResourceMessage("Message_By")
        End Get
    End Property

    Private _service As SolneZa.GameHosting.SDK.Objects.Service

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        _service = Web.GameHosting.ServiceTasks.SelectedService()
        Visible = _service IsNot Nothing
        If Visible AndAlso Not IsPostBack Then BindItems()
    End Sub

    Protected Sub Filter_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBoxCollections.CheckedChanged, DropDownListSortBy.SelectedIndexChanged, TextboxSearch.TextChanged
        BindItems()
    End Sub

    Private Sub BindItems()
        Dim files As IEnumerable(Of SolneZa.GameHosting.SDK.Objects.ServiceWorkshopFile) = SolneZa.GameHosting.SDK.Objects.ServiceWorkshopFile.GetServiceFileIds(_service.ServiceId).Cast(Of SolneZa.GameHosting.SDK.Objects.ServiceWorkshopFile)().Where(Function(f) f.IsCollection = CheckBoxCollections.Checked)
        If DropDownListSortBy.SelectedValue = "mostrecent" Then files = files.OrderByDescending(Function(f) f.InstallDate)
        Dim items As New List(Of SolneZa.Helper.Steam.WorkshopItem)
        For Each file In files
            Dim item As SolneZa.Helper.Steam.WorkshopItem = file.GetWorkshopItem()
            item.Installed = True
            item.UpdateAvailable = file.UpdateAvailable
            items.Add(item)
        Next
        Dim search As String = TextboxSearch.Text.Trim()
        Dim fileId As ULong
        If ULong.TryParse(search, fileId) Then
            items = items.Where(Function(i) i.FileId = fileId).ToList()
            If items.Count = 0 Then items.Add(SteamItem(fileId))
        ElseIf search.Length > 0 Then
            items = items.Where(Function(i) i.Title.IndexOf(search, StringComparison.OrdinalIgnoreCase) >= 0).ToList()
        End If
        Repeater1.DataSource = items
        Repeater1.DataBind()
    End Sub

    ''' <summary>The Steam Workshop item of the file id, from its details as Steam gives them.</summary>
    Private Shared Function SteamItem(fileId As ULong) As SolneZa.Helper.Steam.WorkshopItem
        Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
        Dim details = CType(serializer.DeserializeObject(SolneZa.Helper.Steam.WorkshopBrowser.GetFileDetails(fileId)), Dictionary(Of String, Object))
        Dim published As Object = CType(CType(details("response"), Dictionary(Of String, Object))("publishedfiledetails"), Object())(0)
        Dim file As New SolneZa.GameHosting.SDK.Objects.ServiceWorkshopFile() With {.FileId = fileId, .FileDetails = serializer.Serialize(published)}
        Return file.GetWorkshopItem()
    End Function

    ''' <summary>Install and Update hand the file to the automation's workshop install job; nothing uninstalls a workshop file.</summary>
    Protected Sub Install(ByVal sender As Object, ByVal e As EventArgs)
        Dim button As System.Web.UI.WebControls.LinkButton = CType(sender, System.Web.UI.WebControls.LinkButton)
        If button.CommandName = "Uninstall" Then Return
        Dim arguments As New SolneZa.SDK.Database.XmlField()
        arguments("serviceId") = _service.ServiceId
        arguments("fileId") = button.CommandArgument
        Dim task As SolneZa.TaskScheduler.SDK.Objects.Task = Web.GameHosting.ServiceTasks.ScheduleServiceTask(_service, "InstallWorkshopFile", arguments, Date.Now)
        Response.Redirect(String.Format("~/Interface/TaskScheduler/TaskStatusPopup.aspx?taskid={0}", task.TaskId), False)
    End Sub

    ''' <summary>The install link is for users the service's Workshop permission admits.</summary>
    Protected Sub LinkButtonInstall_OnLoad(ByVal sender As Object, ByVal e As EventArgs)
        CType(sender, System.Web.UI.Control).Visible = _service.GetPermission("Workshop").CurrentUserHasPermission()
    End Sub

End Class
