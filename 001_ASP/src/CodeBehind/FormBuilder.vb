Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder.ascx (markup in
    ''' 029): the items of a dynamic form listed in a tree, each added, edited (type, variable,
    ''' required message, parent condition, label, description and the settings of its type's
    ''' editor) and saved or deleted from the tool bar.
    ''' </summary>
    Public Class FormBuilder
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadCodeBlock1 As Telerik.Web.UI.RadCodeBlock
        Protected WithEvents RadSplitter1 As Telerik.Web.UI.RadSplitter
        Protected WithEvents RadPaneLeft As Telerik.Web.UI.RadPane
        Protected WithEvents RadTreeViewItems As Telerik.Web.UI.RadTreeView
        Protected WithEvents RadSplitBar1 As Telerik.Web.UI.RadSplitBar
        Protected WithEvents RadPaneRight As Telerik.Web.UI.RadPane
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents PanelWrapper As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PanelItemInfo As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelItemType As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListItemType As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents PlaceHolderVariableInfo As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelVariable As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListVariable As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents DropDownListRepeaterVariable As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents CheckBoxRequired As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelRequiredMessage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxRequiredMessage As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents PlaceHolderParentVariableInfo As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelParentVariable As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListParentVariable As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelParentVariableValue As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxParentVariableValue As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents PlaceHolderLabelAndDescription As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelItemLabel As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxLabel As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelDescription As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDescription As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents PlaceHolderItemConfig As SolneZa.SDK.Web.UI.PlaceHolder

        Private Const NewItem As String = "__NewItem"
        Private _itemConfig As IItemConfig

        ''' <summary>
        ''' The source the form belongs to (the type name of the object it configures).
        ''' </summary>
        Public Property DynamicFormSource As String

        ''' <summary>
        ''' The instance of the source and the form's id (the SourceId and FormId query values
        ''' where the host sets none).
        ''' </summary>
        Public Property SourceId As String
            Get
                Return If(CStr(ViewState("SourceId")), Request.QueryString("SourceId"))
            End Get
            Set(value As String)
                ViewState("SourceId") = value
            End Set
        End Property

        Public Property DynamicFormId As Integer
            Get
                Return If(ViewState("DynamicFormId") Is Nothing, CInt(Request.QueryString("FormId")), CInt(ViewState("DynamicFormId")))
            End Get
            Set(value As Integer)
                ViewState("DynamicFormId") = value
            End Set
        End Property

        ''' <summary>
        ''' The variables the items are bound to: the custom variables of VariableSource and
        ''' VariableSourceId and the default variables of DefaultVariableSource (the form's own source
        ''' and id where the host sets none; a game's config file takes its game's and the service's).
        ''' </summary>
        Public Property VariableSource As String
            Get
                Return If(_variableSource, DynamicFormSource)
            End Get
            Set(value As String)
                _variableSource = value
            End Set
        End Property

        Public Property VariableSourceId As String
            Get
                Return If(_variableSourceId, SourceId)
            End Get
            Set(value As String)
                _variableSourceId = value
            End Set
        End Property

        Public Property DefaultVariableSource As String
            Get
                Return If(_defaultVariableSource, DynamicFormSource)
            End Get
            Set(value As String)
                _defaultVariableSource = value
            End Set
        End Property

        Private _variableSource, _variableSourceId, _defaultVariableSource As String

        Private ReadOnly Property ToolBarMessage As SolneZa.SDK.Web.UI.Message
            Get
                Return TabToolBar1.Message
            End Get
        End Property

        Private Function GetItems() As List(Of DynamicFormItem)
            Return DynamicFormItem.GetDynamicFormItems(DynamicFormSource, SourceId, DynamicFormId).Cast(Of DynamicFormItem).OrderBy(Function(i) i.ViewOrder).ToList()
        End Function

        Private ReadOnly Property SelectedItemId As String
            Get
                Return If(RadTreeViewItems.SelectedNode Is Nothing, NewItem, RadTreeViewItems.SelectedNode.Value)
            End Get
        End Property

        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf TabToolBar1_ButtonClick
            AddHandler RadTreeViewItems.NodeClick, AddressOf RadTreeViewItems_NodeClick
            Dim selected As String = If(CStr(ViewState("SelectedItem")), NewItem)
            BuildTree(selected)
            If Not IsPostBack Then
                DropDownListItemType.Items.Clear()
                For Each itemType As String In [Enum].GetNames(GetType(DynamicFormItemType))
                    DropDownListItemType.Items.Add(itemType)
                Next
                Dim variables As New List(Of ListItem) From {New ListItem(String.Empty, String.Empty)}
                For Each variable As DefaultVariable In DefaultVariable.GetDefaultVariables(DefaultVariableSource)
                    variables.Add(New ListItem(variable.Name, String.Join("|", variable.Source, String.Empty, variable.VariableId)))
                Next
                For Each variable As CustomVariable In CustomVariable.GetCustomVariables(VariableSource, VariableSourceId)
                    variables.Add(New ListItem(variable.Name, String.Join("|", variable.Source, variable.SourceId, variable.VariableId)))
                Next
                DropDownListVariable.Items.AddRange(variables.ToArray())
                DropDownListParentVariable.Items.AddRange(variables.Select(Function(i) New ListItem(i.Text, i.Value)).ToArray())
                ShowItem()
            Else
                LoadItemConfig()
            End If
        End Sub

        Private Sub BuildTree(ByVal selected As String)
            RadTreeViewItems.Nodes.Clear()
            RadTreeViewItems.Nodes.Add(New Telerik.Web.UI.RadTreeNode() With {.Text = "New Item", .Value = NewItem, .Selected = selected = NewItem})
            For Each item As DynamicFormItem In GetItems()
                RadTreeViewItems.Nodes.Add(New Telerik.Web.UI.RadTreeNode() With {.Text = String.Format("{0}: {1}", item.ItemType, item.Label), .Value = item.ItemId.ToString(), .Selected = selected = item.ItemId.ToString()})
            Next
        End Sub

        Protected Sub RadTreeViewItems_NodeClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadTreeNodeEventArgs)
            ViewState("SelectedItem") = e.Node.Value
            ShowItem()
        End Sub

        Protected Sub DropDownListItemType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DropDownListItemType.SelectedIndexChanged
            LoadItemConfig()
            If _itemConfig IsNot Nothing Then _itemConfig.SetConfig(String.Empty)
        End Sub

        ''' <summary>
        ''' The settings editor of the chosen item type, where the type has one.
        ''' </summary>
        Private Sub LoadItemConfig()
            PlaceHolderItemConfig.Controls.Clear()
            Dim editor As SolneZa.SDK.Web.UI.UserControl
            Select Case DropDownListItemType.SelectedValue
                Case DynamicFormItemType.TextBox.ToString() : editor = New ASP.interface_base_usercontrols_dynamicforms_formbuilder_textbox_ascx()
                Case DynamicFormItemType.NumericTextBox.ToString() : editor = New ASP.interface_base_usercontrols_dynamicforms_formbuilder_numerictextbox_ascx()
                Case DynamicFormItemType.RepeatSection.ToString() : editor = New ASP.interface_base_usercontrols_dynamicforms_formbuilder_repeatsection_ascx()
                Case DynamicFormItemType.CheckBox.ToString() : editor = New ASP.interface_base_usercontrols_dynamicforms_formbuilder_checkbox_ascx()
                Case DynamicFormItemType.MultiSelectList.ToString() : editor = New ASP.interface_base_usercontrols_dynamicforms_formbuilder_multiselectlist_ascx()
                Case DynamicFormItemType.ComboBox.ToString() : editor = New ASP.interface_base_usercontrols_dynamicforms_formbuilder_common_itemsource_ascx()
                Case Else : editor = Nothing
            End Select
            _itemConfig = TryCast(editor, IItemConfig)
            If editor Is Nothing Then Return
            editor.ID = "ItemConfig"
            PlaceHolderItemConfig.Controls.Add(editor)
            editor.InitializeAsUserControl(Page)
            If _itemConfig IsNot Nothing Then _itemConfig.ParentPanel = PanelItemInfo
        End Sub

        ''' <summary>
        ''' The chosen item's settings, or empty ones for a new item.
        ''' </summary>
        Private Sub ShowItem()
            Dim item As DynamicFormItem = GetItems().FirstOrDefault(Function(i) i.ItemId.ToString() = SelectedItemId)
            TabToolBar1.ButtonDelete.Visible = item IsNot Nothing
            If item Is Nothing Then
                DropDownListItemType.SelectedValue = DynamicFormItemType.TextBox.ToString()
                DropDownListVariable.SelectedValue = String.Empty
                CheckBoxRequired.Checked = False
                TextBoxRequiredMessage.Text = String.Empty
                DropDownListParentVariable.SelectedValue = String.Empty
                TextBoxParentVariableValue.Text = String.Empty
                TextBoxLabel.Text = String.Empty
                TextBoxDescription.Text = String.Empty
                LoadItemConfig()
                If _itemConfig IsNot Nothing Then _itemConfig.SetConfig(String.Empty)
                Return
            End If

            DropDownListItemType.SelectedValue = item.ItemType.ToString()
            DropDownListVariable.SelectedValue = String.Join("|", item.VariableSource, item.VariableSourceId, item.VariableId)
            CheckBoxRequired.Checked = item.ValueRequired
            TextBoxRequiredMessage.Text = item.RequiredMessage
            DropDownListParentVariable.SelectedValue = If(item.ParentVariableId > 0, String.Join("|", item.ParentVariableSource, item.ParentVariableSourceId, item.ParentVariableId), String.Empty)
            TextBoxParentVariableValue.Text = item.ParentVariableValue
            TextBoxLabel.Text = item.Label
            TextBoxDescription.Text = item.Description
            LoadItemConfig()
            If _itemConfig IsNot Nothing Then _itemConfig.SetConfig(item.Configuration)
        End Sub

        ''' <summary>
        ''' Saves the item (a new one after the others) or deletes it, from the tool bar.
        ''' </summary>
        Protected Sub TabToolBar1_ButtonClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadToolBarEventArgs)
            Try
                Dim items As List(Of DynamicFormItem) = GetItems()
                Dim item As DynamicFormItem = items.FirstOrDefault(Function(i) i.ItemId.ToString() = SelectedItemId)
                Select Case e.Item.Value
                    Case "save"
                        If item Is Nothing Then
                            item = New DynamicFormItem() With {.Source = DynamicFormSource, .SourceId = SourceId, .DynamicFormId = DynamicFormId,
                                .ItemId = If(items.Count = 0, 1, items.Max(Function(i) i.ItemId) + 1), .ViewOrder = If(items.Count = 0, 1, items.Max(Function(i) i.ViewOrder) + 1), .RepeatSectionId = -1}
                        End If
                        item.ItemType = CType([Enum].Parse(GetType(DynamicFormItemType), DropDownListItemType.SelectedValue), DynamicFormItemType)
                        Dim variable As String() = DropDownListVariable.SelectedValue.Split("|"c)
                        item.VariableSource = If(variable.Length = 3, variable(0), String.Empty)
                        item.VariableSourceId = If(variable.Length = 3, variable(1), String.Empty)
                        item.VariableId = If(variable.Length = 3, CInt(variable(2)), 0)
                        item.ValueRequired = CheckBoxRequired.Checked
                        item.RequiredMessage = TextBoxRequiredMessage.Text
                        Dim parent As String() = DropDownListParentVariable.SelectedValue.Split("|"c)
                        item.ParentVariableSource = If(parent.Length = 3, parent(0), String.Empty)
                        item.ParentVariableSourceId = If(parent.Length = 3, parent(1), String.Empty)
                        item.ParentVariableId = If(parent.Length = 3, CInt(parent(2)), 0)
                        item.ParentVariableValue = TextBoxParentVariableValue.Text
                        item.Label = TextBoxLabel.Text
                        item.Description = TextBoxDescription.Text
                        item.Configuration = If(_itemConfig Is Nothing, String.Empty, _itemConfig.GetConfig())
                        item.Save()
                        ViewState("SelectedItem") = item.ItemId.ToString()
                        ToolBarMessage.ShowMessage(GetLocalResourceMessage("Message_Saved"))
                    Case "delete"
                        If item IsNot Nothing Then item.Delete()
                        ViewState("SelectedItem") = NewItem
                        ToolBarMessage.ShowMessage(GetLocalResourceMessage("Message_Deleted"))
                End Select
                BuildTree(CStr(ViewState("SelectedItem")))
                ShowItem()
            Catch ex As Exception
                ToolBarMessage.ShowErrorMessage(ex)
            End Try
        End Sub

    End Class
End Namespace
