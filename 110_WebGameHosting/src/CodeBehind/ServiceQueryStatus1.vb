''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceQueryStatus.ascx (ASP.interface_gamehosting_usercontrols_servicequerystatus_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceQueryStatus1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents RadCodeBlock1 As Telerik.Web.UI.RadCodeBlock
    Protected WithEvents LabelGameServerProtocol As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListQueryProtocol As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents ButtonQuery As SolneZa.SDK.Web.UI.Button
    Protected WithEvents LabelGameServerIp As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxGameServerIp As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorGameServerIp As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelGameServerQueryPort As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxQueryPort As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents PanelQueryTool As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents TabCurrentActivity As Telerik.Web.UI.RadTab
    Protected WithEvents TabVariables As Telerik.Web.UI.RadTab
    Protected WithEvents TabHistoricalData As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripQueryStatus As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelRConCommand As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxRConCommand As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorRConCommand As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelRConPassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxRConPassword As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxSaveRConPassword As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRRConPassword As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LinkButtonExecuteCommand As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents HyperLinkCancel As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents MessageRCon As SolneZa.SDK.Web.UI.Message
    Protected WithEvents PanelRConContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PanelRCon As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents LabelName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelNameDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelMap As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelMapDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TDMapDisplay As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents LabelGameType As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelGameTypeDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelPlayers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelMaxPlayers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelPlayersDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelPublicPrivate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelSpectators As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelSpectatorsDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PanelStatusSummary As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents GridPlayers As SolneZa.SDK.Web.UI.RadGrid
    Protected WithEvents PageViewPlayers As Telerik.Web.UI.RadPageView
    Protected WithEvents GridVariables As SolneZa.SDK.Web.UI.RadGrid
    Protected WithEvents PageViewVariables As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelGraphDate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonGraphToday As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonGraphYesterday As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonGraphLast7 As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonGraphLast30 As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonGraphCustomDates As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents LabelGraphFrom As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DateTimeGraphStart As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelGraphTo As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DateTimeGraphEnd As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LinkButtonViewGraphs As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRDateRange As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderGraphs As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelHistoricalData As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewHistoricalData As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageQueryStatus As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

    Protected ReadOnly Property Message_TeamspeakHostnameFormat As String
        Get
            Return GetLocalResourceMessage("Message_TeamspeakHostnameFormat")
        End Get
    End Property

End Class
