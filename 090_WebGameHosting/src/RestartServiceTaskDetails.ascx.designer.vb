Partial Public Class RestartServiceTaskDetails

    '''<summary>
    '''RadTabStripTaskSettings control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadTabStripTaskSettings As Global.Telerik.Web.UI.RadTabStrip

    '''<summary>
    '''TabGeneralSettings control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TabGeneralSettings As Global.Telerik.Web.UI.RadTab

    '''<summary>
    '''TabAdvanced control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TabAdvanced As Global.Telerik.Web.UI.RadTab

    '''<summary>
    '''TabToolBar1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TabToolBar1 As Global.Web.Base.TabToolBar

    '''<summary>
    '''RadMultiPageTaskSettings control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadMultiPageTaskSettings As Global.Telerik.Web.UI.RadMultiPage

    '''<summary>
    '''PageViewTaskSettings control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PageViewTaskSettings As Global.Telerik.Web.UI.RadPageView

    '''<summary>
    '''LabelName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelName As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''TextBoxName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxName As Global.SolneZa.SDK.Web.UI.TextBox

    '''<summary>
    '''RequiredFieldValidatorName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RequiredFieldValidatorName As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator

    '''<summary>
    '''CheckBoxEnabled control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxEnabled As Global.SolneZa.SDK.Web.UI.CheckBox

    '''<summary>
    '''Trigger1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Trigger1 As Global.Web.TaskScheduler.Trigger

    '''<summary>
    '''RecordInformation1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RecordInformation1 As Global.Web.Base.RecordInformation

    '''<summary>
    '''PageViewAdvanced control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PageViewAdvanced As Global.Telerik.Web.UI.RadPageView

    '''<summary>
    '''LabelAction control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelAction As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''DropDownListAction control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DropDownListAction As Global.SolneZa.SDK.Web.UI.DropDownList

    '''<summary>
    '''LabelCommandLine control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelCommandLine As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''DropDownListCommandLines control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DropDownListCommandLines As Global.SolneZa.SDK.Web.UI.DropDownList

    '''<summary>
    '''TRPlayersConnected control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TRPlayersConnected As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''LabelPlayersConnected control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelPlayersConnected As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''RadioButtonForceRestart control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadioButtonForceRestart As Global.SolneZa.SDK.Web.UI.RadioButton

    '''<summary>
    '''RadioButtonWaitEmpty control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadioButtonWaitEmpty As Global.SolneZa.SDK.Web.UI.RadioButton

    '''<summary>
    '''RadioButtonSkipRestart control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadioButtonSkipRestart As Global.SolneZa.SDK.Web.UI.RadioButton

    '''<summary>
    '''PanelContainer control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelContainer As Global.SolneZa.SDK.Web.UI.Panel
End Class
