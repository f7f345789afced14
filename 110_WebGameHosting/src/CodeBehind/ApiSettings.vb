Imports System.Web.UI.WebControls
Imports SolneZa.GameHosting.SDK.Objects.Extensions

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ApiSettings.ascx (ASP.interface_gamehosting_usercontrols_apisettings_ascx): the controls its compiled class assigns, and the
''' page logic: the game hosting part of the owner's API settings (where the API creates services,
''' the reseller packages it uses, whether a missing service fails a delete or suspend), saved with
''' the API config into the settings 215's ApiConfig extensions read.
''' </summary>
Public Class ApiSettings
    Inherits SolneZa.SDK.Web.UI.DynamicUserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents LabelServerSelection As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServerSelection As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelServers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxServers As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents LabelTeamspeakServerSelection As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListTeamspeakServerSelection As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelTeamspeakServers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxTeamspeakServers As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents CheckBoxFailIfServiceDoesNotExist As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxFailIfServiceDoesNotExistSuspend As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents PanelAdminSettings As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents LabelGameServerPackage As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListGameServerPackage As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelVoiceServerPackage As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListVoiceServerPackage As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelTeamSpeakServerPackage As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListTeamSpeakServerPackage As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents PanelResellerSettings As SolneZa.SDK.Web.UI.Panel

    ''' <summary>
    ''' The API config of the signed-in owner (the administrator's outside a session), as the API
    ''' settings page keeps it.
    ''' </summary>
    Private Shared Function GetConfig() As SolneZa.SDK.Objects.ApiConfig
        Return New SolneZa.SDK.Objects.ApiConfig(If(SolneZa.SDK.Session.IsAuthenticated(), SolneZa.SDK.Session.GetCurrentUser().UserId, 1))
    End Function

    Public Overrides Sub ParentCallback(sender As Object, e As SolneZa.SDK.Web.UI.DynamicControlCallbackArgs)
        If e.Action <> "Save" OrElse Not TypeOf e.Object Is SolneZa.SDK.Objects.ApiConfig Then Return
        Try
            Dim config As SolneZa.SDK.Objects.ApiConfig = CType(e.Object, SolneZa.SDK.Objects.ApiConfig)
            Dim settings As SolneZa.SDK.Database.XmlField = config.GetGameHostingModuleSettings()
            settings.SetValue(ApiConfigSettings.ServerSelectionMethod, CInt(SelectionMethod(DropDownListServerSelection)))
            settings.SetValue(ApiConfigSettings.GameServerIds, SelectedValues(ListBoxServers), GetType(String()))
            settings.SetValue(ApiConfigSettings.TeamSpeakServerSelectionMethod, CInt(SelectionMethod(DropDownListTeamspeakServerSelection)))
            settings.SetValue(ApiConfigSettings.TeamSpeakServerIds, SelectedValues(ListBoxTeamspeakServers), GetType(String()))
            settings.SetValue(ApiConfigSettings.FailIfServiceNotFoundDelete, CheckBoxFailIfServiceDoesNotExist.Checked)
            settings.SetValue(ApiConfigSettings.FailIfServiceNotFoundSuspend, CheckBoxFailIfServiceDoesNotExistSuspend.Checked)
            If PanelResellerSettings.Visible Then
                settings.SetValue(ApiConfigSettings.GameResellerPackage, CInt(Val(DropDownListGameServerPackage.SelectedValue)))
                settings.SetValue(ApiConfigSettings.VoiceResellerPackage, CInt(Val(DropDownListVoiceServerPackage.SelectedValue)))
                settings.SetValue(ApiConfigSettings.TeamSpeakResellerPackage, CInt(Val(DropDownListTeamSpeakServerPackage.SelectedValue)))
            End If
            config.SaveGameHostingModuleSettings(settings)
        Catch ex As Exception
            e.ErrorMessage = ex.Message
            e.ReturnStatus = SolneZa.SDK.Integration.ReturnStatus.AbortError
        End Try
    End Sub

    ''' <summary>
    ''' Administrators pick the servers; a reseller picks the user packages the API's services go into.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If IsPostBack Then Return
        Dim isAdmin As Boolean = Not SolneZa.SDK.Session.IsAuthenticated() OrElse SolneZa.SDK.Session.GetCurrentUser().UserType = SolneZa.SDK.Objects.UserType.Admin
        PanelAdminSettings.Visible = isAdmin
        PanelResellerSettings.Visible = Not isAdmin

        Dim config As SolneZa.SDK.Objects.ApiConfig = GetConfig()
        ListBoxServers.Items.Add(New ListItem(GetLocalResourceMessage("AllServers"), "-1"))
        ListBoxServers.AppendDataBoundItems = True
        ListBoxServers.DataSource = SolneZa.SDK.Objects.Server.GetServers()
        ListBoxServers.DataBind()
        ListBoxTeamspeakServers.Items.Add(New ListItem(GetLocalResourceMessage("AllTeamspeakServers"), "-1"))
        ListBoxTeamspeakServers.AppendDataBoundItems = True
        ListBoxTeamspeakServers.DataSource = SolneZa.GameHosting.SDK.Objects.TeamSpeakServer.GetTeamSpeakServers()
        ListBoxTeamspeakServers.DataBind()
        BindSelectionMethods(DropDownListServerSelection, config.GetServerSelectionMethod())
        SelectValues(ListBoxServers, config.GetServerIds())
        BindSelectionMethods(DropDownListTeamspeakServerSelection, config.GetTeamSpeakServerSelectionMethod())
        SelectValues(ListBoxTeamspeakServers, config.GetTeamSpeakServerIds())
        CheckBoxFailIfServiceDoesNotExist.Checked = config.GetFailIfServiceNotFoundDelete()
        CheckBoxFailIfServiceDoesNotExistSuspend.Checked = config.GetFailIfServiceNotFoundSuspend()

        If Not isAdmin Then
            Dim packages As SolneZa.SDK.Objects.ObjectList = SolneZa.SDK.Objects.UserPackage.GetUserPackages(SolneZa.SDK.Session.GetCurrentUser().UserId)
            For Each list As SolneZa.SDK.Web.UI.DropDownList In {DropDownListGameServerPackage, DropDownListVoiceServerPackage, DropDownListTeamSpeakServerPackage}
                list.DataSource = packages
                list.DataBind()
            Next
            SelectValue(DropDownListGameServerPackage, config.GetGameResellerPackage())
            SelectValue(DropDownListVoiceServerPackage, config.GetVoiceResellerPackage())
            SelectValue(DropDownListTeamSpeakServerPackage, config.GetTeamSpeakResellerPackage())
        End If
    End Sub

End Class
