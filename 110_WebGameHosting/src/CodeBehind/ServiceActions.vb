''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceActions.ascx (ASP.interface_gamehosting_usercontrols_serviceactions_ascx): the controls its compiled class assigns and the handlers it wires.
''' </summary>
Public Class ServiceActions
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RepeaterCustomActions As System.Web.UI.WebControls.Repeater
    Protected WithEvents PlaceHolderCustomActions As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
    Protected WithEvents RadScriptBlock As Telerik.Web.UI.RadScriptBlock
    Protected WithEvents LabelSendEmail As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListEmailTemplates As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LinkButtonSendEmail As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents PlaceHolderSendEmail As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonSuspendService As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelSuspendDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRSuspendService As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRBelowSuspendService As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LinkButtonEnableService As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelEnableDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TREnableService As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRBelowEnableService As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderSuspendEnable As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonAdvancedSettings As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelAdvancedSettings As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelStartup As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServiceStartup As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelPriority As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServicePriority As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelAffinity As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ServiceAffinity As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents TRAffinity As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents ButtonChangeAdvancedSettings As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelAdvancedSettings As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderAdvancedSettings As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonChangeSlots As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelChangeSlotsHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxSlots As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelPackageSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelMaxSlotsReminder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxUpdateWindowsFirewall As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRUpdateWindowsFirewall As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents ButtonRepair As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelRepairOptions As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderRepairPermissions As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents HyperLinkMove As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents LabelMoveHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRMoveService As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRBelowMoveService As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderMoveService As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonDeleteService As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelDeleteHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelScheduleDeletion As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonDeleteNow As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonDeleteTime As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents LabelDeleteTime As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DateTimeDeletionTime As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents ButtonDeleteService As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelDeleteSchedule As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderDeleteService As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonDetachService As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelDetachHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelDetachWarning As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ButtonDetachService As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelDetachService As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderDetachService As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelMinSlotsReminder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonPublic As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonPrivate As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents ButtonChangeSlots As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelChangeSlots As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderChangeSlots As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonChangeOwner As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelChangeOwnerHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelChangeOwner As SolneZa.SDK.Web.UI.Label
    Protected WithEvents UsersServiceOwner As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents ButtonChangeOwner As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelChangeOwner As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderChangeOwner As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonSetBillingInfo As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelSetBillingInfoHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelBillingId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxBillingId As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelBillingStatus As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListBillingStatus As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents ButtonSetBillingInfo As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelSetBillingInfo As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderSetBillindInfo As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents HyperLinkReinstall As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents LabelReinstallHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderReinstall As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonRepairPermissions As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelRepairPermissionsHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxUpdateRunAs As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRUpdateRunAs As System.Web.UI.HtmlControls.HtmlTableRow

    Protected ReadOnly Property LinkButton_CustomTask As String
        Get
            Return GetLocalResourceMessage("LinkButton_CustomTask")
        End Get
    End Property

    Protected Sub CustomActionLoad(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Protected Sub ExecuteCustomAction(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

End Class
