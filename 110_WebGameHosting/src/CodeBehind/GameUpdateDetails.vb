''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameUpdateDetails.ascx (ASP.interface_gamehosting_usercontrols_gameupdatedetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameUpdateDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabUpdateInfo As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripUpdateDetails As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelUpdateName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxUpdateName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorUpdateName As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelImageUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxImageUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRImageUrl As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelUpdateGroup As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxUpdateGroup As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelComments As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxComments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelWinFile As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxWinFile As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelLinFile As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxLinFile As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelExtractPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxExtractPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxInstalledByDefault As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxReinstallable As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelViewOrder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxViewOrder As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelInfoContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewUpdateInformation As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageUpdateDetails As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel


    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ToolBarCommand.OnButtonClick(TabToolBar1, Sub(command) If command = "save" Then SaveUpdate() Else If command = "delete" Then DeleteUpdate())
        If Not IsPostBack Then ShowUpdate()
    End Sub

    ''' <summary>Fills the form from the update that the query string names (GameId, UpdateId).</summary>
    Private Sub ShowUpdate()
        Dim update As SolneZa.GameHosting.SDK.Objects.GameUpdate = SolneZa.GameHosting.SDK.Objects.GameUpdate.GetSelectedUpdate()
        If update Is Nothing Then Return
        TextBoxUpdateName.Text = update.Name
        TextBoxImageUrl.Text = update.ImageUrl
        TextBoxUpdateGroup.Text = update.GroupName
        TextBoxComments.Text = update.Comments
        TextBoxWinFile.Text = update.WindowsFileName
        TextBoxLinFile.Text = update.LinuxFileName
        TextBoxExtractPath.Text = update.ExtractPath
        CheckBoxInstalledByDefault.Checked = update.DefaultInstall
        CheckBoxReinstallable.Checked = update.Reinstallable
        CheckBoxUserAccess.Checked = update.UserAccess
        CheckBoxResellerAccess.Checked = update.ResellerAccess
        CheckBoxSubAdminAccess.Checked = update.SubAdminAccess
        NumericTextBoxViewOrder.Value = update.ViewOrder
    End Sub

    ''' <summary>Saves the form as the selected update, or as a new update of the selected game.</summary>
    Protected Function SaveUpdate() As SolneZa.GameHosting.SDK.Objects.GameUpdate
        Dim message As SolneZa.SDK.Web.UI.Message = ToolBarCommand.GetMessage(TabToolBar1)
        Try
            Page.Validate()
            If Not Page.IsValid Then Return Nothing
            Dim update As SolneZa.GameHosting.SDK.Objects.GameUpdate = SolneZa.GameHosting.SDK.Objects.GameUpdate.GetSelectedUpdate()
            If update Is Nothing Then
                update = New SolneZa.GameHosting.SDK.Objects.GameUpdate()
                update.GameId = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().GameId
                update.GenerateKey()
            End If
            update.Name = TextBoxUpdateName.Text
            update.ImageUrl = TextBoxImageUrl.Text
            update.GroupName = TextBoxUpdateGroup.Text
            update.Comments = TextBoxComments.Text
            update.WindowsFileName = TextBoxWinFile.Text
            update.LinuxFileName = TextBoxLinFile.Text
            update.ExtractPath = TextBoxExtractPath.Text
            update.DefaultInstall = CheckBoxInstalledByDefault.Checked
            update.Reinstallable = CheckBoxReinstallable.Checked
            update.UserAccess = CheckBoxUserAccess.Checked
            update.ResellerAccess = CheckBoxResellerAccess.Checked
            update.SubAdminAccess = CheckBoxSubAdminAccess.Checked
            update.ViewOrder = NumericTextBoxViewOrder.IntegerValue
            update.Save()
            ToolBarCommand.ShowSdkMessage(message, Function() SolneZa.GameHosting.SDK.Resources.Objects.GameUpdate.Message_Saved)
            Return update
        Catch ex As Exception
            If message Is Nothing Then Throw
            message.ShowErrorMessage(ex)
            Return Nothing
        End Try
    End Function

    Protected Sub DeleteUpdate()
        Try
            SolneZa.GameHosting.SDK.Objects.GameUpdate.GetSelectedUpdate().Delete()
            Response.Redirect("~/Interface/GameHosting/EditGame.aspx?gameid=" & Request.QueryString("GameId"), False)
        Catch ex As Exception
            ToolBarCommand.GetMessage(TabToolBar1).ShowErrorMessage(ex)
        End Try
    End Sub

End Class
