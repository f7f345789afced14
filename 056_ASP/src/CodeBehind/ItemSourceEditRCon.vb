Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/Common/ItemSourceEditRCon.ascx (ASP.interface_base_usercontrols_dynamicforms_formbuilder_common_itemsourceeditrcon_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class ItemSourceEditRCon
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelValue As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxValue As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
        Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
        Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button

    End Class
End Namespace
