''' <summary>
''' The rest of ServiceInformation: the controls that ASP.interface_gamehosting_usercontrols_serviceinformation_ascx assigns and that the
''' other parts of this class do not declare.
''' </summary>
Partial Public Class ServiceInformation

    Protected WithEvents LabelPlayers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelMaxPlayers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelPlayersDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelPublicPrivate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRPlayers As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelConnectionInfo As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelConnectionInfoDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelQueryInfo As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelQueryInfoDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRQueryInfo As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelRConInfo As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelRConInfoDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRRConInfo As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TabServiceInfo As Telerik.Web.UI.RadTab
    Protected WithEvents TabServiceScheduledTasks As Telerik.Web.UI.RadTab
    Protected WithEvents TabServiceActions As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripServiceHome As Telerik.Web.UI.RadTabStrip
    Protected WithEvents LabelDisplayName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxLabelDisplayName As SolneZa.SDK.Web.UI.TextBoxLabel
    Protected WithEvents LinkButtonChangeDisplayName As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LinkButtonApplyDisplayName As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LinkButtonCancelDisplayName As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents RequiredFieldValidatorDisplayName As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents PanelDisplayName As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents LabelOwnerId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelOwnerIdDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents HyperLinkOwnerIdDisplay As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents PlaceHolderOwnerInfo As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents GridServiceScheduledTasks As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelTaskType As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListTaskType As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LinkButtonNewTask As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents HyperLinkCancel As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents PanelNewTask As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PanelScheduledTasks As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewScheduledTasks As Telerik.Web.UI.RadPageView
    Protected WithEvents PlaceHolderActions As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelActions As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewServiceActions As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageServiceHome As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents LabelCurrentFastDownload As SolneZa.SDK.Web.UI.Label
    Protected WithEvents MeterFastDownloadBar As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents MeterFastDownloadText As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents TRCurrentFastDownload As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCurrentDiskSpace As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRCurrentDiskSpace As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxAutoRefresh As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents DivCurrentStats As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents PanelServiceInfo As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewServiceInfo As Telerik.Web.UI.RadPageView
    Protected WithEvents ImageStart As SolneZa.SDK.Web.UI.Image
    Protected WithEvents LabelStart As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LinkButtonStart As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents Image1 As SolneZa.SDK.Web.UI.Image
    Protected WithEvents LabelRestart As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LinkButtonRestart As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents Image2 As SolneZa.SDK.Web.UI.Image
    Protected WithEvents LabelStop As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LinkButtonStop As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCommands As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelNotes As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxLabelNotes As SolneZa.SDK.Web.UI.TextBoxLabel
    Protected WithEvents PlaceHolderRecordInformation As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message

    Protected ReadOnly Property Message_BandwidthPerSecond As String
        Get
            Return GetLocalResourceMessage("Message_BandwidthPerSecond")
        End Get
    End Property

    Protected ReadOnly Property Message_SteamUpdateAvailable As String
        Get
            Return GetLocalResourceMessage("Message_SteamUpdateAvailable")
        End Get
    End Property

    Public Property AutoRefreshTime As Integer

    ''' <summary>Shows the selected service's status from the service manager.</summary>
    Protected Sub ServiceStatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim service As SolneZa.GameHosting.SDK.Objects.Service = ServiceTasks.SelectedService()
        If service IsNot Nothing AndAlso Not IsPostBack Then ShowStatus(service.Status)
    End Sub

    Private Sub ShowStatus(status As SolneZa.SDK.Objects.ServiceStatusInfo)
        LabelServiceStatusDisplay.Text = If(String.IsNullOrEmpty(status.ServiceStatusTranslated), status.ServiceStatus.ToString(), status.ServiceStatusTranslated)
        TRStartedOn.Visible = status.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running
        LabelStartedOnDisplay.Text = status.StartTime.ToString()
    End Sub

    ''' <summary>
    ''' Start, Stop and Restart: the compiled class wires their Click here and the button's
    ''' CommandName tells them apart. The service manager's answer is shown as the new status.
    ''' </summary>
    Protected Sub LinkButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim service As SolneZa.GameHosting.SDK.Objects.Service = ServiceTasks.SelectedService()
        If service Is Nothing Then Return
        Try
            Select Case CType(sender, System.Web.UI.WebControls.LinkButton).CommandName
                Case "Start"
                    ShowStatus(service.Start())
                Case "Stop"
                    ShowStatus(service.[Stop]())
                Case Else
                    ShowStatus(service.Restart())
            End Select
        Catch ex As Exception
            Message1.ShowErrorMessage(ex)
        End Try
    End Sub

End Class
