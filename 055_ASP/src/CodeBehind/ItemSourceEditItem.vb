Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/Common/ItemSourceEditItem.ascx (ASP.interface_base_usercontrols_dynamicforms_formbuilder_common_itemsourceedititem_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class ItemSourceEditItem
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelValue As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxValue As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelDisplayText As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDisplayText As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents CheckBoxExclusive As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxSelected As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
        Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
        Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button

    End Class
End Namespace
