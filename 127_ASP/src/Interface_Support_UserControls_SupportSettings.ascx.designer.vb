Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_support_usercontrols_supportsettings_ascx
    Inherits Global.Web.Support.SupportSettings1

    Private Shared initialized As Boolean
    Private Shared stringResource As Object

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/Support/UserControls/SupportSettings.ascx"
        If Not initialized Then
            stringResource = Nothing ' Mono reads this from a Win32 resource, which an SDK build lacks: the resource pieces write nothing
            initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''SupportAutoEvents property.
    '''</summary>
    Protected Overloads Overrides ReadOnly Property SupportAutoEvents() As Boolean 
        Get 
            Return false
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    Private Function BuildTabSupportSettings() As Global.Telerik.Web.UI.RadTab
        Dim tab As New Global.Telerik.Web.UI.RadTab()
        TabSupportSettings = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        tab.Text = "General Settings"
        tab.PageViewID = "PageViewSupportSettings"
        CType(tab, IAttributeAccessor).SetAttribute("ID", "TabSupportSettings")
        Return tab
    End Function

    Private Function BuildTabGlobalSettings() As Global.Telerik.Web.UI.RadTab
        Dim tab As New Global.Telerik.Web.UI.RadTab()
        TabGlobalSettings = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        tab.Text = "Global Settings"
        tab.PageViewID = "PageViewGobalSettings"
        CType(tab, IAttributeAccessor).SetAttribute("ID", "TabGlobalSettings")
        Return tab
    End Function

    Private Function BuildTabSupportCategories() As Global.Telerik.Web.UI.RadTab
        Dim tab As New Global.Telerik.Web.UI.RadTab()
        TabSupportCategories = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        tab.Text = "Support Departments"
        tab.PageViewID = "PageViewSupportCategories"
        CType(tab, IAttributeAccessor).SetAttribute("ID", "TabSupportCategories")
        Return tab
    End Function

    Private Function BuildRadTabStripSupportSettings() As Global.Telerik.Web.UI.RadTabStrip
        Dim tabStrip As New Global.Telerik.Web.UI.RadTabStrip()
        RadTabStripSupportSettings = tabStrip
        tabStrip.SkinID = "RadTabStrip"
        tabStrip.ApplyStyleSheetSkin(Me.Page)
        tabStrip.ID = "RadTabStripSupportSettings"
        tabStrip.MultiPageID = "RadMultiPageSupportSettings"
        tabStrip.SelectedIndex = 0
        tabStrip.Tabs.Add(BuildTabSupportSettings())
        tabStrip.Tabs.Add(BuildTabGlobalSettings())
        tabStrip.Tabs.Add(BuildTabSupportCategories())
        Return tabStrip
    End Function

    Private Function BuildTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = toolBar
        toolBar.InitializeAsUserControl(Me.Page)
        toolBar.ID = "TabToolBar1"
        Return toolBar
    End Function

    Private Function BuildCheckBoxEnableSupport() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim box As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxEnableSupport = box
        box.SkinID = "CheckBox"
        box.ApplyStyleSheetSkin(Me.Page)
        box.ID = "CheckBoxEnableSupport"
        box.Text = "Enabled"
        box.ToolTip = "Enable or disable the built in support ticket system."
        Return box
    End Function

    Private Function BuildCheckBoxAssignToFirstViewer() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim box As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxAssignToFirstViewer = box
        box.SkinID = "CheckBox"
        box.ApplyStyleSheetSkin(Me.Page)
        box.ID = "CheckBoxAssignToFirstViewer"
        box.Text = "Assign ticket to the first admin/subadmin that reads it"
        box.ToolTip = "If the subadmin has 'Unassign own tickets' and 'Assign tickets' permission he can assign it to a different admin/subadmin."
        Return box
    End Function

    Private Function BuildCheckBoxDeleteUserTickets() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim box As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxDeleteUserTickets = box
        box.SkinID = "CheckBox"
        box.ApplyStyleSheetSkin(Me.Page)
        box.ID = "CheckBoxDeleteUserTickets"
        box.Text = "Delete tickets when user is deleted"
        box.ToolTip = "Deletes all the user's tickets when the user is deleted."
        Return box
    End Function

    Private Function BuildLabelDisplayName() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelDisplayName = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelDisplayName"
        label.Text = "Display Name:"
        label.EnableViewState = False
        Return label
    End Function

    Private Function BuildDropDownlistDisplayName() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim list As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownlistDisplayName = list
        list.SkinID = "DropDownList"
        list.ApplyStyleSheetSkin(Me.Page)
        list.ID = "DropDownlistDisplayName"
        list.ToolTip = "Name shown to the user in the ticket's history."
        list.EnumAssembly = "SolneZa.Support.SDK"
        list.EnumType = "SolneZa.Support.SDK.Resources.Objects.UserDisplayName"
        Return list
    End Function

    Private Function BuildLabelAutoCloseTickets() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelAutoCloseTickets = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelAutoCloseTickets"
        label.Text = "Auto Close Tickets:"
        label.EnableViewState = False
        Return label
    End Function

    Private Function BuildNumericTextBoxAutoCloseTickets() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim box As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxAutoCloseTickets = box
        box.SkinID = "NumericTextBoxUInt"
        box.ApplyStyleSheetSkin(Me.Page)
        box.ID = "NumericTextBoxAutoCloseTickets"
        box.ToolTip = "Specify the number of days to wait before the ticket is closed automatically after it has been answered. Set to 0 to disable."
        Return box
    End Function

    Private Function BuildReminderNameCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Return cell
    End Function

    Private Function BuildLabelTeamSpeak3Reminder() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelTeamSpeak3Reminder = label
        label.ApplyStyleSheetSkin(Me.Page)
        label.EnableViewState = False
        label.ID = "LabelTeamSpeak3Reminder"
        label.HtmlEncode = False
        label.Text = "The auto close feature requires the <a class='HyperLink' href='http://help.vendor.example/Support_System#Configure_the_Recurring_Task' target='_blank'>support system recurring task</a>."
        Return label
    End Function

    Private Function BuildReminderValueCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl("<div class=""Validator"" style=""padding-top:5px;"">"))
        parser.AddParsedSubObject(BuildLabelTeamSpeak3Reminder())
        parser.AddParsedSubObject(New LiteralControl("</div>"))
        Return cell
    End Function

    Private Function BuildTRRecurringTaskReminder() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRRecurringTaskReminder = row
        row.ID = "TRRecurringTaskReminder"
        row.Visible = False
        row.Cells.Add(BuildReminderNameCell())
        row.Cells.Add(BuildReminderValueCell())
        Return row
    End Function

    Private Function BuildRecordInformation1() As interface_base_usercontrols_recordinformation_ascx
        Dim info As New interface_base_usercontrols_recordinformation_ascx()
        RecordInformation1 = info
        info.InitializeAsUserControl(Me.Page)
        info.ID = "RecordInformation1"
        Return info
    End Function

    Private Function BuildPanelGeneralSettingsContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelGeneralSettingsContainer = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelGeneralSettingsContainer"
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildCheckBoxEnableSupport())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildCheckBoxAssignToFirstViewer())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildCheckBoxDeleteUserTickets())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildLabelDisplayName())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildDropDownlistDisplayName())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildLabelAutoCloseTickets())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildNumericTextBoxAutoCloseTickets())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                "))
        parser.AddParsedSubObject(BuildTRRecurringTaskReminder())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        parser.AddParsedSubObject(BuildRecordInformation1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "            "))
        Return panel
    End Function

    Private Function BuildPageViewSupportSettings() As Global.Telerik.Web.UI.RadPageView
        Dim pageView As New Global.Telerik.Web.UI.RadPageView()
        PageViewSupportSettings = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewSupportSettings"
        pageView.Selected = True
        Dim parser As IParserAccessor = pageView
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildPanelGeneralSettingsContainer())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Return pageView
    End Function

    Private Function BuildCheckBoxEnableAttachments() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim box As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxEnableAttachments = box
        box.SkinID = "CheckBox"
        box.ApplyStyleSheetSkin(Me.Page)
        box.ID = "CheckBoxEnableAttachments"
        box.Text = "Enable attachments"
        box.ToolTip = "Enable or disable attachments."
        Return box
    End Function

    Private Function BuildLabelAllowedExtensions() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelAllowedExtensions = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelAllowedExtensions"
        label.Text = "Allowed Extensions:"
        label.EnableViewState = False
        Return label
    End Function

    Private Function BuildTextBoxAllowedExtensions() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim box As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxAllowedExtensions = box
        box.SkinID = "TextBox"
        box.ApplyStyleSheetSkin(Me.Page)
        box.ID = "TextBoxAllowedExtensions"
        box.Text = "*.txt;*.cfg;*.log;*.jpg;*.png;*.bmp"
        box.ToolTip = "The allowed extensions separated by ';'"
        Return box
    End Function

    Private Function BuildLabelMaxUploadSize() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelMaxUploadSize = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelMaxUploadSize"
        label.EnableViewState = False
        label.Text = "Max Upload Size:"
        Return label
    End Function

    Private Function BuildNumericTextBoxMaxUploadSize() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim box As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxMaxUploadSize = box
        box.SkinID = "NumericTextBoxUInt"
        box.ApplyStyleSheetSkin(Me.Page)
        box.ID = "NumericTextBoxMaxUploadSize"
        box.Value = New Double?(5120.0)
        box.MinValue = 10.0
        box.ToolTip = "The maximum file size in <b>KB</b> that can be uploaded. Set to 0 to have no limit. Default is 5MB."
        box.NumberFormat.AllowRounding = True
        Return box
    End Function

    Private Function BuildPanelGlobalSettingsContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelGlobalSettingsContainer = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelGlobalSettingsContainer"
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildCheckBoxEnableAttachments())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildLabelAllowedExtensions())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildTextBoxAllowedExtensions())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildLabelMaxUploadSize())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildNumericTextBoxMaxUploadSize())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "            "))
        Return panel
    End Function

    Private Function BuildPageViewGobalSettings() As Global.Telerik.Web.UI.RadPageView
        Dim pageView As New Global.Telerik.Web.UI.RadPageView()
        PageViewGobalSettings = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewGobalSettings"
        Dim parser As IParserAccessor = pageView
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildPanelGlobalSettingsContainer())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Return pageView
    End Function

    Private Function BuildGridSupportCategories() As interface_base_usercontrols_grid_grid_ascx
        Dim grid As New interface_base_usercontrols_grid_grid_ascx()
        GridSupportCategories = grid
        grid.InitializeAsUserControl(Me.Page)
        grid.ID = "GridSupportCategories"
        grid.DataSourceClass = "SolneZa.Support.SDK.Objects.SupportCategory"
        grid.EnableExport = False
        grid.EnableFiltering = False
        grid.EnableGridSettings = False
        grid.PostBackOnRowClick = False
        grid.CanAddNew = True
        grid.EnableRefresh = False
        grid.EnableCache = False
        grid.EnableGrouping = False
        Return grid
    End Function

    Private Function BuildPanelSupportCategoriesContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelSupportCategoriesContainer = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelSupportCategoriesContainer"
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildGridSupportCategories())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Return panel
    End Function

    Private Function BuildPageViewSupportCategories() As Global.Telerik.Web.UI.RadPageView
        Dim pageView As New Global.Telerik.Web.UI.RadPageView()
        PageViewSupportCategories = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewSupportCategories"
        Dim parser As IParserAccessor = pageView
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildPanelSupportCategoriesContainer())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Return pageView
    End Function

    Private Function BuildRadMultiPageSupportSettings() As Global.Telerik.Web.UI.RadMultiPage
        Dim multiPage As New Global.Telerik.Web.UI.RadMultiPage()
        RadMultiPageSupportSettings = multiPage
        multiPage.SkinID = "RadMultiPage"
        multiPage.ApplyStyleSheetSkin(Me.Page)
        multiPage.ID = "RadMultiPageSupportSettings"
        multiPage.SelectedIndex = 0
        Dim parser As IParserAccessor = multiPage
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        parser.AddParsedSubObject(BuildPageViewSupportSettings())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        parser.AddParsedSubObject(BuildPageViewGobalSettings())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        parser.AddParsedSubObject(BuildPageViewSupportCategories())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return multiPage
    End Function

    Private Function BuildPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelContainer = panel
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelContainer"
        panel.IsHeaderContainer = True
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<div>" & vbCrLf & "    "))
        parser.AddParsedSubObject(BuildRadTabStripSupportSettings())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(BuildTabToolBar1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf))
        parser.AddParsedSubObject(BuildRadMultiPageSupportSettings())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</div>" & vbCrLf))
        Return panel
    End Function

    Private Function BuildRadScriptBlock1() As Global.Telerik.Web.UI.RadScriptBlock
        Dim scriptBlock As New Global.Telerik.Web.UI.RadScriptBlock()
        RadScriptBlock1 = scriptBlock
        scriptBlock.ID = "RadScriptBlock1"
        scriptBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf RenderRadScriptBlock1))
        Return scriptBlock
    End Function

    Private Sub RenderRadScriptBlock1(writer As HtmlTextWriter, parameterContainer As Control)
        writer.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "function ")
        writer.Write(Me.ClientID)
        writer.Write("NewButtonVisible(visible){" & vbCrLf & "    var tb = $find(""")
        writer.Write(TabToolBar1.ToolBar.ClientID)
        Me.WriteUTF8ResourceString(writer, 0, 282, True)
    End Sub

    Private Sub BuildControlTree(control As interface_support_usercontrols_supportsettings_ascx)
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(BuildPanelContainer())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(BuildRadScriptBlock1())
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(stringResource, 0)
        BuildControlTree(Me)
    End Sub
End Class
End Namespace
