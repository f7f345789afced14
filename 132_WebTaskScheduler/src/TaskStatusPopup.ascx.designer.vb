Partial Public Class TaskStatusPopup1

    '''<summary>
    '''Timer1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Timer1 As Global.System.Web.UI.Timer
    '''<summary>
    '''LabelTask control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelTask As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''LabelTaskName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelTaskName As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''HyperLinkOpenPopUp control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents HyperLinkOpenPopUp As Global.SolneZa.SDK.Web.UI.HyperLink

    '''<summary>
    '''HyperLinkMoreInfo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents HyperLinkMoreInfo As Global.SolneZa.SDK.Web.UI.HyperLink

    '''<summary>
    '''LabelStep control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelStep As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''LabelStepName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelStepName As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''LabelStepCount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelStepCount As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''LabelStepAction control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelStepAction As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''LabelStepProgressPercent control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelStepProgressPercent As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''PanelStepProgress control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelStepProgress As Global.SolneZa.SDK.Web.UI.Panel

    '''<summary>
    '''ProgressBarStep control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ProgressBarStep As Global.Web.Base.ProgressBar

    '''<summary>
    '''Message1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Message1 As Global.SolneZa.SDK.Web.UI.Message

    '''<summary>
    '''ButtonStart control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ButtonStart As Global.SolneZa.SDK.Web.UI.Button

    '''<summary>
    '''ButtonCancel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ButtonCancel As Global.SolneZa.SDK.Web.UI.Button

    '''<summary>
    '''PanelButtons control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelButtons As Global.SolneZa.SDK.Web.UI.Panel

    '''<summary>
    '''HiddenFieldXmlHttpStatus control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents HiddenFieldXmlHttpStatus As Global.SolneZa.SDK.Web.UI.HiddenField

    '''<summary>
    '''HiddenFieldInitialStatus control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents HiddenFieldInitialStatus As Global.SolneZa.SDK.Web.UI.HiddenField

    '''<summary>
    '''XmlHttpPanel1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents XmlHttpPanel1 As Global.SolneZa.SDK.Web.UI.XmlHttpPanel

    '''<summary>
    '''RadScriptBlock1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadScriptBlock1 As Global.Telerik.Web.UI.RadScriptBlock
End Class
