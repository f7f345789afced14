Imports SolneZa.SDK.Database
Imports SolneZa.SDK.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/MultiSelectList.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_multiselectlist_ascx): the controls its compiled class assigns, and the page logic: one multiple-choice list of a dynamic form, joined into one value.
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
            LabelMultiSelectList.Text = item.Label
            RadListBox1.ToolTip = item.Description
            RadListBox1.SelectionMode = ListSelectionMode.Multiple
            CheckBoxSelected.Checked = viewer.IsSelected(name)

            Dim config As New XmlField(item.Config)
            RadListBox1.CheckBoxes = CBool(config.GetValue("EnableCheckBoxes", False))
            Dim selected As String() = viewer.GetValue(name).Split(New String() {JoinCharacters}, StringSplitOptions.RemoveEmptyEntries)
            RadListBox1.Items.Clear()
            For Each source As SolneZa.SDK.Web.DynamicForms.CustomDataSourceItem In ItemSource.GetCustomItems(item.Config)
                Dim listItem As New ListItem(source.DisplayText, source.Value)
                listItem.Selected = selected.Contains(source.Value)
                RadListBox1.Items.Add(listItem)
            Next
        End Sub

        Private ReadOnly Property JoinCharacters As String
            Get
                Return CStr(New XmlField(_item.Config).GetValue("JoinCharacters", ","))
            End Get
        End Property

        Protected Sub RadListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadListBox1.SelectedIndexChanged
            _viewer.SetValue(_item, VariableName, String.Join(JoinCharacters, RadListBox1.Items.Cast(Of ListItem).Where(Function(i) i.Selected).Select(Function(i) i.Value)))
        End Sub
    End Class
End Namespace
