Imports SolneZa.Support.SDK
Imports SolneZa.Support.SDK.Objects

Namespace Web.Support

    ''' <summary>
    ''' Code-behind of ~/Interface/Support/UserControls/SupportSettings.ascx (ASP.interface_support_usercontrols_supportsettings_ascx):
    ''' the support settings of the viewed account (SupportConfig) and, for the system account, the
    ''' attachment settings all accounts use; the tool bar's Save stores them.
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

        Private Sub SupportSettings_Init(sender As Object, e As EventArgs) Handles Me.Init
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBar_ButtonClick
            Message = TabToolBar1.Message
        End Sub

        Private Sub SupportSettings_Load(sender As Object, e As EventArgs) Handles Me.Load
            GridSupportCategories.Grid.DataSource = SupportCategory.GetCategories()
            If IsPostBack Then Return
            Dim config As New SupportConfig()
            For Each name As String In [Enum].GetNames(GetType(UserDisplayName))
                DropDownlistDisplayName.Items.Add(New ListItem(name, name))
            Next
            CheckBoxEnableSupport.Checked = config.Enabled
            CheckBoxAssignToFirstViewer.Checked = config.AutoAssign
            CheckBoxDeleteUserTickets.Checked = config.DeleteTicketsWithUser
            DropDownlistDisplayName.SelectedValue = config.DisplayName.ToString()
            NumericTextBoxAutoCloseTickets.Value = config.AutoCloseDays
            CheckBoxEnableAttachments.Checked = config.EnableAttachments
            TextBoxAllowedExtensions.Text = config.AttachmentExtensions
            NumericTextBoxMaxUploadSize.Value = config.MaxUploadSize \ 1024
            ' The attachment settings are the system account's, shared by all accounts.
            TabGlobalSettings.Visible = config.UserId = SolneZa.SDK.Security.SecurityManager.SystemUserId
        End Sub

        Private Sub ToolBar_ButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "save" Then Return
            Dim config As New SupportConfig()
            config.Enabled = CheckBoxEnableSupport.Checked
            config.AutoAssign = CheckBoxAssignToFirstViewer.Checked
            config.DeleteTicketsWithUser = CheckBoxDeleteUserTickets.Checked
            config.DisplayName = CType([Enum].Parse(GetType(UserDisplayName), DropDownlistDisplayName.SelectedValue), UserDisplayName)
            config.AutoCloseDays = CInt(NumericTextBoxAutoCloseTickets.Value.GetValueOrDefault())
            If config.UserId = SolneZa.SDK.Security.SecurityManager.SystemUserId Then
                config.EnableAttachments = CheckBoxEnableAttachments.Checked
                config.AttachmentExtensions = TextBoxAllowedExtensions.Text
                config.MaxUploadSize = CLng(CInt(NumericTextBoxMaxUploadSize.Value.GetValueOrDefault())) * 1024
            End If
            If config.Save() Then Message.ShowMessage(Resources.Objects.SupportConfig.Message_Saved)
        End Sub

    End Class
End Namespace
