''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameScriptDetails.ascx (ASP.interface_gamehosting_usercontrols_gamescriptdetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameScriptDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabGameScript As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripConfigFileDetails As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelOperatngStem As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownOperatingSystem As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDescription As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorDescription As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelScriptEngine As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListScriptEngines As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelExecutionOrder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxExecutionOrder As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelEvent As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServiceEvent As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents CheckBoxIgnoreExecutionErrors As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckboxAllowScheduling As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckboxSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelIntervalLimit As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxScheduledTasksIntervalLimit As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents CheckboxResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckboxPromptVariables As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckboxUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckboxStopService As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckboxServerOwnerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelImageUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxImageUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RegularExpressionValidatorIconUrl As SolneZa.SDK.Web.UI.RegularExpressionValidator
    Protected WithEvents LabelOutputFilters As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxOutputFilters As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PlaceHolderCustomIcon As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PlaceHolderCustomEvent As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents CheckBoxExecuteAsServiceUser As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelCustomPrompt As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCustomPrompt As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxMVCPopupWindow As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents PlaceHolderMVCPopupWindow As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelHeader As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents CodeEditor1 As SolneZa.SDK.Web.UI.CodeEditor
    Protected WithEvents PageViewGameScript As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageGameScriptDetails As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock


    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        FillLists()
        ToolBarCommand.OnButtonClick(TabToolBar1, Sub(command) If command = "save" Then SaveScript() Else If command = "delete" Then DeleteScript())
        If Not IsPostBack Then ShowScript()
    End Sub

    Private Sub FillLists()
        If DropDownOperatingSystem.Items.Count = 0 Then
            For Each os As SolneZa.SDK.Objects.OperatingSystem In [Enum].GetValues(GetType(SolneZa.SDK.Objects.OperatingSystem))
                DropDownOperatingSystem.Items.Add(New System.Web.UI.WebControls.ListItem(os.ToString(), CStr(CInt(os))))
            Next
        End If
        If DropDownListServiceEvent.Items.Count = 0 Then
            For Each serviceEvent As SolneZa.GameHosting.SDK.Objects.ServiceEvent In [Enum].GetValues(GetType(SolneZa.GameHosting.SDK.Objects.ServiceEvent))
                DropDownListServiceEvent.Items.Add(New System.Web.UI.WebControls.ListItem(serviceEvent.ToString(), CStr(CInt(serviceEvent))))
            Next
        End If
        If DropDownListScriptEngines.Items.Count = 0 Then
            For Each engine As SolneZa.SDK.Objects.ScriptEngine In SolneZa.SDK.Objects.ScriptEngine.GetScriptEngines()
                DropDownListScriptEngines.Items.Add(New System.Web.UI.WebControls.ListItem(engine.Name, CStr(engine.ScriptEngineId)))
            Next
        End If
    End Sub

    Private Shared Sub SelectValue(ByVal list As System.Web.UI.WebControls.ListControl, ByVal value As Integer)
        If list.Items.FindByValue(CStr(value)) IsNot Nothing Then list.SelectedValue = CStr(value)
    End Sub

    ''' <summary>Fills the form from the script that the query string names (gameId, scriptId).</summary>
    Private Sub ShowScript()
        Dim script As SolneZa.GameHosting.SDK.Objects.GameScript = SolneZa.GameHosting.SDK.Objects.GameScript.GetSelectedGameScript()
        If script Is Nothing Then Return
        SelectValue(DropDownOperatingSystem, script.OperatingSystem)
        TextBoxDescription.Text = script.Description
        TextBoxName.Text = script.Name
        SelectValue(DropDownListScriptEngines, script.ScriptEngineId)
        NumericTextBoxExecutionOrder.Value = script.ExecutionOrder
        SelectValue(DropDownListServiceEvent, script.ServiceEvent)
        CheckBoxIgnoreExecutionErrors.Checked = script.IgnoreErrors
        CheckboxAllowScheduling.Checked = script.AllowScheduling
        NumericTextBoxScheduledTasksIntervalLimit.Value = script.ScheduledTasksIntervalLimit
        CheckboxSubAdminAccess.Checked = script.SubAdminAccess
        CheckboxResellerAccess.Checked = script.ResellerAccess
        CheckboxUserAccess.Checked = script.UserAccess
        CheckboxServerOwnerAccess.Checked = script.ServerOwnerAccess
        CheckboxPromptVariables.Checked = script.PromptVariables
        CheckboxStopService.Checked = script.StopService
        CheckBoxExecuteAsServiceUser.Checked = script.ExecuteAsServiceUser
        CheckBoxMVCPopupWindow.Checked = script.ExecuteInPopup
        TextBoxImageUrl.Text = script.ImageUrl
        TextBoxOutputFilters.Text = String.Join(",", script.OutputFilters)
        TextBoxCustomPrompt.Text = script.CustomPrompt
        CodeEditor1.ScriptEngineId = script.ScriptEngineId
        CodeEditor1.Text = script.ScriptContents
    End Sub

    ''' <summary>Saves the form as the selected script, or as a new script of the selected game (of the mod or update the query string names).</summary>
    Protected Function SaveScript() As SolneZa.GameHosting.SDK.Objects.GameScript
        Dim message As SolneZa.SDK.Web.UI.Message = ToolBarCommand.GetMessage(TabToolBar1)
        Try
            Page.Validate()
            If Not Page.IsValid Then Return Nothing
            Dim script As SolneZa.GameHosting.SDK.Objects.GameScript = SolneZa.GameHosting.SDK.Objects.GameScript.GetSelectedGameScript()
            If script Is Nothing Then
                script = New SolneZa.GameHosting.SDK.Objects.GameScript()
                script.GameId = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().GameId
                script.ModId = CInt(Val(Request.QueryString("modId")))
                script.UpdateId = CInt(Val(Request.QueryString("updateId")))
                script.GenerateKey()
            End If
            script.OperatingSystem = CType(CInt(DropDownOperatingSystem.SelectedValue), SolneZa.SDK.Objects.OperatingSystem)
            script.Description = TextBoxDescription.Text
            script.Name = TextBoxName.Text
            script.ScriptEngineId = CInt(Val(DropDownListScriptEngines.SelectedValue))
            script.ExecutionOrder = NumericTextBoxExecutionOrder.IntegerValue
            script.ServiceEvent = CType(CInt(DropDownListServiceEvent.SelectedValue), SolneZa.GameHosting.SDK.Objects.ServiceEvent)
            script.IgnoreErrors = CheckBoxIgnoreExecutionErrors.Checked
            script.AllowScheduling = CheckboxAllowScheduling.Checked
            script.ScheduledTasksIntervalLimit = NumericTextBoxScheduledTasksIntervalLimit.IntegerValue
            script.SubAdminAccess = CheckboxSubAdminAccess.Checked
            script.ResellerAccess = CheckboxResellerAccess.Checked
            script.UserAccess = CheckboxUserAccess.Checked
            script.ServerOwnerAccess = CheckboxServerOwnerAccess.Checked
            script.PromptVariables = CheckboxPromptVariables.Checked
            script.StopService = CheckboxStopService.Checked
            script.ExecuteAsServiceUser = CheckBoxExecuteAsServiceUser.Checked
            script.ExecuteInPopup = CheckBoxMVCPopupWindow.Checked
            script.ImageUrl = TextBoxImageUrl.Text
            script.OutputFilters = TextBoxOutputFilters.Text.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
            script.CustomPrompt = TextBoxCustomPrompt.Text
            script.ScriptContents = CodeEditor1.Text
            script.Save()
            ToolBarCommand.ShowSdkMessage(message, Function() SolneZa.GameHosting.SDK.Resources.Objects.GameScript.Message_Saved)
            Return script
        Catch ex As Exception
            If message Is Nothing Then Throw
            message.ShowErrorMessage(ex)
            Return Nothing
        End Try
    End Function

    Protected Sub DeleteScript()
        Try
            SolneZa.GameHosting.SDK.Objects.GameScript.GetSelectedGameScript().Delete()
            Response.Redirect("~/Interface/GameHosting/EditGame.aspx?gameid=" & Request.QueryString("gameId"), False)
        Catch ex As Exception
            ToolBarCommand.GetMessage(TabToolBar1).ShowErrorMessage(ex)
        End Try
    End Sub

End Class
