Namespace Web.Support

    ''' <summary>
    ''' Code-behind of ~/Interface/Support/UserControls/SupportSettings.ascx (ASP.interface_support_usercontrols_supportsettings_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class SupportSettings1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabSupportSettings As Telerik.Web.UI.RadTab
        Protected WithEvents TabGlobalSettings As Telerik.Web.UI.RadTab
        Protected WithEvents TabSupportCategories As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripSupportSettings As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents CheckBoxEnableSupport As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxAssignToFirstViewer As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxDeleteUserTickets As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelDisplayName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownlistDisplayName As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelAutoCloseTickets As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxAutoCloseTickets As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelTeamSpeak3Reminder As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRRecurringTaskReminder As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents RecordInformation1 As ASP.interface_base_usercontrols_recordinformation_ascx
        Protected WithEvents PanelGeneralSettingsContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PageViewSupportSettings As Telerik.Web.UI.RadPageView
        Protected WithEvents CheckBoxEnableAttachments As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelAllowedExtensions As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxAllowedExtensions As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelMaxUploadSize As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxMaxUploadSize As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents PanelGlobalSettingsContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PageViewGobalSettings As Telerik.Web.UI.RadPageView
        Protected WithEvents GridSupportCategories As ASP.interface_base_usercontrols_grid_grid_ascx
        Protected WithEvents PanelSupportCategoriesContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PageViewSupportCategories As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageSupportSettings As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

    End Class
End Namespace
