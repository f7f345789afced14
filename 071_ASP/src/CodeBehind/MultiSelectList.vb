Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/MultiSelectList.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_multiselectlist_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class MultiSelectList
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents CheckBoxSelected As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TDSelected As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents LabelMultiSelectList As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TDLabel As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents RadListBox1 As Telerik.Web.UI.RadListBox

        Public Property CanDisplay As Boolean
        Public Property EnableSelection As Boolean

    End Class
End Namespace
