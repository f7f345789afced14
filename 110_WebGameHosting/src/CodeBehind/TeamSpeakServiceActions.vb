Imports SolneZa.SDK.Objects
Imports VoiceService = SolneZa.GameHosting.SDK.Objects.TeamSpeakService

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/TeamSpeakServiceActions.ascx (ASP.interface_gamehosting_usercontrols_teamspeakserviceactions_ascx):
''' the actions on the selected voice server: suspend, enable and its billing id and status.
''' </summary>
Public Class TeamSpeakServiceActions
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelEnableDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TREnableService As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRBelowEnableService As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderSuspendEnable As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonChangeSlots As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelChangeSlotsHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxSlots As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelPackageSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ButtonChangeSlots As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelChangeSlots As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderChangeSlots As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonChangeOwner As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelChangeOwnerHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LinkButtonReinstall As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelReinstallTeamSpeak As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelServerName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxServerName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelWelcomeMessage As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxWelcomeMessage As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelPrivatePassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxPrivatePassword As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRPrivatePassword As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents ButtonReinstall As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelReinstallService As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderReinstall As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonDeleteService As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelDeleteHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelScheduleDeletion As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonDeleteNow As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonDeleteTime As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents LabelDeleteTime As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DateTimeDeletionTime As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents ButtonDeleteService As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelDeleteSchedule As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderDeleteService As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonDetachService As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelDetachHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelDetachWarning As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ButtonDetachService As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelDetachService As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderDetachService As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
    Protected WithEvents LabelSendEmail As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListEmailTemplates As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LinkButtonSendEmail As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents PlaceHolderSendEmail As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonCreateSnapShot As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelCreateSnapShot As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelCreateSnapShotMax As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRCreateSnapShot As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRBelowCreateSnapShot As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderCreateSnapShot As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonRestoreSnapShot As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelRestoreSnapShot As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelSnapShot As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListSnapShots As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents ButtonRestoreSnapShot As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelRestoreSnapshot As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents TRRestoreSnapShot As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRBelowRestoreSnapShot As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderRestoreSnapShot As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonPermReset As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelPermReset As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRPermReset As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRBelowPermReset As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderPermReset As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonSuspendService As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelSuspendDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRSuspendService As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRBelowSuspendService As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LinkButtonEnableService As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelChangeOwner As SolneZa.SDK.Web.UI.Label
    Protected WithEvents UsersServiceOwner As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents ButtonChangeOwner As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelChangeOwner As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderChangeOwner As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonSetBillingInfo As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelSetBillingInfoHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelBillingId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxBillingId As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelBillingStatus As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListBillingStatus As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents ButtonSetBillingInfo As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelSetBillingInfo As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderSetBillindInfo As SolneZa.SDK.Web.UI.PlaceHolder

    Private Sub TeamSpeakServiceActions_Load(sender As Object, e As EventArgs) Handles Me.Load
        If IsPostBack Then Return
        For Each name As String In [Enum].GetNames(GetType(BillingStatus))
            DropDownListBillingStatus.Items.Add(New System.Web.UI.WebControls.ListItem(name, name))
        Next
        Dim service As VoiceService = VoiceService.GetSelectedTeamSpeakService()
        TextBoxBillingId.Text = service.BillingId
        DropDownListBillingStatus.SelectedValue = service.BillingStatus.ToString()
    End Sub

    ''' <summary>Suspend stops the voice server and keeps it; enable starts it again.</summary>
    Private Sub LinkButtonSuspendService_Click(sender As Object, e As EventArgs) Handles LinkButtonSuspendService.Click
        VoiceService.GetSelectedTeamSpeakService().Suspend()
    End Sub

    Private Sub LinkButtonEnableService_Click(sender As Object, e As EventArgs) Handles LinkButtonEnableService.Click
        VoiceService.GetSelectedTeamSpeakService().Unsuspend()
    End Sub

    Private Sub ButtonSetBillingInfo_Click(sender As Object, e As EventArgs) Handles ButtonSetBillingInfo.Click
        Dim service As VoiceService = VoiceService.GetSelectedTeamSpeakService()
        service.BillingId = TextBoxBillingId.Text
        service.BillingStatus = CType([Enum].Parse(GetType(BillingStatus), DropDownListBillingStatus.SelectedValue), BillingStatus)
        service.Save()
    End Sub

End Class
