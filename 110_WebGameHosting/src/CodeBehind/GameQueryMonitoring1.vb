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
        Dim game As SolneZa.GameHosting.SDK.Objects.Game = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame()
        Dim monitoring As SolneZa.GameHosting.SDK.Objects.GameQueryMonitoring = game.QueryMonitoring
        ' The game's own scripts (as its script pages list them) and the custom mail templates.
        Dim scripts As SolneZa.SDK.Objects.ObjectList = SolneZa.GameHosting.SDK.Objects.GameScript.GetStandardScripts(If(game.ScriptsTemplate > 0, game.ScriptsTemplate, game.GameId), True)
        For Each list As System.Web.UI.WebControls.ListControl In {ListBoxQueryFailureScript, ListBoxMaxQueryFailuresScript, ListBoxSlotDetectionScript, ListBoxPrivateDetectionScript, ListBoxBrandDetectionScript}
            For Each script As SolneZa.GameHosting.SDK.Objects.GameScript In scripts
                list.Items.Add(New System.Web.UI.WebControls.ListItem(script.Description, CStr(script.ScriptId)))
            Next
        Next
        AddMailTemplates(DropDownListQueryFailureUserTemplate, DropDownListQueryFailureAdminTemplate, DropDownListMaxQueryFailuresUserTemplate, DropDownListMaxQueryFailuresAdminTemplate, DropDownListSlotDetectionUserTemplate, DropDownListSlotDetectionAdminTemplate, DropDownListPrivateDetectionUserTemplate, DropDownListPrivateDetectionAdminTemplate, DropDownListBrandDetectionUserTemplate, DropDownListBrandDetectionAdminTemplate)
        ShowScripts(ListBoxQueryFailureScript, monitoring.QueryFailureScripts)
        ShowScripts(ListBoxMaxQueryFailuresScript, monitoring.QueryFailureMaxAllowedScripts)
        ShowScripts(ListBoxSlotDetectionScript, monitoring.SlotDetectionScripts)
        ShowScripts(ListBoxPrivateDetectionScript, monitoring.PrivateDetectionScripts)
        ShowScripts(ListBoxBrandDetectionScript, monitoring.BrandDetectionScripts)
        DropDownListQueryFailureUserTemplate.SelectedValue = monitoring.QueryFailureUserTemplateId
        DropDownListQueryFailureAdminTemplate.SelectedValue = monitoring.QueryFailureAdminTemplateId
        DropDownListMaxQueryFailuresUserTemplate.SelectedValue = monitoring.QueryFailureMaxAllowedUserTemplateId
        DropDownListMaxQueryFailuresAdminTemplate.SelectedValue = monitoring.QueryFailureMaxAllowedAdminTemplateId
        DropDownListSlotDetectionUserTemplate.SelectedValue = monitoring.SlotDetectionUserTemplateId
        DropDownListSlotDetectionAdminTemplate.SelectedValue = monitoring.SlotDetectionAdminTemplateId
        DropDownListPrivateDetectionUserTemplate.SelectedValue = monitoring.PrivateDetectionUserTemplateId
        DropDownListPrivateDetectionAdminTemplate.SelectedValue = monitoring.PrivateDetectionAdminTemplateId
        DropDownListBrandDetectionUserTemplate.SelectedValue = monitoring.BrandDetectionUserTemplateId
        DropDownListBrandDetectionAdminTemplate.SelectedValue = monitoring.BrandDetectionAdminTemplateId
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

    Private Shared Sub ShowScripts(list As System.Web.UI.WebControls.ListControl, scriptIds As Integer())
        SelectValues(list, scriptIds?.Select(Function(id) CStr(id)))
    End Sub

    Private Shared Function SelectedScripts(list As System.Web.UI.WebControls.ListControl) As Integer()
        Return SelectedValues(list).Select(Function(value) CInt(value)).ToArray()
    End Function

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
            monitoring.QueryFailureScripts = SelectedScripts(ListBoxQueryFailureScript)
            monitoring.QueryFailureMaxAllowedScripts = SelectedScripts(ListBoxMaxQueryFailuresScript)
            monitoring.SlotDetectionScripts = SelectedScripts(ListBoxSlotDetectionScript)
            monitoring.PrivateDetectionScripts = SelectedScripts(ListBoxPrivateDetectionScript)
            monitoring.BrandDetectionScripts = SelectedScripts(ListBoxBrandDetectionScript)
            monitoring.QueryFailureUserTemplateId = DropDownListQueryFailureUserTemplate.SelectedValue
            monitoring.QueryFailureAdminTemplateId = DropDownListQueryFailureAdminTemplate.SelectedValue
            monitoring.QueryFailureMaxAllowedUserTemplateId = DropDownListMaxQueryFailuresUserTemplate.SelectedValue
            monitoring.QueryFailureMaxAllowedAdminTemplateId = DropDownListMaxQueryFailuresAdminTemplate.SelectedValue
            monitoring.SlotDetectionUserTemplateId = DropDownListSlotDetectionUserTemplate.SelectedValue
            monitoring.SlotDetectionAdminTemplateId = DropDownListSlotDetectionAdminTemplate.SelectedValue
            monitoring.PrivateDetectionUserTemplateId = DropDownListPrivateDetectionUserTemplate.SelectedValue
            monitoring.PrivateDetectionAdminTemplateId = DropDownListPrivateDetectionAdminTemplate.SelectedValue
            monitoring.BrandDetectionUserTemplateId = DropDownListBrandDetectionUserTemplate.SelectedValue
            monitoring.BrandDetectionAdminTemplateId = DropDownListBrandDetectionAdminTemplate.SelectedValue
            monitoring.Save()
            ToolBarCommand.ShowSdkMessage(message, Function() SolneZa.GameHosting.SDK.Resources.Objects.GameQueryMonitoring.Message_Saved)
        Catch ex As Exception
            If message Is Nothing Then Throw
            message.ShowErrorMessage(ex)
        End Try
    End Sub

End Class
