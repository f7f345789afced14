Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Widgets/ServerResourceMonitorWidget.ascx (ASP.interface_base_usercontrols_widgets_serverresourcemonitorwidget_ascx): a home
    ''' page widget (SDK WidgetBase) showing the chosen server's memory and drive space, read through
    ''' its OperatingSystem and FileSystem web services; its settings (server, the sections shown and
    ''' their refresh intervals) come from the widget's configuration and are handed back to its
    ''' container on Save. No visible service reports a server's processor use: that table stays empty.
    ''' </summary>
    Public Class ServerResourceMonitorWidget
        Inherits SolneZa.SDK.Web.Widgets.WidgetBase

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

        Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
            SetXmlHttpPanel(XmlHttpPanel1)
        End Sub

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim settings As XmlField = If(Configuration, New XmlField())
            If Servers1.DropDownList.Items.Count = 0 Then
                Servers1.DropDownList.DataTextField = "Name"
                Servers1.DropDownList.DataValueField = "ServerId"
                Servers1.DropDownList.DataSource = SolneZa.SDK.Objects.Server.GetServers()
                Servers1.DropDownList.DataBind()
            End If
            Dim serverId As String = CStr(settings.GetValue("ServerId", MonitorConfiguration.MasterServerId))
            If Servers1.DropDownList.Items.FindByValue(serverId) IsNot Nothing Then Servers1.DropDownList.SelectedValue = serverId
            CheckBoxCpuEnabled.Checked = CBool(settings.GetValue("CpuEnabled", True))
            CheckBoxCpuOnlyTotal.Checked = CBool(settings.GetValue("CpuOnlyTotal", False))
            NumericTextBoxCpuInterval.Value = CInt(settings.GetValue("CpuInterval", 5))
            CheckBoxMemoryEnabled.Checked = CBool(settings.GetValue("MemoryEnabled", True))
            NumericTextBoxMemoryInterval.Value = CInt(settings.GetValue("MemoryInterval", 5))
            CheckBoxDrivesEnabled.Checked = CBool(settings.GetValue("DrivesEnabled", True))
            NumericTextBoxDrivesInterval.Value = CInt(settings.GetValue("DrivesInterval", 60))
            GroupBoxCpu.Visible = CheckBoxCpuEnabled.Checked
            GroupBoxMemory.Visible = CheckBoxMemoryEnabled.Checked
            GroupBoxDrives.Visible = CheckBoxDrivesEnabled.Checked

            Dim svr As New SolneZa.SDK.Objects.Server(CInt(Val(Servers1.DropDownList.SelectedValue)))
            If GroupBoxMemory.Visible Then AddRows(TableMemory, Function() {{"Total", svr.MemoryString}, {"Free", Misc.FileSystem.GetFileSizeFromBytes(svr.OperatingSystemService.GetFreeSystemMemory())}})
            If GroupBoxDrives.Visible Then AddRows(TableDrives, Function() {{"Total", svr.DiskSpaceString}, {"Free", Misc.FileSystem.GetFileSizeFromBytes(svr.FileSystemService.GetFreeSpaceForDrive(svr.FileSystemService.GetFullPath(If(svr.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows, "\", "/"))))}})
        End Sub

        ''' <summary>
        ''' One row a name and value; a service that does not answer shows its error instead.
        ''' </summary>
        Private Shared Sub AddRows(table As System.Web.UI.HtmlControls.HtmlTable, readValues As Func(Of String(,)))
            Dim values As String(,)
            Try
                values = readValues()
            Catch ex As Exception
                values = {{String.Empty, ex.Message}}
            End Try
            For i As Integer = 0 To values.GetLength(0) - 1
                Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
                row.Cells.Add(New System.Web.UI.HtmlControls.HtmlTableCell() With {.InnerText = values(i, 0)})
                row.Cells.Add(New System.Web.UI.HtmlControls.HtmlTableCell() With {.InnerText = values(i, 1)})
                table.Rows.Add(row)
            Next
        End Sub

        Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
            Dim settings As New XmlField()
            settings.SetValue("ServerId", CInt(Val(Servers1.DropDownList.SelectedValue)))
            settings.SetValue("CpuEnabled", CheckBoxCpuEnabled.Checked)
            settings.SetValue("CpuOnlyTotal", CheckBoxCpuOnlyTotal.Checked)
            settings.SetValue("CpuInterval", CInt(NumericTextBoxCpuInterval.Value.GetValueOrDefault()))
            settings.SetValue("MemoryEnabled", CheckBoxMemoryEnabled.Checked)
            settings.SetValue("MemoryInterval", CInt(NumericTextBoxMemoryInterval.Value.GetValueOrDefault()))
            settings.SetValue("DrivesEnabled", CheckBoxDrivesEnabled.Checked)
            settings.SetValue("DrivesInterval", CInt(NumericTextBoxDrivesInterval.Value.GetValueOrDefault()))
            Configuration = settings
            TriggerSaveSettings(Me, New SolneZa.SDK.Web.Widgets.SaveSettingsEventArgs(settings))
        End Sub

    End Class
End Namespace
