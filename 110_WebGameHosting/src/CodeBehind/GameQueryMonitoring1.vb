''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameQueryMonitoring.ascx (ASP.interface_gamehosting_usercontrols_gamequerymonitoring_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameQueryMonitoring1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabQueryProtocol As Telerik.Web.UI.RadTab
    Protected WithEvents TabQueryDetection As Telerik.Web.UI.RadTab
    Protected WithEvents TabSlotDetection As Telerik.Web.UI.RadTab
    Protected WithEvents TabPrivateDetection As Telerik.Web.UI.RadTab
    Protected WithEvents TabBrandDetection As Telerik.Web.UI.RadTab
    Protected WithEvents TabRuleDetection As Telerik.Web.UI.RadTab
    Protected WithEvents TabStats As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripMonitoringConfig As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelQueryInterval As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxQueryInterval As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelQueryIntervalRetry As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxQueryIntervalRetry As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelQueryInterval As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewQueryInterval As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxEnableQueryFailureDetection As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelQueryFailureActions As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderQueryFailureActions As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelQueryFailureScript As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxQueryFailureScript As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents LabelQueryFailureUserTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListQueryFailureUserTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelQueryFailureAdminTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListQueryFailureAdminTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelMaxFailures As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxMaxRestarts As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelMaxQueryFailuresActions As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderMaxQueryFailuresActions As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelMaxQueryFailuresScript As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxMaxQueryFailuresScript As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents LabelMaxQueryFailuresUserTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListMaxQueryFailuresUserTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelMaxQueryFailuresAdminTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListMaxQueryFailuresAdminTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents PageViewQueryFailureDetection As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxEnableSlotDetection As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelAdditionalSlotsAllowed As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxAditionalSlotsAllowed As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelSlotActions As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderSlotActions As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelSlotDetectionScript As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxSlotDetectionScript As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents LabelSlotDetectionUserTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListSlotDetectionUserTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelSlotDetectionAdminTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListSlotDetectionAdminTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents PageViewSlotDetection As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxEnablePrivateDetection As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelPrivateActions As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderPrivateActions As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelPrivateDetectionScript As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxPrivateDetectionScript As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents LabelPrivateDetectionUserTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListPrivateDetectionUserTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelPrivateDetectionAdminTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListPrivateDetectionAdminTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents PageViewPrivateDetection As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxEnableBrandDetection As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelBrandingActions As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderBrandingActions As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelBrandDetectionScript As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxBrandDetectionScript As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents LabelBrandDetectionUserTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListBrandDetectionUserTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelBrandDetectionAdminTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListBrandDetectionAdminTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents PageViewBrandDetection As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxEnableRuleDetection As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents GridRules As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewRuleDetection As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxEnableLiveStats As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxEnableStats As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelStatsCollectionInterval As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxStatsCollectionInterval As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelDetailedStatsMaxDays As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxDetailedStatsMaxDays As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelHistoricalStatsMaxDays As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxHistoricalStatsMaxDays As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents PageViewStats As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageMonitoringConfig As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock


    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ToolBarCommand.OnButtonClick(TabToolBar1, Sub(command) If command = "save" Then SaveQueryMonitoring())
        If Not IsPostBack AndAlso SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame() IsNot Nothing Then ShowQueryMonitoring()
    End Sub

    ''' <summary>Fills the form from the selected game's monitoring settings (its template's where it has one).</summary>
    Private Sub ShowQueryMonitoring()
        Dim monitoring As SolneZa.GameHosting.SDK.Objects.GameQueryMonitoring = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().QueryMonitoring
        NumericTextBoxQueryInterval.Value = monitoring.QueryInterval
        NumericTextBoxQueryIntervalRetry.Value = monitoring.QueryIntervalRetry
        CheckBoxEnableQueryFailureDetection.Checked = monitoring.EnableQueryFailureDetection
        NumericTextBoxMaxRestarts.Value = monitoring.QueryFailureMaxAllowed
        CheckBoxEnableSlotDetection.Checked = monitoring.EnableSlotDetection
        NumericTextBoxAditionalSlotsAllowed.Value = monitoring.SlotDetectionAdditionalSlots
        CheckBoxEnablePrivateDetection.Checked = monitoring.EnablePrivateDetection
        CheckBoxEnableBrandDetection.Checked = monitoring.EnableBrandDetection
        CheckBoxEnableRuleDetection.Checked = monitoring.EnableRuleDetection
        CheckBoxEnableLiveStats.Checked = monitoring.EnableLiveStats
        CheckBoxEnableStats.Checked = monitoring.EnableStats
        NumericTextBoxStatsCollectionInterval.Value = monitoring.StatsInterval
        NumericTextBoxDetailedStatsMaxDays.Value = monitoring.StatsDetailedMaxDays
        NumericTextBoxHistoricalStatsMaxDays.Value = monitoring.StatsHistoricalMaxDays
    End Sub

    Protected Sub SaveQueryMonitoring()
        Dim message As SolneZa.SDK.Web.UI.Message = ToolBarCommand.GetMessage(TabToolBar1)
        Try
            Page.Validate()
            If Not Page.IsValid Then Return
            Dim monitoring As SolneZa.GameHosting.SDK.Objects.GameQueryMonitoring = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().QueryMonitoring
            monitoring.QueryInterval = NumericTextBoxQueryInterval.IntegerValue
            monitoring.QueryIntervalRetry = NumericTextBoxQueryIntervalRetry.IntegerValue
            monitoring.EnableQueryFailureDetection = CheckBoxEnableQueryFailureDetection.Checked
            monitoring.QueryFailureMaxAllowed = NumericTextBoxMaxRestarts.IntegerValue
            monitoring.EnableSlotDetection = CheckBoxEnableSlotDetection.Checked
            monitoring.SlotDetectionAdditionalSlots = NumericTextBoxAditionalSlotsAllowed.IntegerValue
            monitoring.EnablePrivateDetection = CheckBoxEnablePrivateDetection.Checked
            monitoring.EnableBrandDetection = CheckBoxEnableBrandDetection.Checked
            monitoring.EnableRuleDetection = CheckBoxEnableRuleDetection.Checked
            monitoring.EnableLiveStats = CheckBoxEnableLiveStats.Checked
            monitoring.EnableStats = CheckBoxEnableStats.Checked
            monitoring.StatsInterval = NumericTextBoxStatsCollectionInterval.IntegerValue
            monitoring.StatsDetailedMaxDays = NumericTextBoxDetailedStatsMaxDays.IntegerValue
            monitoring.StatsHistoricalMaxDays = NumericTextBoxHistoricalStatsMaxDays.IntegerValue
            monitoring.Save()
            ToolBarCommand.ShowSdkMessage(message, Function() SolneZa.GameHosting.SDK.Resources.Objects.GameQueryMonitoring.Message_Saved)
        Catch ex As Exception
            If message Is Nothing Then Throw
            message.ShowErrorMessage(ex)
        End Try
    End Sub

End Class
