''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceMaps.ascx (ASP.interface_gamehosting_usercontrols_servicemaps_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceMaps1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabMapPacks As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripMapPacks As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelMapPack As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListMapPack As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelComments As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelCommentsDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRComments As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelMapList As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxMapList As Telerik.Web.UI.RadListBox
    Protected WithEvents TRMapList As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxOverwriteFiles As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents PanelMapPacks As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewMapPacks As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageMapPacks As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    Private _service As SolneZa.GameHosting.SDK.Objects.Service

    ''' <summary>
    ''' Lists the game's map packs; a map file list pack shows its maps to choose from. Save on the
    ''' tool bar schedules the pack's install into the service.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        _service = SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService()
        If _service Is Nothing Then
            PanelContainer.Visible = False
            Return
        End If
        AddHandler CType(TabToolBar1, Web.Base.TabToolBar).ToolBar.ButtonClick, AddressOf ToolBar_ButtonClick

        If Not IsPostBack Then
            For Each mapPack As SolneZa.GameHosting.SDK.Objects.GameMapPack In _service.Game.MapPacks
                DropDownListMapPack.Items.Add(New System.Web.UI.WebControls.ListItem(mapPack.Name, CStr(mapPack.MapPackId)))
            Next
            ShowMapPack()
        End If
    End Sub

    Private Function SelectedMapPack() As SolneZa.GameHosting.SDK.Objects.GameMapPack
        If String.IsNullOrEmpty(DropDownListMapPack.SelectedValue) Then Return Nothing
        Return _service.Game.MapPacks.Cast(Of SolneZa.GameHosting.SDK.Objects.GameMapPack)().FirstOrDefault(Function(p) p.MapPackId = CInt(DropDownListMapPack.SelectedValue))
    End Function

    Private Sub ShowMapPack()
        Dim mapPack As SolneZa.GameHosting.SDK.Objects.GameMapPack = SelectedMapPack()
        ListBoxMapList.Items.Clear()
        TRComments.Visible = mapPack IsNot Nothing AndAlso Not String.IsNullOrEmpty(mapPack.Comments)
        TRMapList.Visible = mapPack IsNot Nothing AndAlso mapPack.MapPackType = SolneZa.GameHosting.SDK.Objects.MapPackType.MapFileList
        If mapPack Is Nothing Then Return
        LabelCommentsDisplay.Text = mapPack.Comments
        If TRMapList.Visible Then
            For Each mapFile As String In mapPack.File.Split({ControlChars.Cr, ControlChars.Lf, ";"c}, StringSplitOptions.RemoveEmptyEntries)
                ListBoxMapList.Items.Add(mapFile.Trim())
            Next
        End If
    End Sub

    Protected Sub DropDownListMapPack_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DropDownListMapPack.SelectedIndexChanged
        ShowMapPack()
    End Sub

    Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadToolBarEventArgs)
        Dim mapPack As SolneZa.GameHosting.SDK.Objects.GameMapPack = SelectedMapPack()
        If e.Item.Value <> "save" OrElse mapPack Is Nothing Then Return
        Try
            Dim installInfo As New SolneZa.GameHosting.SDK.Automation.GameHostingMapPackInstallInfo()
            installInfo.ServiceId = _service.ServiceId
            installInfo.MapPackId = mapPack.MapPackId
            installInfo.MapFiles = ListBoxMapList.Items.Cast(Of System.Web.UI.WebControls.ListItem)().Where(Function(i) i.Selected).Select(Function(i) i.Value).ToArray()
            installInfo.Overwrite = CheckBoxOverwriteFiles.Checked
            Dim task As SolneZa.TaskScheduler.SDK.Objects.Task = ServiceTasks.ScheduleServiceTask(_service, "InstallMapPack", installInfo, Date.Now)
            Response.Redirect(String.Format("~/Interface/TaskScheduler/TaskStatusPopup.aspx?taskid={0}", task.TaskId), False)
        Catch ex As Exception
            CType(TabToolBar1, Web.Base.TabToolBar).Message.ShowErrorMessage(ex)
        End Try
    End Sub

End Class
