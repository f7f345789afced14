Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/ComboBox.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_combobox_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class ComboBox
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents CheckBoxSelected As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TDSelected As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents LabelComboBox As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TDLabel As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents DropDownList1 As SolneZa.SDK.Web.UI.DropDownList

        Public Property CanDisplay As Boolean
        Public Property EnableSelection As Boolean

    End Class
End Namespace
