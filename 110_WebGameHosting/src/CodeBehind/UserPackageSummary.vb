Imports SolneZa.GameHosting.SDK.Objects.Extensions

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/UserPackageSummary.ascx (ASP.interface_gamehosting_usercontrols_userpackagesummary_ascx): the controls its compiled class assigns, and the
''' page logic: the selected user package's slots in use.
''' </summary>
Public Class UserPackageSummary
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelSharedSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ProgressBarSharedSlots As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelSharedSlotsDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRSharedSlots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderSharedSlots As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelSeparateSlotsGameSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextProgressBarSeparateSlotsGameSlots As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelSeparateSlotsGameSlotsDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRSeparateSlotsGameSlots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelSeparateSlotsVoiceSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextProgressBarSeparateSlotsVoiceSlots As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelSeparateSlotsVoiceSlotsDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRSeparateSlotsVoiceSlots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderSeparateGameVoiceSlots As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelAllSeparateSlotsGameSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextProgressBarAllSeparateSlotsGameSlots As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelAllSeparateSlotsGameSlotsDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRAllSeparateSlotsGameSlots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelAllSeparateSlotsVoiceSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextProgressBarAllSeparateSlotsVoiceSlots As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelAllSeparateSlotsVoiceSlotsDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRAllSeparateSlotsVoiceSlots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelAllSeparateSlotsTeamSpeakSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextProgressBarAllSeparateSlotsTeamSpeakSlots As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelAllSeparateSlotsTeamSpeakSlotsDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRAllSeparateSlotsTeamSpeakSlots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderAllSeparateSlots As SolneZa.SDK.Web.UI.PlaceHolder

    ''' <summary>
    ''' The slots of the selected user package used out of those its package gives, shown in the
    ''' rows of the package's slots type.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim userPackage As SolneZa.SDK.Objects.UserPackage = SolneZa.SDK.Objects.UserPackage.GetSelectedUserPackage()
        If userPackage Is Nothing Then
            Visible = False
            Return
        End If
        Dim gamePackage As New SolneZa.GameHosting.SDK.Objects.GamePackage()
        gamePackage.PackageId = userPackage.PackageId
        gamePackage.Find()

        PlaceHolderSharedSlots.Visible = gamePackage.SlotsType = SolneZa.GameHosting.SDK.Objects.PackageSlotsType.Shared
        PlaceHolderSeparateGameVoiceSlots.Visible = gamePackage.SlotsType = SolneZa.GameHosting.SDK.Objects.PackageSlotsType.SeparateGameVoice
        PlaceHolderAllSeparateSlots.Visible = gamePackage.SlotsType = SolneZa.GameHosting.SDK.Objects.PackageSlotsType.AllSeparate
        Select Case gamePackage.SlotsType
            Case SolneZa.GameHosting.SDK.Objects.PackageSlotsType.Shared
                LabelSharedSlotsDisplay.Text = Usage(gamePackage.SharedSlots, userPackage.GetAvailableSharedSlots())
            Case SolneZa.GameHosting.SDK.Objects.PackageSlotsType.SeparateGameVoice
                LabelSeparateSlotsGameSlotsDisplay.Text = Usage(gamePackage.GameSlots, userPackage.GetAvailableGameSlots())
                LabelSeparateSlotsVoiceSlotsDisplay.Text = Usage(gamePackage.VoiceSlots, userPackage.GetAvailableVoiceSlots())
            Case SolneZa.GameHosting.SDK.Objects.PackageSlotsType.AllSeparate
                LabelAllSeparateSlotsGameSlotsDisplay.Text = Usage(gamePackage.GameSlots, userPackage.GetAvailableGameSlots())
                LabelAllSeparateSlotsVoiceSlotsDisplay.Text = Usage(gamePackage.VoiceSlots, userPackage.GetAvailableVoiceSlots())
                LabelAllSeparateSlotsTeamSpeakSlotsDisplay.Text = Usage(gamePackage.TeamSpeakSlots, userPackage.GetAvailableTeamspeakSlots())
        End Select
    End Sub

    Private Shared Function Usage(total As Integer, available As Integer) As String
        Return String.Format(Globalization.CultureInfo.CurrentCulture, "{0} / {1}", total - available, total)
    End Function

End Class
