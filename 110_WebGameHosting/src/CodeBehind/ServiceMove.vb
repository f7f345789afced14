''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceMove.ascx (ASP.interface_gamehosting_usercontrols_servicemove_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceMove
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabConfig As Telerik.Web.UI.RadTab
    Protected WithEvents TabAdvanced As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripMove As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents CheckBoxShowAllServers As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelMoveTo As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Servers1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents Servers2 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelServerIp As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServerIps As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents CheckBoxKeepOriginal As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelMoveReminder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents MoveReminder As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents PanelConfig As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewConfig As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelScheduleMove As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonMoveNow As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonMoveTime As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents LabelCreateTime As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DateTimeMoveTime As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelAdvanced As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewAdvanced As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageMove As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
