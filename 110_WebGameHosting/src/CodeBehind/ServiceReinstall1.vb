''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceReinstall.ascx (ASP.interface_gamehosting_usercontrols_servicereinstall_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceReinstall1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManagerProxy1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabConfig As Telerik.Web.UI.RadTab
    Protected WithEvents TabAdvanced As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripReinstall As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents CheckBoxKeepWorkshopFiles As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRKeepWorkshopFiles As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelReinstallUsing As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonDefaultValues As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonConfigEditor As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents TRReinstallUsing As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderReinstallSettings As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelConfig As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewConfig As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelScheduleReinstall As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonReinstallNow As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonReinstallTime As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents LabelCreateTime As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DateTimeReinstallTime As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelAdvanced As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewAdvanced As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageReinstall As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
