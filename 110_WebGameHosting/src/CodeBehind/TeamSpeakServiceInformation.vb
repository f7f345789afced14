Imports VoiceService = SolneZa.GameHosting.SDK.Objects.TeamSpeakService

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/TeamSpeakServiceInformation.ascx (ASP.interface_gamehosting_usercontrols_teamspeakserviceinformation_ascx):
''' the voice server that the query string's ts3_tsid and sintPort name: its owner, unique id,
''' connection, web admin and status, and its Start, Restart and Stop commands. Status, unique id
''' and the commands go through the voice server's query connection, whose command texts are hidden.
''' </summary>
Public Class TeamSpeakServiceInformation
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManagerProxy1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabServiceInfo As Telerik.Web.UI.RadTab
    Protected WithEvents TabServiceActions As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripTeamSpeakServiceHome As Telerik.Web.UI.RadTabStrip
    Protected WithEvents LabelOwnerId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelOwnerIdDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents HyperLinkOwnerIdDisplay As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents PlaceHolderOwnerInfo As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelUniqueId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelUniqueIdDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderUniqueId As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelTSDNS As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxLabelTSDNS As SolneZa.SDK.Web.UI.TextBoxLabel
    Protected WithEvents LabelTSDNSDot As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListTSDNSDomain As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LinkButtonChangeTSDNS As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LinkButtonApplyTSDNS As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LinkButtonCancelTSDNS As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents RequiredFieldValidatorTSDNS As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents RegularExpressionValidatorTSDNS As SolneZa.SDK.Web.UI.RegularExpressionValidator
    Protected WithEvents PanelTSDNS As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents TRTSDNS As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelConnectionInfo As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelConnectionInfoDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents HyperLinkConnectionInfoDisplay As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents LabelWebAdmin As SolneZa.SDK.Web.UI.Label
    Protected WithEvents HyperLinkWebAdmin As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents PlaceHolderWebAdmin As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelServiceStatus As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelServiceStatusDisplay As SolneZa.SDK.Web.UI.Label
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
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents ButtonSaveService As SolneZa.SDK.Web.UI.Button
    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
    Protected WithEvents PanelServiceInfo As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewServiceInfo As Telerik.Web.UI.RadPageView
    Protected WithEvents PlaceHolderActions As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelActions As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewServiceActions As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageServiceHome As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    Private Sub TeamSpeakServiceInformation_Load(sender As Object, e As EventArgs) Handles Me.Load
        ShowService(VoiceService.GetSelectedTeamSpeakService())
    End Sub

    Private Sub ShowService(service As VoiceService)
        HyperLinkOwnerIdDisplay.Text = HttpUtility.HtmlEncode(service.UserName)
        LabelUniqueIdDisplay.Text = HttpUtility.HtmlEncode(service.UniqueServiceId)
        HyperLinkConnectionInfoDisplay.Text = service.ConnectionInfo
        HyperLinkWebAdmin.Text = service.WebInfo
        LabelServiceStatusDisplay.Text = service.Status.ToString()
    End Sub

    ''' <summary>Start, Restart and Stop (the buttons' CommandName) on the voice server.</summary>
    Protected Sub LinkButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim service As VoiceService = VoiceService.GetSelectedTeamSpeakService()
        Dim done As Boolean
        Select Case CType(sender, System.Web.UI.WebControls.LinkButton).CommandName
            Case "Start"
                done = service.Start()
            Case "Restart"
                done = service.Restart()
            Case "Stop"
                done = service.Stop()
        End Select
        If Not done Then
            Message1.ShowErrorMessage(SolneZa.GameHosting.SDK.Resources.Objects.TeamSpeakService.Message_CouldNotConnect, Nothing)
        End If
        ShowService(service)
    End Sub

End Class
