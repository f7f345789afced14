''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceMove.ascx (ASP.interface_gamehosting_usercontrols_servicemove_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceMove
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabConfig As Telerik.Web.UI.RadTab
    Protected WithEvents TabAdvanced As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripMove As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents CheckBoxShowAllServers As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelMoveTo As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Servers1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents Servers2 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelServerIp As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServerIps As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents CheckBoxKeepOriginal As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelMoveReminder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents MoveReminder As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents PanelConfig As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewConfig As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelScheduleMove As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonMoveNow As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonMoveTime As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents LabelCreateTime As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DateTimeMoveTime As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelAdvanced As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewAdvanced As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageMove As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    Private _service As SolneZa.GameHosting.SDK.Objects.Service

    ''' <summary>
    ''' Offers the other servers (of the service's operating system, or all of them) and the chosen
    ''' server's addresses; Save on the tool bar schedules the move.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        _service = ServiceTasks.SelectedService()
        If _service Is Nothing Then
            PanelContainer.Visible = False
            Return
        End If
        AddHandler CType(TabToolBar1, Web.Base.TabToolBar).ToolBar.ButtonClick, AddressOf ToolBar_ButtonClick
        AddHandler ServerList(Servers1).SelectedIndexChanged, AddressOf Servers_SelectedIndexChanged
        AddHandler ServerList(Servers2).SelectedIndexChanged, AddressOf Servers_SelectedIndexChanged

        If Not IsPostBack Then
            For Each server As SolneZa.SDK.Objects.Server In SolneZa.SDK.Objects.Server.GetServers()
                If server.ServerId = _service.ServerId Then Continue For
                ServerList(Servers2).Items.Add(New System.Web.UI.WebControls.ListItem(server.Name, CStr(server.ServerId)))
                If server.OperatingSystem = _service.OperatingSystem Then ServerList(Servers1).Items.Add(New System.Web.UI.WebControls.ListItem(server.Name, CStr(server.ServerId)))
            Next
        End If
        Servers1.Visible = Not CheckBoxShowAllServers.Checked
        Servers2.Visible = CheckBoxShowAllServers.Checked
    End Sub

    Private Shared Function ServerList(selection As System.Web.UI.Control) As SolneZa.SDK.Web.UI.AdvancedDropDownList
        Return CType(selection, Web.Base.ServerSelection).DropDownList
    End Function

    Private ReadOnly Property SelectedServerId As Integer
        Get
            Dim value As String = ServerList(If(CheckBoxShowAllServers.Checked, Servers2, Servers1)).SelectedValue
            Return If(String.IsNullOrEmpty(value), 0, CInt(value))
        End Get
    End Property

    Private Sub Servers_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        DropDownListServerIps.Items.Clear()
        If SelectedServerId = 0 Then Return
        For Each ip As SolneZa.SDK.Objects.ServerIp In SolneZa.SDK.Objects.ServerIp.GetIps(SelectedServerId)
            DropDownListServerIps.Items.Add(ip.IpAddress)
        Next
    End Sub

    Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadToolBarEventArgs)
        If e.Item.Value <> "save" OrElse SelectedServerId = 0 Then Return
        Dim toolBar As Web.Base.TabToolBar = CType(TabToolBar1, Web.Base.TabToolBar)
        Try
            Dim moveInfo As New SolneZa.GameHosting.SDK.Automation.GameHostingMoveInfo()
            moveInfo.ServiceId = _service.ServiceId
            moveInfo.ToServer = SelectedServerId
            moveInfo.ServerIp = DropDownListServerIps.SelectedValue
            moveInfo.DeleteOriginal = Not CheckBoxKeepOriginal.Checked
            moveInfo.OldRoot = _service.RootDirectory
            Dim moveTime As Date = If(RadioButtonMoveTime.Checked, ServiceTasks.SelectedTime(DateTimeMoveTime), Date.Now)
            Dim task As SolneZa.TaskScheduler.SDK.Objects.Task = ServiceTasks.ScheduleServiceTask(_service, "MoveService", moveInfo, moveTime)
            Response.Redirect(String.Format("~/Interface/TaskScheduler/TaskStatusPopup.aspx?taskid={0}", task.TaskId), False)
        Catch ex As Exception
            toolBar.Message.ShowErrorMessage(ex)
        End Try
    End Sub

End Class
