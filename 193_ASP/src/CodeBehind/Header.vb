Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/Header.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_header_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class Header
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelHeader As SolneZa.SDK.Web.UI.Label

        Public Property CanDisplay As Boolean
        Public Property EnableSelection As Boolean

    End Class
End Namespace
