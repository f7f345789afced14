Imports VoiceHost = SolneZa.GameHosting.SDK.Objects.TeamSpeakServer

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/TeamSpeakServerDetails.ascx (ASP.interface_gamehosting_usercontrols_teamspeakserverdetails_ascx):
''' the voice host that the query string's teamspeakid names, or a new one: its connection (host
''' name, query port, super admin), data center, version and the defaults its voice servers get,
''' and the service that runs it on one of the panel's servers (its TeamSpeak server program); the
''' tool bar's Save stores it.
''' </summary>
Public Class TeamSpeakServerDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabTeamSpeakServer As Telerik.Web.UI.RadTab
    Protected WithEvents TabDefaultSettings As Telerik.Web.UI.RadTab
    Protected WithEvents TabServiceSettings As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripTeamSpeakServer As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As Global.Web.Base.TabToolBar
    Protected WithEvents LabelTeamSpeakServerId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelTeamSpeakServerIdDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelDatacenter As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListDatacenter As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelTeamspeakVersion As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListTeamspeakVersion As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelTeamSpeak3Reminder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TeamSpeak3Reminder As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents CheckBoxEnabled As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorName As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelHostname As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxHostname As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorHostName As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelTelnetPort As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxTelnetPort As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelWebPort As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxWebPort As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelStartPort As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxStartPort As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelSuperAdmin As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxSuperAdmin As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorSuperAdmin As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelSuperAdminPassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxSuperAdminPassword As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorSuperAdminPassword As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelTSDNS As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListTSDNS As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRTSDNS As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServerOwner As SolneZa.SDK.Web.UI.Label
    Protected WithEvents UsersServerOwner As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents CheckBoxResolveHostname As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxEnableSnapShots As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TREnableSnapShots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelMaxSnapShots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxMaxSnapShots As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TRMaxSnapShots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewTeamSpeakServer As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelWebPostPostUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxWebPostPostUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelWebPostLinkUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxWebPostLinkUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelWelcomeMessage As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxWelcomeMessage As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCodecs As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolder1 As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelTS2Settings As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents LabelUploadQuota As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxUploadQuota As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelDownloadQuota As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDownloadQuota As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelTS3WelcomeMessage As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxTS3WelcomeMessage As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PanelTS3Settings As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewDefaultSettings As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxTeamSpeakService As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelTeamSpeakDedicatedServer As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ServersTeamSpeakDedicatedServer As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelTeamSpeakExecutable As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxTeamSpeakExecutable As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelTeamSpeakArguments As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxTeamSpeakArguments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelTeamSpeakWorkingDir As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxTeamSpeakWorkingDir As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PageViewServiceSettings As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageTeamSpeakServer As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    Private Sub TeamSpeakServerDetails_Init(sender As Object, e As EventArgs) Handles Me.Init
        AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBar_ButtonClick
        Message = TabToolBar1.Message
    End Sub

    Private Sub TeamSpeakServerDetails_Load(sender As Object, e As EventArgs) Handles Me.Load
        If IsPostBack Then Return
        DropDownListDatacenter.DataSource = SolneZa.SDK.Objects.Datacenter.GetDatacenters()
        DropDownListDatacenter.DataBind()
        For Each serviceServer As SolneZa.SDK.Objects.Server In SolneZa.SDK.Objects.Server.GetServers()
            ServiceServerList.Items.Add(New System.Web.UI.WebControls.ListItem(serviceServer.Name, CStr(serviceServer.ServerId)))
        Next
        Dim server As VoiceHost = VoiceHost.GetSelectedTeamSpeakServer()
        If server Is Nothing Then Return
        DropDownListDatacenter.SelectedValue = CStr(server.DatacenterId)
        DropDownListTeamspeakVersion.SelectedValue = CStr(server.Version)
        CheckBoxEnabled.Checked = server.Enabled
        TextBoxName.Text = server.Name
        TextBoxHostname.Text = server.Hostname
        NumericTextBoxTelnetPort.Value = server.TelnetPort
        NumericTextBoxWebPort.Value = server.WebPort
        NumericTextBoxStartPort.Value = server.StartPort
        TextBoxSuperAdmin.Text = server.SuperAdminLogin
        TextBoxSuperAdminPassword.Attributes("value") = server.SuperAdminPassword
        CheckBoxResolveHostname.Checked = server.ResolveResellerHostname
        CheckBoxEnableSnapShots.Checked = server.EnableSnapShots
        NumericTextBoxMaxSnapShots.Value = server.MaxSnapShots
        TextBoxWebPostPostUrl.Text = server.WebPostPostUrl
        TextBoxWebPostLinkUrl.Text = server.WebPostLinkUrl
        TextBoxWelcomeMessage.Text = server.WelcomeMessage
        TextBoxTS3WelcomeMessage.Text = server.WelcomeMessage
        TextBoxUploadQuota.Text = CStr(server.UploadQuota)
        TextBoxDownloadQuota.Text = CStr(server.DownloadQuota)
        CheckBoxTeamSpeakService.Checked = server.ServiceId > 0
        If server.ServiceId = 0 Then Return
        Dim service As New SolneZa.SDK.Objects.Service(server.ServiceId)
        ServiceServerList.SelectedValue = CStr(service.ServerId)
        TextBoxTeamSpeakExecutable.Text = service.Executable
        TextBoxTeamSpeakArguments.Text = service.CommandLineArguments
        TextBoxTeamSpeakWorkingDir.Text = service.WorkingDirectory
    End Sub

    Private ReadOnly Property ServiceServerList As SolneZa.SDK.Web.UI.AdvancedDropDownList
        Get
            Return CType(ServersTeamSpeakDedicatedServer, Global.Web.Base.ServerSelection).DropDownList
        End Get
    End Property

    ''' <summary>The settings panels and the version 3 reminder follow the chosen version.</summary>
    Private Sub TeamSpeakServerDetails_PreRender(sender As Object, e As EventArgs) Handles Me.PreRender
        Dim isVersion3 As Boolean = DropDownListTeamspeakVersion.SelectedValue = "3"
        PanelTS2Settings.Visible = Not isVersion3
        PanelTS3Settings.Visible = isVersion3
        TeamSpeak3Reminder.Visible = isVersion3
    End Sub

    Private Sub ToolBar_ButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
        If e.Item.Value <> "save" Then Return
        Page.Validate("TeamSpeakServer")
        If Not Page.IsValid Then Return
        Dim server As VoiceHost = VoiceHost.GetSelectedTeamSpeakServer()
        If server Is Nothing Then
            server = New VoiceHost()
            server.GenerateKey()
        End If
        server.DatacenterId = CInt(DropDownListDatacenter.SelectedValue)
        server.Version = CInt(DropDownListTeamspeakVersion.SelectedValue)
        server.Enabled = CheckBoxEnabled.Checked
        server.Name = TextBoxName.Text
        server.Hostname = TextBoxHostname.Text
        server.TelnetPort = CInt(NumericTextBoxTelnetPort.Value.GetValueOrDefault())
        server.WebPort = CInt(NumericTextBoxWebPort.Value.GetValueOrDefault())
        server.StartPort = CInt(NumericTextBoxStartPort.Value.GetValueOrDefault())
        server.SuperAdminLogin = TextBoxSuperAdmin.Text
        If TextBoxSuperAdminPassword.Text.Length > 0 Then server.SuperAdminPassword = TextBoxSuperAdminPassword.Text
        server.ResolveResellerHostname = CheckBoxResolveHostname.Checked
        server.EnableSnapShots = CheckBoxEnableSnapShots.Checked
        server.MaxSnapShots = CInt(NumericTextBoxMaxSnapShots.Value.GetValueOrDefault())
        server.WebPostPostUrl = TextBoxWebPostPostUrl.Text
        server.WebPostLinkUrl = TextBoxWebPostLinkUrl.Text
        If server.Version = 3 Then
            server.WelcomeMessage = TextBoxTS3WelcomeMessage.Text
        Else
            server.WelcomeMessage = TextBoxWelcomeMessage.Text
            server.UploadQuota = CULng(Val(TextBoxUploadQuota.Text))
            server.DownloadQuota = CULng(Val(TextBoxDownloadQuota.Text))
        End If
        server.ServiceId = If(CheckBoxTeamSpeakService.Checked, SaveService(server), 0)
        If server.Save() Then
            Message.ShowMessage(SolneZa.GameHosting.SDK.Resources.Objects.TeamSpeakServer.Message_Saved)
        End If
    End Sub

    ''' <summary>
    ''' The service that runs the voice host's server program on the chosen server, as the service
    ''' manager starts it (executable, arguments, working folder); owned by the voice host's owner.
    ''' </summary>
    Private Function SaveService(server As VoiceHost) As Integer
        Dim service As New SolneZa.SDK.Objects.Service()
        If server.ServiceId > 0 Then service = New SolneZa.SDK.Objects.Service(server.ServiceId) Else service.GenerateKey()
        service.ServerId = CInt(ServiceServerList.SelectedValue)
        service.UserId = server.OwnerId
        service.Name = server.Name
        service.Executable = TextBoxTeamSpeakExecutable.Text
        service.CommandLineArguments = TextBoxTeamSpeakArguments.Text
        service.WorkingDirectory = TextBoxTeamSpeakWorkingDir.Text
        service.Save()
        Return service.ServiceId
    End Function

End Class
