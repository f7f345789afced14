Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/GameHosting/UserControls/RestartServiceTaskDetails.ascx (absent from
    ''' the source), built from its markup (090): the Restart Schedule tab (name, enabled, trigger,
    ''' record information) and the Advanced Options tab (action, command line, what to do while
    ''' players are connected) under the tool bar.
    ''' </summary>
    Public Class interface_gamehosting_usercontrols_restartservicetaskdetails_ascx
        Inherits Global.Web.GameHosting.RestartServiceTaskDetails

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/RestartServiceTaskDetails.ascx"
        End Sub

        Private Const Spacer As String = "<tr><td class=""SolneZa_VerticalSpacer"" colspan=""2""></td></tr>"

        Private Function NewLabel(id As String, text As String) As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = id
            label.EnableViewState = False
            label.Text = text
            Return label
        End Function

        Private Function NewTab(id As String, text As String, pageViewId As String) As Global.Telerik.Web.UI.RadTab
            Dim tab As New Global.Telerik.Web.UI.RadTab()
            tab.ApplyStyleSheetSkin(Me.Page)
            tab.Text = text
            tab.PageViewID = pageViewId
            CType(tab, IAttributeAccessor).SetAttribute("ID", id)
            Return tab
        End Function

        Private Function NewPageView(id As String, selected As Boolean) As Global.Telerik.Web.UI.RadPageView
            Dim pageView As New Global.Telerik.Web.UI.RadPageView()
            pageView.SkinID = "RadPageView"
            pageView.ApplyStyleSheetSkin(Me.Page)
            pageView.ID = id
            pageView.Selected = selected
            Return pageView
        End Function

        Private Function NewRadioButton(id As String, text As String, toolTip As String) As Global.SolneZa.SDK.Web.UI.RadioButton
            Dim radio As New Global.SolneZa.SDK.Web.UI.RadioButton()
            radio.SkinID = "RadioButton"
            radio.ApplyStyleSheetSkin(Me.Page)
            radio.ID = id
            radio.GroupName = "PlayersConnected"
            radio.Text = text
            radio.ToolTip = toolTip
            Return radio
        End Function

        Private Function NewDropDownList(id As String) As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim list As New Global.SolneZa.SDK.Web.UI.DropDownList()
            list.SkinID = "DropDownList"
            list.ApplyStyleSheetSkin(Me.Page)
            list.ID = id
            Return list
        End Function

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            PanelContainer = New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = "PanelContainer", .SkinID = "Panel", .IsHeaderContainer = True}
            PanelContainer.ApplyStyleSheetSkin(Me.Page)
            Dim container As IParserAccessor = PanelContainer
            container.AddParsedSubObject(New LiteralControl("<div>"))

            RadTabStripTaskSettings = New Global.Telerik.Web.UI.RadTabStrip() With {.SkinID = "RadTabStrip"}
            RadTabStripTaskSettings.ApplyStyleSheetSkin(Me.Page)
            RadTabStripTaskSettings.ID = "RadTabStripTaskSettings"
            RadTabStripTaskSettings.MultiPageID = "RadMultiPageTaskSettings"
            RadTabStripTaskSettings.SelectedIndex = 0
            TabGeneralSettings = NewTab("TabGeneralSettings", "Restart Schedule", "PageViewTaskSettings")
            TabAdvanced = NewTab("TabAdvanced", "Advanced Options", "PageViewAdvanced")
            RadTabStripTaskSettings.Tabs.Add(TabGeneralSettings)
            RadTabStripTaskSettings.Tabs.Add(TabAdvanced)
            container.AddParsedSubObject(RadTabStripTaskSettings)
            Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1 = toolBar
            toolBar.InitializeAsUserControl(Me.Page)
            toolBar.ID = "TabToolBar1"
            container.AddParsedSubObject(toolBar)
            container.AddParsedSubObject(New LiteralControl("</div><div style=""display:block;"">"))

            RadMultiPageTaskSettings = New Global.Telerik.Web.UI.RadMultiPage() With {.SkinID = "RadMultiPage"}
            RadMultiPageTaskSettings.ApplyStyleSheetSkin(Me.Page)
            RadMultiPageTaskSettings.ID = "RadMultiPageTaskSettings"
            RadMultiPageTaskSettings.SelectedIndex = 0
            Dim pages As IParserAccessor = RadMultiPageTaskSettings

            ' Restart Schedule
            PageViewTaskSettings = NewPageView("PageViewTaskSettings", True)
            Dim schedule As IParserAccessor = PageViewTaskSettings
            schedule.AddParsedSubObject(New LiteralControl("<table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & Spacer & "<tr><td class=""FieldName"">"))
            LabelName = NewLabel("LabelName", "Name:")
            schedule.AddParsedSubObject(LabelName)
            schedule.AddParsedSubObject(New LiteralControl("</td><td class=""FieldValue"">"))
            TextBoxName = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox"}
            TextBoxName.ApplyStyleSheetSkin(Me.Page)
            TextBoxName.ID = "TextBoxName"
            TextBoxName.ToolTip = "The recurring task's name."
            schedule.AddParsedSubObject(TextBoxName)
            schedule.AddParsedSubObject(New LiteralControl("<div class=""Validator"">"))
            RequiredFieldValidatorName = New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator() With {
                .ID = "RequiredFieldValidatorName", .Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic, .SetFocusOnError = True,
                .ControlToValidate = "TextBoxName", .ErrorMessage = "The recurring task's name is required.", .ValidationGroup = "RecurringTask"}
            schedule.AddParsedSubObject(RequiredFieldValidatorName)
            schedule.AddParsedSubObject(New LiteralControl("</div></td></tr><tr><td class=""FieldName""></td><td class=""FieldValue"">"))
            CheckBoxEnabled = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.SkinID = "CheckBox"}
            CheckBoxEnabled.ApplyStyleSheetSkin(Me.Page)
            CheckBoxEnabled.ID = "CheckBoxEnabled"
            CheckBoxEnabled.Checked = True
            CheckBoxEnabled.Text = "Enabled"
            CheckBoxEnabled.ToolTip = "Enable or disable the recurring task."
            schedule.AddParsedSubObject(CheckBoxEnabled)
            schedule.AddParsedSubObject(New LiteralControl("</td></tr>"))
            Dim trigger As New interface_taskscheduler_usercontrols_trigger_ascx()
            Trigger1 = trigger
            trigger.InitializeAsUserControl(Me.Page)
            trigger.ID = "Trigger1"
            schedule.AddParsedSubObject(trigger)
            Dim record As New interface_base_usercontrols_recordinformation_ascx()
            RecordInformation1 = record
            record.InitializeAsUserControl(Me.Page)
            record.ID = "RecordInformation1"
            schedule.AddParsedSubObject(record)
            schedule.AddParsedSubObject(New LiteralControl(Spacer & "</table>"))
            pages.AddParsedSubObject(PageViewTaskSettings)

            ' Advanced Options
            PageViewAdvanced = NewPageView("PageViewAdvanced", False)
            Dim advanced As IParserAccessor = PageViewAdvanced
            advanced.AddParsedSubObject(New LiteralControl("<table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & Spacer & "<tr><td class=""FieldName"">"))
            LabelAction = NewLabel("LabelAction", "Action:")
            advanced.AddParsedSubObject(LabelAction)
            advanced.AddParsedSubObject(New LiteralControl("</td><td class=""FieldValue"">"))
            DropDownListAction = NewDropDownList("DropDownListAction")
            DropDownListAction.Items.Add(New System.Web.UI.WebControls.ListItem("Restart", "restart"))
            DropDownListAction.Items.Add(New System.Web.UI.WebControls.ListItem("Start", "start"))
            DropDownListAction.Items.Add(New System.Web.UI.WebControls.ListItem("Stop", "stop"))
            advanced.AddParsedSubObject(DropDownListAction)
            advanced.AddParsedSubObject(New LiteralControl("</td></tr><tr><td class=""FieldName"">"))
            LabelCommandLine = NewLabel("LabelCommandLine", "Commandline:")
            advanced.AddParsedSubObject(LabelCommandLine)
            advanced.AddParsedSubObject(New LiteralControl("</td><td class=""FieldValue"">"))
            DropDownListCommandLines = NewDropDownList("DropDownListCommandLines")
            advanced.AddParsedSubObject(DropDownListCommandLines)
            advanced.AddParsedSubObject(New LiteralControl("</td></tr>"))

            TRPlayersConnected = New System.Web.UI.HtmlControls.HtmlTableRow() With {.ID = "TRPlayersConnected"}
            Dim nameCell As New System.Web.UI.HtmlControls.HtmlTableCell()
            nameCell.Attributes("class") = "FieldName"
            LabelPlayersConnected = NewLabel("LabelPlayersConnected", "If Players are Connected:")
            nameCell.Controls.Add(LabelPlayersConnected)
            Dim valueCell As New System.Web.UI.HtmlControls.HtmlTableCell()
            valueCell.Attributes("class") = "FieldValue"
            RadioButtonForceRestart = NewRadioButton("RadioButtonForceRestart", "Force restart", "Restart the service even if players are connected.")
            RadioButtonForceRestart.Checked = True
            RadioButtonWaitEmpty = NewRadioButton("RadioButtonWaitEmpty", "Wait until empty", "Waits until the players have disconnected. This option may cause conflict with other scheduled tasks.")
            RadioButtonSkipRestart = NewRadioButton("RadioButtonSkipRestart", "Skip restart", "The service is not restarted. The next restart time is scheduled.")
            valueCell.Controls.Add(RadioButtonForceRestart)
            valueCell.Controls.Add(RadioButtonWaitEmpty)
            valueCell.Controls.Add(RadioButtonSkipRestart)
            TRPlayersConnected.Cells.Add(nameCell)
            TRPlayersConnected.Cells.Add(valueCell)
            advanced.AddParsedSubObject(TRPlayersConnected)
            advanced.AddParsedSubObject(New LiteralControl(Spacer & "</table>"))
            pages.AddParsedSubObject(PageViewAdvanced)

            container.AddParsedSubObject(RadMultiPageTaskSettings)
            container.AddParsedSubObject(New LiteralControl("</div>"))
            CType(Me, IParserAccessor).AddParsedSubObject(PanelContainer)
        End Sub

    End Class
End Namespace
