Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_widgets_serverresourcemonitorwidget_ascx
        Inherits Global.Web.Base.ServerResourceMonitorWidget

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/Widgets/ServerResourceMonitorWidget.ascx"
        End Sub

        '''<summary>
        '''Profile property.
        '''</summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        Private Function CreateLabel(ByVal id As String, ByVal text As String) As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = id
            label.EnableViewState = False
            label.Text = text
            Return label
        End Function

        Private Function CreateCheckBox(ByVal id As String, ByVal text As String) As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = id
            DirectCast(checkBox, System.Web.UI.WebControls.CheckBox).Text = text
            Return checkBox
        End Function

        Private Function CreateNumericTextBox(ByVal id As String) As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            DirectCast(textBox, Global.Telerik.Web.UI.RadInputControl).SkinID = "NumericTextBoxUInt"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = id
            Return textBox
        End Function

        Private Shared Function CreateTable(ByVal id As String, ByVal fullWidth As Boolean) As HtmlTable
            Dim table As New HtmlTable()
            table.CellSpacing = 0
            table.CellPadding = 2
            table.Border = 0
            table.ID = id
            If fullWidth Then
                table.Width = "100%"
            End If
            Return table
        End Function

        Private Shared Function CreateCell(ByVal child As Control) As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            If child IsNot Nothing Then
                Dim parser As IParserAccessor = cell
                parser.AddParsedSubObject(child)
            End If
            Return cell
        End Function

        Private Shared Function CreateIntervalCell(ByVal textBox As Control, ByVal secondsLabel As Control) As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            DirectCast(cell, IAttributeAccessor).SetAttribute("class", "NoWrap")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            parser.AddParsedSubObject(textBox)
            parser.AddParsedSubObject(secondsLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Return cell
        End Function

        Private Shared Function CreateRow(ByVal firstCell As HtmlTableCell, ByVal secondCell As HtmlTableCell) As HtmlTableRow
            Dim row As New HtmlTableRow()
            row.Cells.Add(firstCell)
            row.Cells.Add(secondCell)
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlServers1() As Global.ASP.interface_base_usercontrols_objectselection_servers_ascx
            Dim servers As New Global.ASP.interface_base_usercontrols_objectselection_servers_ascx()
            Servers1 = servers
            servers.InitializeAsUserControl(Me.Page)
            servers.ID = "Servers1"
            servers.LoadOnDemand = True
            Return servers
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlGroupBoxGeneralSettings() As HtmlGenericControl
            Dim fieldset As New HtmlGenericControl("fieldset")
            GroupBoxGeneralSettings = fieldset
            fieldset.ID = "GroupBoxGeneralSettings"
            Dim parser As IParserAccessor = fieldset
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <legend>"))
            LabelSettingsLegend = CreateLabel("LabelSettingsLegend", "General")
            parser.AddParsedSubObject(LabelSettingsLegend)
            parser.AddParsedSubObject(New LiteralControl("</legend>" & vbCrLf & "    <table cellspacing=""0"" cellpadding=""2"" border=""0"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td>"))
            LabelServerId = CreateLabel("LabelServerId", "Server:")
            parser.AddParsedSubObject(LabelServerId)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            parser.AddParsedSubObject(BuildControlServers1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    "))
            Return fieldset
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlTableCpuSettings() As HtmlTable
            Dim table As HtmlTable = CreateTable("TableCpuSettings", False)
            TableCpuSettings = table
            table.Rows.Add(CreateRow(CreateCell(Nothing), CreateCell(CreateCheckBoxField("CheckBoxCpuEnabled"))))
            table.Rows.Add(CreateRow(CreateCell(Nothing), CreateCell(CreateCheckBoxField("CheckBoxCpuOnlyTotal"))))
            LabelCpuInterval = CreateLabel("LabelCpuInterval", "Refresh Interval:")
            Dim labelCell As HtmlTableCell = CreateCell(LabelCpuInterval)
            NumericTextBoxCpuInterval = CreateNumericTextBox("NumericTextBoxCpuInterval")
            LabelCpuIntervalSeconds = CreateLabel("LabelCpuIntervalSeconds", "seconds")
            table.Rows.Add(CreateRow(labelCell, CreateIntervalCell(NumericTextBoxCpuInterval, LabelCpuIntervalSeconds)))
            Return table
        End Function

        Private Function CreateCheckBoxField(ByVal id As String) As Global.SolneZa.SDK.Web.UI.CheckBox
            Select Case id
                Case "CheckBoxCpuEnabled"
                    CheckBoxCpuEnabled = CreateCheckBox(id, "Enabled")
                    Return CheckBoxCpuEnabled
                Case "CheckBoxCpuOnlyTotal"
                    CheckBoxCpuOnlyTotal = CreateCheckBox(id, "Only show total")
                    Return CheckBoxCpuOnlyTotal
                Case "CheckBoxMemoryEnabled"
                    CheckBoxMemoryEnabled = CreateCheckBox(id, "Enabled")
                    Return CheckBoxMemoryEnabled
                Case Else
                    CheckBoxDrivesEnabled = CreateCheckBox(id, "Enabled")
                    Return CheckBoxDrivesEnabled
            End Select
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlGroupBoxCpu() As HtmlGenericControl
            Dim fieldset As New HtmlGenericControl("fieldset")
            GroupBoxCpu = fieldset
            fieldset.ID = "GroupBoxCpu"
            Dim parser As IParserAccessor = fieldset
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <legend>"))
            LabelCpuLegend = CreateLabel("LabelCpuLegend", "Processors")
            parser.AddParsedSubObject(LabelCpuLegend)
            parser.AddParsedSubObject(New LiteralControl("</legend>" & vbCrLf & "    "))
            TableCpu = CreateTable("TableCpu", True)
            parser.AddParsedSubObject(TableCpu)
            parser.AddParsedSubObject(New LiteralControl(vbLf & "    "))
            parser.AddParsedSubObject(BuildControlTableCpuSettings())
            parser.AddParsedSubObject(New LiteralControl(vbLf & "    "))
            Return fieldset
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlTableMemorySettings() As HtmlTable
            Dim table As HtmlTable = CreateTable("TableMemorySettings", False)
            TableMemorySettings = table
            table.Rows.Add(CreateRow(CreateCell(Nothing), CreateCell(CreateCheckBoxField("CheckBoxMemoryEnabled"))))
            LabelMemoryInterval = CreateLabel("LabelMemoryInterval", "Refresh Interval:")
            Dim labelCell As HtmlTableCell = CreateCell(LabelMemoryInterval)
            NumericTextBoxMemoryInterval = CreateNumericTextBox("NumericTextBoxMemoryInterval")
            LabelMemoryIntervalSeconds = CreateLabel("LabelMemoryIntervalSeconds", "seconds")
            table.Rows.Add(CreateRow(labelCell, CreateIntervalCell(NumericTextBoxMemoryInterval, LabelMemoryIntervalSeconds)))
            Return table
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlGroupBoxMemory() As HtmlGenericControl
            Dim fieldset As New HtmlGenericControl("fieldset")
            GroupBoxMemory = fieldset
            fieldset.ID = "GroupBoxMemory"
            Dim parser As IParserAccessor = fieldset
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <legend>"))
            LabelMemoryLabel = CreateLabel("LabelMemoryLabel", "Memory")
            parser.AddParsedSubObject(LabelMemoryLabel)
            parser.AddParsedSubObject(New LiteralControl("</legend>" & vbCrLf & "    "))
            TableMemory = CreateTable("TableMemory", True)
            parser.AddParsedSubObject(TableMemory)
            parser.AddParsedSubObject(New LiteralControl(vbLf & "    "))
            parser.AddParsedSubObject(BuildControlTableMemorySettings())
            parser.AddParsedSubObject(New LiteralControl(vbLf & "    "))
            Return fieldset
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlTableDrivesSettings() As HtmlTable
            Dim table As HtmlTable = CreateTable("TableDrivesSettings", False)
            TableDrivesSettings = table
            table.Rows.Add(CreateRow(CreateCell(Nothing), CreateCell(CreateCheckBoxField("CheckBoxDrivesEnabled"))))
            LabelDrivesInterval = CreateLabel("LabelDrivesInterval", "Refresh Interval:")
            Dim labelCell As HtmlTableCell = CreateCell(LabelDrivesInterval)
            NumericTextBoxDrivesInterval = CreateNumericTextBox("NumericTextBoxDrivesInterval")
            LabelDrivesIntervalSeconds = CreateLabel("LabelDrivesIntervalSeconds", "seconds")
            table.Rows.Add(CreateRow(labelCell, CreateIntervalCell(NumericTextBoxDrivesInterval, LabelDrivesIntervalSeconds)))
            Return table
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlGroupBoxDrives() As HtmlGenericControl
            Dim fieldset As New HtmlGenericControl("fieldset")
            GroupBoxDrives = fieldset
            fieldset.ID = "GroupBoxDrives"
            Dim parser As IParserAccessor = fieldset
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <legend>"))
            LabelDrives = CreateLabel("LabelDrives", "Drives")
            parser.AddParsedSubObject(LabelDrives)
            parser.AddParsedSubObject(New LiteralControl("</legend>" & vbCrLf & "    "))
            TableDrives = CreateTable("TableDrives", True)
            parser.AddParsedSubObject(TableDrives)
            parser.AddParsedSubObject(New LiteralControl(vbLf & "    "))
            parser.AddParsedSubObject(BuildControlTableDrivesSettings())
            parser.AddParsedSubObject(New LiteralControl(vbLf & "    "))
            Return fieldset
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlButtonSave() As Global.SolneZa.SDK.Web.UI.Button
            Dim button As New Global.SolneZa.SDK.Web.UI.Button()
            ButtonSave = button
            DirectCast(button, System.Web.UI.WebControls.WebControl).SkinID = "SaveButton"
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = "ButtonSave"
            button.EnableViewState = False
            DirectCast(button, System.Web.UI.WebControls.Button).Text = "Save"
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlPanelSave() As Global.SolneZa.SDK.Web.UI.Panel
            Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
            PanelSave = panel
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "PanelSave"
            DirectCast(panel, IAttributeAccessor).SetAttribute("style", "padding-bottom:5px;")
            panel.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
            panel.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(New LiteralControl(vbLf & "    "))
            parser.AddParsedSubObject(BuildControlButtonSave())
            parser.AddParsedSubObject(New LiteralControl(vbLf & "    "))
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlXmlHttpPanel1() As Global.SolneZa.SDK.Web.UI.XmlHttpPanel
            Dim panel As New Global.SolneZa.SDK.Web.UI.XmlHttpPanel()
            XmlHttpPanel1 = panel
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "XmlHttpPanel1"
            panel.EnableClientScriptEvaluation = True
            panel.OnClientResponseEnded = "SolneZa.LayoutManager.hidePageLoadingCover"
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildControlGroupBoxGeneralSettings())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildControlGroupBoxCpu())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildControlGroupBoxMemory())
            parser.AddParsedSubObject(New LiteralControl(vbLf & "    "))
            parser.AddParsedSubObject(BuildControlGroupBoxDrives())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildControlPanelSave())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal container As interface_base_usercontrols_widgets_serverresourcemonitorwidget_ascx)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<div style=""height:4px""></div>" & vbCrLf))
            parser.AddParsedSubObject(BuildControlXmlHttpPanel1())
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
