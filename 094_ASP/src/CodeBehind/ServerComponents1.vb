Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ServerComponents.ascx (ASP.interface_base_usercontrols_servercomponents_ascx): the components a server
    ''' can run (ModuleXref), the ones enabled on the server (MonitorComponentEnabled) checked; Save enables
    ''' the checked ones and disables the others.
    ''' </summary>
    Public Class ServerComponents1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManagerProxy1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents TabServerComponents As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripServerComponents As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents GridComponents As ASP.interface_base_usercontrols_grid_grid_ascx
        Protected WithEvents PageViewServerComponents As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageServerComponents As Telerik.Web.UI.RadMultiPage


        ''' <summary>
        ''' The server whose components are shown (the query string's serverId unless set).
        ''' </summary>
        Public Property ServerId As Integer
            Get
                If ViewState("ServerId") Is Nothing Then
                    Dim svr As Server = SolneZa.SDK.Objects.Server.GetSelectedServer()
                    ViewState("ServerId") = If(svr Is Nothing, SolneZa.SDK.MonitorConfiguration.ThisServerId, svr.ServerId)
                End If
                Return CInt(ViewState("ServerId"))
            End Get
            Set(value As Integer)
                ViewState("ServerId") = value
            End Set
        End Property

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBarButtonClick
        End Sub

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If Not IsPostBack Then BindComponents()
        End Sub

        Private Sub ToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "save" Then Return
            Try
                Dim enabled As New List(Of String)
                For Each item As Telerik.Web.UI.GridDataItem In GridComponents.Grid.Items
                    Dim selected = TryCast(item.FindControl("SelectCheckBox"), System.Web.UI.WebControls.CheckBox)
                    If selected IsNot Nothing AndAlso selected.Checked Then enabled.Add(ComponentKey(CStr(item.GetDataKeyValue("ModuleId")), CInt(item.GetDataKeyValue("ComponentId"))))
                Next
                SaveEnabledComponents(enabled)
                BindComponents()
            Catch ex As Exception
                TabToolBar1.Message.ShowErrorMessage(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Lists the components a server can run, those enabled on this server checked.
        ''' </summary>
        Protected Sub BindComponents()
            Dim enabled As List(Of String) = EnabledComponents()
            Dim grid = GridComponents.Grid
            grid.MasterTableView.DataKeyNames = {"ModuleId", "ComponentId"}
            grid.DataSource = ModuleComponent.GetServerComponents(True)
            grid.DataBind()
            For Each item As Telerik.Web.UI.GridDataItem In grid.Items
                Dim selected = TryCast(item.FindControl("SelectCheckBox"), System.Web.UI.WebControls.CheckBox)
                If selected IsNot Nothing Then selected.Checked = enabled.Contains(ComponentKey(CStr(item.GetDataKeyValue("ModuleId")), CInt(item.GetDataKeyValue("ComponentId"))))
            Next
        End Sub

        ''' <summary>
        ''' The components enabled on this server, as module id|component id.
        ''' </summary>
        Protected Function EnabledComponents() As List(Of String)
            Return ServerEnabledComponent.GetServerComponents(ServerId).Cast(Of ServerEnabledComponent)().Select(Function(c) ComponentKey(c.ModuleId, c.ComponentId)).ToList()
        End Function

        ''' <summary>
        ''' Enables on this server the visible components listed (module id|component id) and
        ''' disables the others.
        ''' </summary>
        Protected Sub SaveEnabledComponents(enabled As ICollection(Of String))
            Dim current As List(Of String) = EnabledComponents()
            For Each component As ModuleComponent In ModuleComponent.GetServerComponents(True)
                Dim key As String = ComponentKey(component.ModuleId, component.ComponentId)
                If enabled.Contains(key) AndAlso Not current.Contains(key) Then
                    Dim serverComponent As New ServerEnabledComponent With {.ModuleId = component.ModuleId, .ComponentId = component.ComponentId, .ServerId = ServerId}
                    serverComponent.Save()
                ElseIf Not enabled.Contains(key) AndAlso current.Contains(key) Then
                    Dim serverComponent As New ServerEnabledComponent(component.ModuleId, component.ComponentId, ServerId)
                    serverComponent.Delete()
                End If
            Next
        End Sub

        Private Shared Function ComponentKey(moduleId As String, componentId As Integer) As String
            Return moduleId.ToUpperInvariant() & "|" & componentId
        End Function

    End Class
End Namespace
