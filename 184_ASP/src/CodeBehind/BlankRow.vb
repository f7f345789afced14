Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/BlankRow.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_blankrow_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class BlankRow
        Inherits SolneZa.SDK.Web.UI.UserControl


        Public Property CanDisplay As Boolean
        Public Property EnableSelection As Boolean

    End Class
End Namespace
