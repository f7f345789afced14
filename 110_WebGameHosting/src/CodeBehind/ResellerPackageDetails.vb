''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ResellerPackageDetails.ascx (ASP.interface_gamehosting_usercontrols_resellerpackagedetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ResellerPackageDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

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

End Class
