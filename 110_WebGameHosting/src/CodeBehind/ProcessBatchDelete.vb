Imports System.Web.UI.WebControls

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ProcessBatchDelete.ascx (ASP.interface_gamehosting_usercontrols_processbatchdelete_ascx): the controls its compiled class assigns, and the
''' page logic: the game services of a server and game picked for the batch delete tool, handed on as
''' the automation's deletion arguments.
''' </summary>
Public Class ProcessBatchDelete
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelServers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Servers1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelGame As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListGame As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelServices As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxServices As SolneZa.SDK.Web.UI.ListBox

    Private ReadOnly Property ServerList As SolneZa.SDK.Web.UI.AdvancedDropDownList
        Get
            Return CType(Servers1, Global.Web.Base.ServerSelection).DropDownList
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        AddHandler ServerList.SelectedIndexChanged, AddressOf Selection_Changed
        If IsPostBack Then Return
        For Each server As SolneZa.SDK.Objects.Server In SolneZa.SDK.Objects.Server.GetServers()
            ServerList.Items.Add(New ListItem(server.Name, CStr(server.ServerId)))
        Next
        DropDownListGame.DataSource = SolneZa.GameHosting.SDK.Objects.Game.GetGames()
        DropDownListGame.DataBind()
        LoadServices()
    End Sub

    Protected Sub Selection_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles DropDownListGame.SelectedIndexChanged
        LoadServices()
    End Sub

    ''' <summary>The services of the picked server that run the picked game.</summary>
    Private Sub LoadServices()
        ListBoxServices.Items.Clear()
        If ServerList.SelectedValue = String.Empty OrElse DropDownListGame.SelectedValue = String.Empty Then Return
        For Each service As SolneZa.GameHosting.SDK.Objects.Service In SolneZa.GameHosting.SDK.Objects.Service.GetServicesByServerId(CInt(ServerList.SelectedValue))
            If service.GameId = CInt(DropDownListGame.SelectedValue) Then ListBoxServices.Items.Add(New ListItem(service.GameShortNameAndConnectionInfo, CStr(service.ServiceId)))
        Next
    End Sub

    ''' <summary>
    ''' The automation's delete job's arguments for the services picked.
    ''' </summary>
    Public Function GetArguments() As SolneZa.GameHosting.SDK.Automation.GameHostingDeletionInfo
        Dim deletionInfo As New SolneZa.GameHosting.SDK.Automation.GameHostingDeletionInfo()
        deletionInfo.ServiceIds = ListBoxServices.Items.Cast(Of ListItem)().Where(Function(i) i.Selected).Select(Function(i) CInt(i.Value)).ToArray()
        Return deletionInfo
    End Function

End Class
