''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameConfigFileDetails.ascx (ASP.interface_gamehosting_usercontrols_gameconfigfiledetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameConfigFileDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabConfigFileInfo As Telerik.Web.UI.RadTab
    Protected WithEvents TabConfigFileTemplate As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripConfigFileDetails As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelRelativePath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxRelativePath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorRelativePath As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDescription As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelViewOrder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxViewOrder As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents CheckBoxEnableConfigurationEditor As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxReadValues As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxHideFilePath As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxHideVariablesMessage As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelFileEncoding As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListEncoding As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents CheckBoxUpdateAutomatically As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelInfoContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewConfigurationFileInformation As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelTemplateVariables As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Variables1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents HyperLinkInsertTemplate As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents CodeEditor1 As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PageViewTemplate As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageConfigurationFileDetails As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock


    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ToolBarCommand.OnButtonClick(TabToolBar1, Sub(command) If command = "save" Then SaveConfigFile() Else If command = "delete" Then DeleteConfigFile())
        If Not IsPostBack Then ShowConfigFile()
    End Sub

    ''' <summary>Fills the form from the config file that the query string names (gameID, fileID).</summary>
    Private Sub ShowConfigFile()
        If DropDownListEncoding.Items.Count = 0 Then
            DropDownListEncoding.Items.Add(New System.Web.UI.WebControls.ListItem(String.Empty, "0"))
            For Each info As System.Text.EncodingInfo In System.Text.Encoding.GetEncodings()
                DropDownListEncoding.Items.Add(New System.Web.UI.WebControls.ListItem(info.DisplayName, CStr(info.CodePage)))
            Next
        End If
        Dim file As SolneZa.GameHosting.SDK.Objects.GameConfigFile = SolneZa.GameHosting.SDK.Objects.GameConfigFile.GetSelectedGameConfigFile()
        If file Is Nothing Then Return
        ' The path is shown for the game's operating system, as Game.ConfigFiles gives it.
        file.OperatingSystem = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().OperatingSystem
        TextBoxRelativePath.Text = file.RelativePath
        TextBoxDescription.Text = file.Description
        NumericTextBoxViewOrder.Value = file.ViewOrder
        CheckBoxEnableConfigurationEditor.Checked = file.EnableConfigEditor
        CheckBoxReadValues.Checked = file.ReadValues
        CheckBoxHideFilePath.Checked = file.HidePath
        CheckBoxHideVariablesMessage.Checked = file.HideReadFailureMessage
        CheckBoxUpdateAutomatically.Checked = file.UpdateAutomatically
        If DropDownListEncoding.Items.FindByValue(CStr(file.Encoding)) IsNot Nothing Then DropDownListEncoding.SelectedValue = CStr(file.Encoding)
        CodeEditor1.Text = file.Template
    End Sub

    ''' <summary>
    ''' Saves the form as the selected config file, or as a new file of the selected game (of the mod
    ''' that the query string's modID names) with the dynamic form its variables are edited in.
    ''' </summary>
    Protected Function SaveConfigFile() As SolneZa.GameHosting.SDK.Objects.GameConfigFile
        Dim message As SolneZa.SDK.Web.UI.Message = ToolBarCommand.GetMessage(TabToolBar1)
        Try
            Page.Validate()
            If Not Page.IsValid Then Return Nothing
            Dim game As SolneZa.GameHosting.SDK.Objects.Game = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame()
            Dim file As SolneZa.GameHosting.SDK.Objects.GameConfigFile = SolneZa.GameHosting.SDK.Objects.GameConfigFile.GetSelectedGameConfigFile()
            Dim isNew As Boolean = file Is Nothing
            If isNew Then
                file = New SolneZa.GameHosting.SDK.Objects.GameConfigFile()
                file.GameId = game.GameId
                file.ModId = CInt(Val(Request.QueryString("modID")))
                file.GenerateKey()
            End If
            file.OperatingSystem = game.OperatingSystem
            file.RelativePath = TextBoxRelativePath.Text
            file.Description = TextBoxDescription.Text
            file.ViewOrder = NumericTextBoxViewOrder.IntegerValue
            file.EnableConfigEditor = CheckBoxEnableConfigurationEditor.Checked
            file.ReadValues = CheckBoxReadValues.Checked
            file.HidePath = CheckBoxHideFilePath.Checked
            file.HideReadFailureMessage = CheckBoxHideVariablesMessage.Checked
            file.UpdateAutomatically = CheckBoxUpdateAutomatically.Checked
            file.Encoding = CInt(Val(DropDownListEncoding.SelectedValue))
            file.Template = CodeEditor1.Text
            file.Save()
            If isNew Then
                Dim form As New SolneZa.SDK.Objects.DynamicForm()
                form.Source = file.GetType().ToString()
                form.SourceId = String.Format("{0}_{1}", file.GameId, file.FileId)
                form.DynamicFormId = file.FileId
                form.Save()
            End If
            ToolBarCommand.ShowSdkMessage(message, Function() SolneZa.GameHosting.SDK.Resources.Objects.GameConfigFile.Message_Saved)
            Return file
        Catch ex As Exception
            If message Is Nothing Then Throw
            message.ShowErrorMessage(ex)
            Return Nothing
        End Try
    End Function

    Protected Sub DeleteConfigFile()
        Try
            SolneZa.GameHosting.SDK.Objects.GameConfigFile.GetSelectedGameConfigFile().Delete()
            Response.Redirect("~/Interface/GameHosting/EditGame.aspx?gameid=" & Request.QueryString("gameID"), False)
        Catch ex As Exception
            ToolBarCommand.GetMessage(TabToolBar1).ShowErrorMessage(ex)
        End Try
    End Sub

End Class
