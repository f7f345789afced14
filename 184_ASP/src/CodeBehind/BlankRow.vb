Imports SolneZa.SDK.Database
Imports SolneZa.SDK.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/BlankRow.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_blankrow_ascx): the controls its compiled class assigns, and the page logic: an empty row of a dynamic form.
    ''' </summary>
    Public Class BlankRow
        Inherits SolneZa.SDK.Web.UI.UserControl


        Public Property CanDisplay As Boolean
        Public Property EnableSelection As Boolean


        Private _viewer As FormViewer
        Private _item As NodeConfig

        ''' <summary>
        ''' The variable the item stands for.
        ''' </summary>
        Public ReadOnly Property VariableName As String

        Public Sub SetItem(viewer As FormViewer, item As NodeConfig, name As String)
            _viewer = viewer
            _item = item
            _VariableName = name
        End Sub
    End Class
End Namespace
