''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/RuleBuilderEditRule.ascx (ASP.interface_gamehosting_usercontrols_rulebuildereditrule_ascx): the controls its compiled class assigns.
''' </summary>
Public Class RuleBuilderEditRule
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelRuleName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxRuleName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorRuleName As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelOperator As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListOperator As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelRuleValue As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxRuleValue As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorRuleValue As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents CheckBoxSkipIfNull As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelActions As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderActions As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelScript As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxScript As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents LabelRuleDetectionUserTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListRuleDetectionUserTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelRuleDetectionAdminTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListRuleDetectionAdminTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button

End Class
