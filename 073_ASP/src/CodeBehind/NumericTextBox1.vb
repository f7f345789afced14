Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/NumericTextBox.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_numerictextbox_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class NumericTextBox1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents CheckBoxSelected As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TDSelected As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents LabelNumericTextBox As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TDLabel As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents NumericTextBoxItem As SolneZa.SDK.Web.UI.NumericTextBox

        Public Property CanDisplay As Boolean
        Public Property EnableSelection As Boolean

    End Class
End Namespace
