Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Widgets/ServerResourceMonitorWidget.ascx (ASP.interface_base_usercontrols_widgets_serverresourcemonitorwidget_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class ServerResourceMonitorWidget
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents Servers1 As ASP.interface_base_usercontrols_objectselection_servers_ascx
        Protected WithEvents GroupBoxGeneralSettings As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents LabelSettingsLegend As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelServerId As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TableCpuSettings As System.Web.UI.HtmlControls.HtmlTable
        Protected WithEvents LabelCpuInterval As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxCpuInterval As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelCpuIntervalSeconds As SolneZa.SDK.Web.UI.Label
        Protected WithEvents CheckBoxCpuEnabled As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxCpuOnlyTotal As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxMemoryEnabled As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxDrivesEnabled As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents GroupBoxCpu As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents LabelCpuLegend As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TableCpu As System.Web.UI.HtmlControls.HtmlTable
        Protected WithEvents TableMemorySettings As System.Web.UI.HtmlControls.HtmlTable
        Protected WithEvents LabelMemoryInterval As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxMemoryInterval As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelMemoryIntervalSeconds As SolneZa.SDK.Web.UI.Label
        Protected WithEvents GroupBoxMemory As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents LabelMemoryLabel As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TableMemory As System.Web.UI.HtmlControls.HtmlTable
        Protected WithEvents TableDrivesSettings As System.Web.UI.HtmlControls.HtmlTable
        Protected WithEvents LabelDrivesInterval As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxDrivesInterval As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelDrivesIntervalSeconds As SolneZa.SDK.Web.UI.Label
        Protected WithEvents GroupBoxDrives As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents LabelDrives As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TableDrives As System.Web.UI.HtmlControls.HtmlTable
        Protected WithEvents ButtonSave As SolneZa.SDK.Web.UI.Button
        Protected WithEvents PanelSave As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents XmlHttpPanel1 As SolneZa.SDK.Web.UI.XmlHttpPanel

    End Class
End Namespace
