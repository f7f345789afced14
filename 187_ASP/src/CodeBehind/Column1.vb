Imports SolneZa.SDK.Database
Imports SolneZa.SDK.DynamicForms

''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/Column.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_column_ascx): the controls its compiled class assigns, and the page logic: a column break of a dynamic form.
''' </summary>
Public Class Column1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TRTopRow As System.Web.UI.HtmlControls.HtmlTableRow


        Private _viewer As Web.Base.FormViewer
        Private _item As NodeConfig

        ''' <summary>
        ''' The variable the item stands for.
        ''' </summary>
        Public ReadOnly Property VariableName As String

        Public Property CanDisplay As Boolean
        Public Property EnableSelection As Boolean

        Public Sub SetItem(viewer As Web.Base.FormViewer, item As NodeConfig, name As String)
            _viewer = viewer
            _item = item
            _VariableName = name
        End Sub
End Class
