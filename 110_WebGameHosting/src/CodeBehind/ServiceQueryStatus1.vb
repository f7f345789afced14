''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceQueryStatus.ascx (ASP.interface_gamehosting_usercontrols_servicequerystatus_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceQueryStatus1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents RadCodeBlock1 As Telerik.Web.UI.RadCodeBlock
    Protected WithEvents LabelGameServerProtocol As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListQueryProtocol As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents ButtonQuery As SolneZa.SDK.Web.UI.Button
    Protected WithEvents LabelGameServerIp As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxGameServerIp As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorGameServerIp As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelGameServerQueryPort As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxQueryPort As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents PanelQueryTool As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents TabCurrentActivity As Telerik.Web.UI.RadTab
    Protected WithEvents TabVariables As Telerik.Web.UI.RadTab
    Protected WithEvents TabHistoricalData As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripQueryStatus As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelRConCommand As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxRConCommand As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorRConCommand As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelRConPassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxRConPassword As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxSaveRConPassword As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRRConPassword As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LinkButtonExecuteCommand As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents HyperLinkCancel As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents MessageRCon As SolneZa.SDK.Web.UI.Message
    Protected WithEvents PanelRConContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PanelRCon As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents LabelName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelNameDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelMap As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelMapDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TDMapDisplay As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents LabelGameType As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelGameTypeDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelPlayers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelMaxPlayers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelPlayersDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelPublicPrivate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelSpectators As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelSpectatorsDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PanelStatusSummary As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents GridPlayers As SolneZa.SDK.Web.UI.RadGrid
    Protected WithEvents PageViewPlayers As Telerik.Web.UI.RadPageView
    Protected WithEvents GridVariables As SolneZa.SDK.Web.UI.RadGrid
    Protected WithEvents PageViewVariables As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelGraphDate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonGraphToday As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonGraphYesterday As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonGraphLast7 As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonGraphLast30 As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonGraphCustomDates As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents LabelGraphFrom As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DateTimeGraphStart As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelGraphTo As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DateTimeGraphEnd As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LinkButtonViewGraphs As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRDateRange As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderGraphs As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelHistoricalData As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewHistoricalData As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageQueryStatus As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

    ''' <summary>
    ''' With a selected service (srvid) its query status is shown and RCon commands go to it; without
    ''' one the query tool asks any address with the chosen protocol.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim service As SolneZa.GameHosting.SDK.Objects.Service = SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService()
        PanelQueryTool.Visible = service Is Nothing
        PanelRConContainer.Visible = service IsNot Nothing AndAlso service.Game.RConProtocol <> SolneZa.GameHosting.SDK.RCONGameType.Disabled

        If service Is Nothing Then
            If Not IsPostBack Then
                Dim protocols As DataTable = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager.TableSelect(New SolneZa.Interfaces.Database.TableList("QueryProtocols"), New SolneZa.Interfaces.Database.WhereList)
                For Each row As DataRow In protocols.Rows
                    DropDownListQueryProtocol.Items.Add(CStr(row("Name")))
                Next
            End If
            Return
        End If

        If String.IsNullOrEmpty(service.Game.QueryProtocol) Then
            PanelStatusSummary.Visible = False
            Return
        End If
        Dim server As SolneZa.GameHosting.SDK.Objects.Server = SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(service.ServerId)
        ShowResults(SolneZa.GameHosting.SDK.GameMonitor.ServerQuery.GetQueryResults(server, service.Game, service))
    End Sub

    Protected Sub ButtonQuery_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonQuery.Click
        If Not Page.IsValid Then Return
        ShowResults(SolneZa.GameHosting.SDK.GameMonitor.ServerQuery.GetQueryResults(DropDownListQueryProtocol.SelectedValue, TextBoxGameServerIp.Text, CInt(NumericTextBoxQueryPort.Value)))
    End Sub

    Private Sub ShowResults(results As SolneZa.GameHosting.SDK.GameMonitor.QueryResults)
        LabelNameDisplay.Text = results.Name
        LabelMapDisplay.Text = results.Map
        LabelGameTypeDisplay.Text = results.GameType
        LabelPlayersDisplay.Text = String.Format("{0} / {1}", results.NumPlayers, results.MaxPlayers)
        LabelSpectatorsDisplay.Text = String.Format("{0} / {1}", results.NumSpectators, results.MaxSpectators)
        GridPlayers.DataSource = results.Players
        GridPlayers.DataBind()
        GridVariables.DataSource = results.Rules.ToList()
        GridVariables.DataBind()
    End Sub

    ''' <summary>Sends the command with the service's game RCon and shows the server's reply.</summary>
    Protected Sub LinkButtonExecuteCommand_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LinkButtonExecuteCommand.Click
        Dim service As SolneZa.GameHosting.SDK.Objects.Service = SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService()
        If service Is Nothing OrElse Not Page.IsValid Then Return
        Try
            Dim password As String = TextBoxRConPassword.Text
            If String.IsNullOrEmpty(password) Then password = CStr(service.CustomFields("RConPassword"))
            If CheckBoxSaveRConPassword.Checked Then
                service.CustomFields("RConPassword") = TextBoxRConPassword.Text
                service.Save()
            End If
            Dim reply As String = SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(service.ServerId).GameAdminService.ExecuteRConCommand(service.ServiceId, password, TextBoxRConCommand.Text)
            If reply IsNot Nothing Then MessageRCon.ShowMessage(reply)
        Catch ex As Exception
            MessageRCon.ShowErrorMessage(ex)
        End Try
    End Sub

    Protected ReadOnly Property Message_TeamspeakHostnameFormat As String
        Get
            Return GetLocalResourceMessage("Message_TeamspeakHostnameFormat")
        End Get
    End Property

End Class
