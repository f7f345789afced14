Imports SolneZa.SDK.Database
Imports SolneZa.SDK.DynamicForms
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_ascx):
    ''' shows a dynamic form's items, each bound to the variable it names, and keeps the values the
    ''' user posts in the values field the page handed in (a required item left empty is refused).
    ''' </summary>
    Public Class FormViewer
        Inherits SolneZa.SDK.Web.UI.UserControl
        Implements FormViewerInterface

        Protected WithEvents LabelSelect As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TDSelection As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents TRTopRow As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents PlaceHolderFormContents As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents TDBottom As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents TRBottomRow As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Private _values As XmlField
        Private _items As NodeConfig()
        Private _defaultVariables As ObjectList
        Private _customVariables As ObjectList
        Private _selectedVariables As New List(Of String)

        Public Property EnableSelection As Boolean Implements FormViewerInterface.EnableSelection

        Public Overrides Property ParentUserControl As SolneZa.SDK.Web.UI.UserControl Implements FormViewerInterface.ParentUserControl
            Get
                Return MyBase.ParentUserControl
            End Get
            Set(value As SolneZa.SDK.Web.UI.UserControl)
                MyBase.ParentUserControl = value
            End Set
        End Property

        Public Overrides Property Message As SolneZa.SDK.Web.UI.Message Implements FormViewerInterface.Message
            Get
                Return MyBase.Message
            End Get
            Set(value As SolneZa.SDK.Web.UI.Message)
                MyBase.Message = value
            End Set
        End Property

        ''' <summary>
        ''' The text the form was parsed from, with each matched variable's line turned back into its
        ''' $Name$ marker (set by the overloads that take a template).
        ''' </summary>
        Public ReadOnly Property CurrentTemplate As String

        ''' <summary>
        ''' The text handed in as the current template (the repeat sections read their entries from it).
        ''' </summary>
        Friend ReadOnly Property SourceText As String

        Friend ReadOnly Property ItemCommentTypes As CommentTypes

        ''' <summary>
        ''' The repeat section entry this form belongs to, told when a value changes.
        ''' </summary>
        Friend Property ParentSection As RepeatSection

        Public Sub SetFormDataSource(defaultVariables As ObjectList, customVariables As ObjectList, values As XmlField, source As Object) Implements FormViewerInterface.SetFormDataSource
            SetFormDataSource(defaultVariables, customVariables, values, source, Nothing, Nothing, SolneZa.SDK.DynamicForms.CommentTypes.None, Nothing)
        End Sub

        Public Sub SetFormDataSource(defaultVariables As ObjectList, customVariables As ObjectList, values As XmlField, source As Object, template As String, currentTemplate As String, commentTypes As CommentTypes) Implements FormViewerInterface.SetFormDataSource
            SetFormDataSource(defaultVariables, customVariables, values, source, template, currentTemplate, commentTypes, Nothing)
        End Sub

        Public Sub SetFormDataSource(defaultVariables As ObjectList, customVariables As ObjectList, values As XmlField, source As Object, template As String, currentTemplate As String, commentTypes As CommentTypes, selectedVariables() As String) Implements FormViewerInterface.SetFormDataSource
            _values = values
            _defaultVariables = defaultVariables
            _customVariables = customVariables
            _ItemCommentTypes = commentTypes
            _SourceText = currentTemplate
            _selectedVariables = If(selectedVariables Is Nothing, New List(Of String), New List(Of String)(selectedVariables))

            If TypeOf source Is ObjectList Then
                _items = CType(source, ObjectList).Cast(Of DynamicFormItem).OrderBy(Function(i) i.ViewOrder).Select(Function(i) NodeConfig.GetNodeConfigFromDynamicFormItem(i)).ToArray()
            ElseIf source Is Nothing Then
                _items = New NodeConfig() {}
            Else
                _items = CType(source, NodeConfig())
            End If

            ' With a template, the values are read from the current text first.
            If template IsNot Nothing Then
                Dim parser As New FormParser(_items, defaultVariables, customVariables, values, template, If(currentTemplate, String.Empty), commentTypes)
                _CurrentTemplate = parser.CurrentTemplateWithVariables
            End If

            BuildItems()
        End Sub

        ''' <summary>
        ''' One item control a form item; the items of a repeat section are shown by the section.
        ''' </summary>
        Private Sub BuildItems()
            PlaceHolderFormContents.Controls.Clear()
            TRTopRow.Visible = EnableSelection

            For Each item As NodeConfig In _items
                If item.RepeatSectionId > 0 Then Continue For

                Dim ctrl As SolneZa.SDK.Web.UI.UserControl = CreateItemControl(item.ItemType)
                ctrl.ID = "Item" & item.ItemId
                PlaceHolderFormContents.Controls.Add(ctrl)
                ctrl.InitializeAsUserControl(Page)
                CObj(ctrl).EnableSelection = EnableSelection
                CObj(ctrl).CanDisplay = CanDisplay(item)
                CObj(ctrl).SetItem(Me, item, GetVariableName(item))
            Next
        End Sub

        Private Shared Function CreateItemControl(itemType As DynamicFormItemType) As SolneZa.SDK.Web.UI.UserControl
            Select Case itemType
                Case DynamicFormItemType.Header : Return New ASP.interface_base_usercontrols_dynamicforms_formviewer_header_ascx()
                Case DynamicFormItemType.BlankRow : Return New ASP.interface_base_usercontrols_dynamicforms_formviewer_blankrow_ascx()
                Case DynamicFormItemType.TextBox : Return New ASP.interface_base_usercontrols_dynamicforms_formviewer_textbox_ascx()
                Case DynamicFormItemType.NumericTextBox : Return New ASP.interface_base_usercontrols_dynamicforms_formviewer_numerictextbox_ascx()
                Case DynamicFormItemType.CheckBox : Return New ASP.interface_base_usercontrols_dynamicforms_formviewer_checkbox_ascx()
                Case DynamicFormItemType.ComboBox : Return New ASP.interface_base_usercontrols_dynamicforms_formviewer_combobox_ascx()
                Case DynamicFormItemType.MultiSelectList : Return New ASP.interface_base_usercontrols_dynamicforms_formviewer_multiselectlist_ascx()
                Case DynamicFormItemType.RepeatSection : Return New ASP.interface_base_usercontrols_dynamicforms_formviewer_repeatsection_ascx()
                Case DynamicFormItemType.Label : Return New ASP.interface_base_usercontrols_dynamicforms_formviewer_label_ascx()
                Case DynamicFormItemType.Slider : Return New ASP.interface_base_usercontrols_dynamicforms_formviewer_slider_ascx()
                Case Else : Return New ASP.interface_base_usercontrols_dynamicforms_formviewer_column_ascx()
            End Select
        End Function

        ''' <summary>
        ''' The name of the custom or default variable the item stands for (Nothing for none).
        ''' </summary>
        Friend Function GetVariableName(source As String, sourceId As String, variableId As Integer) As String
            If _customVariables IsNot Nothing Then
                For Each variable As CustomVariable In _customVariables
                    If variable.Source = source AndAlso variable.SourceId = sourceId AndAlso variable.VariableId = variableId Then Return variable.Name
                Next
            End If
            If _defaultVariables IsNot Nothing Then
                For Each variable As DefaultVariable In _defaultVariables
                    If variable.Source = source AndAlso variable.VariableId = variableId Then Return variable.Name
                Next
            End If
            Return Nothing
        End Function

        Private Function GetVariableName(item As NodeConfig) As String
            Return GetVariableName(item.VariableSource, item.VariableSourceId, item.VariableId)
        End Function

        ''' <summary>
        ''' An item with a parent variable shows only while the parent holds the value given.
        ''' </summary>
        Private Function CanDisplay(item As NodeConfig) As Boolean
            If item.ParentVariableId <= 0 OrElse String.IsNullOrEmpty(item.ParentVariableSource) Then Return True
            Dim parentName As String = GetVariableName(item.ParentVariableSource, item.ParentVariableSourceId, item.ParentVariableId)
            Return parentName Is Nothing OrElse GetValue(parentName) = If(item.ParentVariableValue, String.Empty)
        End Function

        ''' <summary>
        ''' The items of the repeat section with the id given.
        ''' </summary>
        Friend Function GetSectionItems(sectionId As Integer) As NodeConfig()
            Return _items.Where(Function(i) i.RepeatSectionId = sectionId).ToArray()
        End Function

        Friend ReadOnly Property DefaultVariables As ObjectList
            Get
                Return _defaultVariables
            End Get
        End Property

        Friend ReadOnly Property CustomVariables As ObjectList
            Get
                Return _customVariables
            End Get
        End Property

        Friend Function GetValue(name As String) As String
            If name Is Nothing OrElse _values Is Nothing Then Return String.Empty
            Return If(_values.GetValue(name, String.Empty), String.Empty).ToString()
        End Function

        Friend Function IsSelected(name As String) As Boolean
            Return name IsNot Nothing AndAlso _selectedVariables.Contains(name)
        End Function

        ''' <summary>
        ''' Keeps an item's posted value; an empty value for a required item is refused with the
        ''' item's required message.
        ''' </summary>
        Friend Function SetValue(item As NodeConfig, name As String, value As String) As Boolean
            If name Is Nothing Then Return False
            If item.ValueRequired AndAlso String.IsNullOrEmpty(value) Then
                If Message IsNot Nothing Then Message.ShowErrorMessage(If(String.IsNullOrEmpty(item.RequiredMessage), "Item " & item.ItemId, item.RequiredMessage), Nothing)
                Return False
            End If
            _values(name) = value
            If ParentSection IsNot Nothing Then ParentSection.EntryChanged()
            Return True
        End Function

        ''' <summary>
        ''' A required item gets a validator, so that the page is not valid while it is empty.
        ''' </summary>
        Friend Shared Sub AddRequiredValidator(owner As System.Web.UI.Control, input As System.Web.UI.Control, item As NodeConfig)
            If Not item.ValueRequired Then Return
            Dim validator As New SolneZa.SDK.Web.UI.RequiredFieldValidator()
            validator.ID = "RequiredFieldValidator" & input.ID
            validator.ControlToValidate = input.ID
            validator.ErrorMessage = item.RequiredMessage
            validator.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            owner.Controls.Add(validator)
        End Sub

        ''' <summary>
        ''' Selected variables (with EnableSelection), for the pages that let the user pick them.
        ''' </summary>
        Public Function GetSelectedVariables() As String()
            Dim selected As New List(Of String)
            For Each ctrl As System.Web.UI.Control In PlaceHolderFormContents.Controls
                Dim checkBox = TryCast(ctrl.FindControl("CheckBoxSelected"), System.Web.UI.WebControls.CheckBox)
                Dim name As String = CObj(ctrl).VariableName
                If checkBox IsNot Nothing AndAlso checkBox.Checked AndAlso name IsNot Nothing Then selected.Add(name)
            Next
            Return selected.ToArray()
        End Function

    End Class
End Namespace
