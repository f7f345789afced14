Imports SolneZa.GameHosting.SDK.Objects.Extensions

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ResellerPackageDetails.ascx (ASP.interface_gamehosting_usercontrols_resellerpackagedetails_ascx): the controls its compiled class assigns, and the
''' page logic: the game hosting part of a package (games and voice servers it may create, the
''' servers and TeamSpeak servers, the slots type and limits), a dynamic part of the package's
''' details saved with the package into its game package.
''' </summary>
Public Class ResellerPackageDetails
    Inherits SolneZa.SDK.Web.UI.DynamicUserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents LabelGames As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxGameServers As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents LabelVoices As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxVoiceServers As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents LabelServerSelection As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServerSelection As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelServers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxServers As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents CheckBoxEnableTeamspeakReselling As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelTeamspeakServerSelection As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListTeamspeakServerSelection As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelTeamspeakServers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxTeamspeakServers As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents LabelSlotsType As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonAllSharedSlots As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonSeparateGameVoiceSlots As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonAllSeparateSlots As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents LabelSharedSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxSharedSlots As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TRSharedSlots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelGameSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxGameSlots As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TRGameSlots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelVoiceSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxVoiceSlots As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TRVoiceSlots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelTeamspeakSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxTeamspeakSlots As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TRTeamspeakSlots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceLimit As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceLimit As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TRServiceLimit As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    Public Overrides Sub ParentCallback(sender As Object, e As SolneZa.SDK.Web.UI.DynamicControlCallbackArgs)
        If e.Action <> "Save" OrElse Not TypeOf e.Object Is SolneZa.SDK.Objects.Package Then Return
        Try
            Dim gamePackage As SolneZa.GameHosting.SDK.Objects.GamePackage = CType(e.Object, SolneZa.SDK.Objects.Package).GetGamePackage()
            gamePackage.GameIds = SelectedValues(ListBoxGameServers)
            gamePackage.VoiceIds = SelectedValues(ListBoxVoiceServers)
            gamePackage.ServerSelectionMethod = SelectionMethod(DropDownListServerSelection)
            gamePackage.ServerIds = SelectedValues(ListBoxServers)
            gamePackage.EnableTeamspeak = CheckBoxEnableTeamspeakReselling.Checked
            gamePackage.TeamSpeakSelectionMethod = SelectionMethod(DropDownListTeamspeakServerSelection)
            gamePackage.TeamSpeakIds = SelectedValues(ListBoxTeamspeakServers)
            gamePackage.SlotsType = If(RadioButtonAllSeparateSlots.Checked, SolneZa.GameHosting.SDK.Objects.PackageSlotsType.AllSeparate,
                If(RadioButtonSeparateGameVoiceSlots.Checked, SolneZa.GameHosting.SDK.Objects.PackageSlotsType.SeparateGameVoice, SolneZa.GameHosting.SDK.Objects.PackageSlotsType.Shared))
            gamePackage.SharedSlots = CInt(NumericTextBoxSharedSlots.Value.GetValueOrDefault())
            gamePackage.GameSlots = CInt(NumericTextBoxGameSlots.Value.GetValueOrDefault())
            gamePackage.VoiceSlots = CInt(NumericTextBoxVoiceSlots.Value.GetValueOrDefault())
            gamePackage.TeamSpeakSlots = CInt(NumericTextBoxTeamspeakSlots.Value.GetValueOrDefault())
            gamePackage.ServiceLimit = CInt(NumericTextBoxServiceLimit.Value.GetValueOrDefault())
            gamePackage.Save()
        Catch ex As Exception
            e.ErrorMessage = ex.Message
            e.ReturnStatus = SolneZa.SDK.Integration.ReturnStatus.AbortError
        End Try
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Not IsPostBack Then
            Dim games As SolneZa.SDK.Objects.ObjectList = SolneZa.GameHosting.SDK.Objects.Game.GetGames()
            ListBoxGameServers.DataSource = games.Cast(Of SolneZa.GameHosting.SDK.Objects.Game)().Where(Function(g) Not g.IsVoiceServer).ToList()
            ListBoxGameServers.DataBind()
            ListBoxVoiceServers.DataSource = games.Cast(Of SolneZa.GameHosting.SDK.Objects.Game)().Where(Function(g) g.IsVoiceServer).ToList()
            ListBoxVoiceServers.DataBind()
            ListBoxServers.DataSource = SolneZa.SDK.Objects.Server.GetServers()
            ListBoxServers.DataBind()
            ListBoxTeamspeakServers.DataSource = SolneZa.GameHosting.SDK.Objects.TeamSpeakServer.GetTeamSpeakServers()
            ListBoxTeamspeakServers.DataBind()

            Dim package As SolneZa.SDK.Objects.Package = SolneZa.SDK.Objects.Package.GetSelectedPackage()
            Dim gamePackage As SolneZa.GameHosting.SDK.Objects.GamePackage = If(package Is Nothing, New SolneZa.GameHosting.SDK.Objects.GamePackage(), package.GetGamePackage())
            SelectValues(ListBoxGameServers, gamePackage.GameIds)
            SelectValues(ListBoxVoiceServers, gamePackage.VoiceIds)
            BindSelectionMethods(DropDownListServerSelection, gamePackage.ServerSelectionMethod)
            SelectValues(ListBoxServers, gamePackage.ServerIds)
            CheckBoxEnableTeamspeakReselling.Checked = gamePackage.EnableTeamspeak
            BindSelectionMethods(DropDownListTeamspeakServerSelection, gamePackage.TeamSpeakSelectionMethod)
            SelectValues(ListBoxTeamspeakServers, gamePackage.TeamSpeakIds)
            RadioButtonAllSharedSlots.Checked = gamePackage.SlotsType = SolneZa.GameHosting.SDK.Objects.PackageSlotsType.Shared
            RadioButtonSeparateGameVoiceSlots.Checked = gamePackage.SlotsType = SolneZa.GameHosting.SDK.Objects.PackageSlotsType.SeparateGameVoice
            RadioButtonAllSeparateSlots.Checked = gamePackage.SlotsType = SolneZa.GameHosting.SDK.Objects.PackageSlotsType.AllSeparate
            NumericTextBoxSharedSlots.Value = gamePackage.SharedSlots
            NumericTextBoxGameSlots.Value = gamePackage.GameSlots
            NumericTextBoxVoiceSlots.Value = gamePackage.VoiceSlots
            NumericTextBoxTeamspeakSlots.Value = gamePackage.TeamSpeakSlots
            NumericTextBoxServiceLimit.Value = gamePackage.ServiceLimit
        End If
        ShowSlotRows()
    End Sub

    ''' <summary>The slot boxes of the slots type picked (the radio buttons post back).</summary>
    Private Sub ShowSlotRows()
        TRSharedSlots.Visible = RadioButtonAllSharedSlots.Checked
        TRGameSlots.Visible = Not RadioButtonAllSharedSlots.Checked
        TRVoiceSlots.Visible = Not RadioButtonAllSharedSlots.Checked
        TRTeamspeakSlots.Visible = RadioButtonAllSeparateSlots.Checked
    End Sub

    Protected Sub RadioButtonSlotsType_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonAllSharedSlots.CheckedChanged, RadioButtonSeparateGameVoiceSlots.CheckedChanged, RadioButtonAllSeparateSlots.CheckedChanged
        ShowSlotRows()
    End Sub

End Class
