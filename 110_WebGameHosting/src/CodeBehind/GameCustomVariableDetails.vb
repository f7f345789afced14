''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameCustomVariableDetails.ascx (ASP.interface_gamehosting_usercontrols_gamecustomvariabledetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameCustomVariableDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabCustomVariableInfo As Telerik.Web.UI.RadTab
    Protected WithEvents TabParameterOptions As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripVariableDetails As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelVariableName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxVariableName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorVariableName As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelDefaultValue As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDefaultValue As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxIsNumeric As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxPreserveValue As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRPreserveValue As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxMaxMemory As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRMaxMemory As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelViewOrder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxViewOrder As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PlaceHolderCustomVariableFields As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelVarInfo As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewCustomVariableInformation As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxCmdLineParameter As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSyncCmdLineParameter As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxDisableSpace As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxScriptParameter As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSaveScriptValue As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxDockerParameter As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRDockerParameter As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxServerOwnerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxRequired As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelRequiredMessage As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxRequiredMessage As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelItemType As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListItemType As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelParentVariable As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListParentVariable As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelParentVariableValue As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxParentVariableValue As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelItemLabel As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxLabel As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDescription As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PlaceHolderItemConfig As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelCustomCmdLineTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCustomCmdLineTemplate As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxSkipIfNotSelected As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelCmdLineViewOrder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCmdLineViewOrder As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents PlaceHolderDefaultVariableConfig As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelCmdLineOptions As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewParameterOptions As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageCustomVariableDetails As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel


    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ToolBarCommand.OnButtonClick(TabToolBar1, Sub(command) If command = "save" Then SaveVariable() Else If command = "delete" Then DeleteVariable())
        If Not IsPostBack Then ShowVariable()
    End Sub

    ''' <summary>Fills the form from the game's variable that the query string names (GameId, VariableId).</summary>
    Private Sub ShowVariable()
        Dim game As SolneZa.GameHosting.SDK.Objects.Game = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame()
        If DropDownListItemType.Items.Count = 0 Then
            For Each itemType As SolneZa.SDK.Objects.DynamicFormItemType In [Enum].GetValues(GetType(SolneZa.SDK.Objects.DynamicFormItemType))
                DropDownListItemType.Items.Add(New System.Web.UI.WebControls.ListItem(itemType.ToString(), CStr(CInt(itemType))))
            Next
        End If
        If DropDownListParentVariable.Items.Count = 0 AndAlso game IsNot Nothing Then
            DropDownListParentVariable.Items.Add(New System.Web.UI.WebControls.ListItem(String.Empty, "-1"))
            For Each other As SolneZa.SDK.Objects.CustomVariable In game.CustomVariables
                DropDownListParentVariable.Items.Add(New System.Web.UI.WebControls.ListItem(other.Name, CStr(other.VariableId)))
            Next
        End If
        Dim variable As SolneZa.SDK.Objects.CustomVariable = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGameCustomVariable()
        If variable Is Nothing Then Return
        TextBoxVariableName.Text = variable.Name
        TextBoxDefaultValue.Text = variable.DefaultValue
        CheckBoxIsNumeric.Checked = variable.IsNumeric
        CheckBoxPreserveValue.Checked = variable.PreserveValue
        NumericTextBoxViewOrder.Value = variable.ViewOrder
        Dim config As SolneZa.GameHosting.SDK.Objects.GameVariableConfig = SolneZa.GameHosting.SDK.Objects.Extensions.CustomVariable.GetVariableConfig(variable)
        CheckBoxCmdLineParameter.Checked = config.CmdLineParameter
        CheckBoxSyncCmdLineParameter.Checked = config.SyncCmdLineParameter
        CheckBoxDisableSpace.Checked = config.DisableSpace
        CheckBoxScriptParameter.Checked = config.ScriptParameter
        CheckBoxSaveScriptValue.Checked = config.SaveValueFromScript
        CheckBoxDockerParameter.Checked = config.DockerParameter
        CheckBoxAdminAccess.Checked = config.AdminAccess
        CheckBoxSubAdminAccess.Checked = config.SubAdminAccess
        CheckBoxResellerAccess.Checked = config.ResellerAccess
        CheckBoxUserAccess.Checked = config.UserAccess
        CheckBoxServerOwnerAccess.Checked = config.ServerOwnerAccess
        CheckBoxRequired.Checked = config.ValueRequired
        TextBoxRequiredMessage.Text = config.RequiredMessage
        DropDownListItemType.SelectedValue = CStr(CInt(config.ItemType))
        If DropDownListParentVariable.Items.FindByValue(CStr(config.ParentVariableId)) IsNot Nothing Then DropDownListParentVariable.SelectedValue = CStr(config.ParentVariableId)
        TextBoxParentVariableValue.Text = config.ParentVariableValue
        TextBoxLabel.Text = config.Label
        TextBoxDescription.Text = config.Description
        TextBoxCustomCmdLineTemplate.Text = config.CustomCmdLineTemplate
        CheckBoxSkipIfNotSelected.Checked = config.SkipIfNotSelected
        NumericTextBoxCmdLineViewOrder.Value = config.ViewOrder
    End Sub

    ''' <summary>
    ''' Saves the form as the selected variable, or as a new variable of the selected game, and its
    ''' parameter options (command line, script, access) as the variable's configuration.
    ''' </summary>
    Protected Function SaveVariable() As SolneZa.SDK.Objects.CustomVariable
        Dim message As SolneZa.SDK.Web.UI.Message = ToolBarCommand.GetMessage(TabToolBar1)
        Try
            Page.Validate()
            If Not Page.IsValid Then Return Nothing
            Dim variable As SolneZa.SDK.Objects.CustomVariable = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGameCustomVariable()
            If variable Is Nothing Then
                variable = New SolneZa.SDK.Objects.CustomVariable()
                variable.Source = GetType(SolneZa.GameHosting.SDK.Objects.Game).ToString()
                variable.SourceId = CStr(SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().GameId)
                variable.GenerateKey()
            End If
            variable.Name = TextBoxVariableName.Text
            variable.DefaultValue = TextBoxDefaultValue.Text
            variable.IsNumeric = CheckBoxIsNumeric.Checked
            variable.PreserveValue = CheckBoxPreserveValue.Checked
            variable.ViewOrder = NumericTextBoxViewOrder.IntegerValue
            variable.Save()

            Dim config As SolneZa.GameHosting.SDK.Objects.GameVariableConfig = SolneZa.GameHosting.SDK.Objects.Extensions.CustomVariable.GetVariableConfig(variable)
            config.CmdLineParameter = CheckBoxCmdLineParameter.Checked
            config.SyncCmdLineParameter = CheckBoxSyncCmdLineParameter.Checked
            config.DisableSpace = CheckBoxDisableSpace.Checked
            config.ScriptParameter = CheckBoxScriptParameter.Checked
            config.SaveValueFromScript = CheckBoxSaveScriptValue.Checked
            config.DockerParameter = CheckBoxDockerParameter.Checked
            config.AdminAccess = CheckBoxAdminAccess.Checked
            config.SubAdminAccess = CheckBoxSubAdminAccess.Checked
            config.ResellerAccess = CheckBoxResellerAccess.Checked
            config.UserAccess = CheckBoxUserAccess.Checked
            config.ServerOwnerAccess = CheckBoxServerOwnerAccess.Checked
            config.ValueRequired = CheckBoxRequired.Checked
            config.RequiredMessage = TextBoxRequiredMessage.Text
            If DropDownListItemType.SelectedValue <> String.Empty Then config.ItemType = CType(CInt(DropDownListItemType.SelectedValue), SolneZa.SDK.Objects.DynamicFormItemType)
            If CInt(Val(DropDownListParentVariable.SelectedValue)) > 0 Then
                config.ParentVariableSource = variable.Source
                config.ParentVariableSourceId = variable.SourceId
                config.ParentVariableId = CInt(DropDownListParentVariable.SelectedValue)
                config.ParentVariableValue = TextBoxParentVariableValue.Text
            End If
            config.Label = TextBoxLabel.Text
            config.Description = TextBoxDescription.Text
            config.CustomCmdLineTemplate = TextBoxCustomCmdLineTemplate.Text
            config.SkipIfNotSelected = CheckBoxSkipIfNotSelected.Checked
            config.ViewOrder = NumericTextBoxCmdLineViewOrder.IntegerValue
            config.Save()
            ToolBarCommand.ShowSdkMessage(message, Function() SolneZa.SDK.Resources.Objects.CustomVariable.Message_Saved)
            Return variable
        Catch ex As Exception
            If message Is Nothing Then Throw
            message.ShowErrorMessage(ex)
            Return Nothing
        End Try
    End Function

    Protected Sub DeleteVariable()
        Try
            SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGameCustomVariable().Delete()
            Response.Redirect("~/Interface/GameHosting/EditGame.aspx?gameid=" & Request.QueryString("GameId"), False)
        Catch ex As Exception
            ToolBarCommand.GetMessage(TabToolBar1).ShowErrorMessage(ex)
        End Try
    End Sub

End Class
