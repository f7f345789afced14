''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/UserPackageSummary.ascx (ASP.interface_gamehosting_usercontrols_userpackagesummary_ascx): the controls its compiled class assigns.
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

End Class
