' Grid columns whose filter is a drop-down list (Yes/No for checkboxes, or the names of an enum),
' plus a custom-template column filtered by a text box. SetupFilterControls builds an autopostback
' list of this namespace's DropDownList once per cell, and each derived column fills it through
' SetDataSource. A change of selection calls the filter handler, and GridColumnBase converts the
' selected value into the filter function.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Telerik.Web.UI

Namespace UI
#Region " GridDropDownListBase "

    Partial Public MustInherit Class GridDropDownListBase : Inherits GridColumnBase
        ''' <summary>
        ''' There are two guards against adding a second list. The ID guard alone is not enough,
        ''' because GridDropDownListEnum.SetDataSource replaces the ID, so the CSS class check
        ''' catches that case.
        ''' </summary>
        Protected Overrides Sub SetupFilterControls(cell As TableCell)
            If cell.FindControl("FilterControlDropDownList" & Me.UniqueName) IsNot Nothing Then
                Return
            End If
            For Each existing As Control In cell.Controls
                If TypeOf existing Is DropDownList AndAlso CType(existing, DropDownList).CssClass = "FilterControlDropDownList" Then
                    Return
                End If
            Next existing

            Dim dropDownListEnum As New DropDownList()
            dropDownListEnum.ID = "FilterControlDropDownList" & Me.UniqueName
            dropDownListEnum.CssClass = "FilterControlDropDownList"
            dropDownListEnum.AutoPostBack = True
            Me.SetDataSource(dropDownListEnum)
            AddHandler dropDownListEnum.SelectedIndexChanged, New EventHandler(AddressOf dropDownListEnum_SelectedIndexChanged)

            cell.Controls.Add(dropDownListEnum)
        End Sub

        Public MustOverride Sub SetDataSource(DropDownListFilter As DropDownList)

        ''' <summary>
        ''' LabelTemplate is the default item template; GridDropDownCheckBox replaces it with a
        ''' checkbox.
        ''' </summary>
        Public Sub New()
            Dim template As New LabelTemplate
            template.Column = Me
            Me.ItemTemplate = template
        End Sub

        ''' <summary>
        ''' A filter value with no matching item leaves the current selection unchanged.
        ''' </summary>
        Public Overrides Sub SelectCurrentFilterValue(Control As System.Web.UI.Control)
            If CType(Control, DropDownList).Items.FindByValue(Me.CurrentFilterValue) IsNot Nothing Then
                CType(Control, DropDownList).Items.FindByValue(Me.CurrentFilterValue).Selected = True
            End If
        End Sub

        ''' <summary>
        ''' Needs a selected item; the blank first entry that both data sources supply provides one.
        ''' </summary>
        Public Overrides Function GetSelectedFilter(Control As System.Web.UI.Control) As String
            Return CType(Control, DropDownList).SelectedItem.Value
        End Function
    End Class

#End Region

#Region " GridDropDownColumn and derived columns "

#Region " GridDropDownCheckBox "

    Public Class GridDropDownCheckBox : Inherits GridDropDownListBase

        Public Sub New()
            Dim checkedTemplate As New CheckBoxTemplate()
            checkedTemplate.Column = Me
            Me.ItemTemplate = checkedTemplate
        End Sub

        ''' <summary>
        ''' Three entries: blank for no filter, Yes mapped to "True", and No mapped to "False".
        ''' </summary>
        Public Overrides Sub SetDataSource(DropDownListFilter As DropDownList)
            Dim filterItems(2) As ListValues
            filterItems(0).DataText = String.Empty
            filterItems(0).DataValue = String.Empty
            filterItems(1).DataText = SDK.Resources.GlobalMessages.Message_Yes
            filterItems(1).DataValue = "True"
            filterItems(2).DataText = SDK.Resources.GlobalMessages.Message_No
            filterItems(2).DataValue = "False"

            DropDownListFilter.DataSource = filterItems
            DropDownListFilter.DataValueField = "DataValue"
            DropDownListFilter.DataTextField = "DataText"
        End Sub

    End Class

#End Region

#Region " GridDropDownListEnum "

    Public Class GridDropDownListEnum : Inherits GridDropDownListBase
        Private _enumType As [Enum]
        Private _enumTypeName As String
        Private _enumAssemblyName As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' args(0) is an enum value and args(1) is the boxed IsDropDownList flag. With four
        ''' arguments, args(2) gives the type name and args(3) gives the assembly name cut at its
        ''' first comma, so "MyAsm, Version=…" becomes "MyAsm". Otherwise both names come from
        ''' args(0)'s type. With a single argument, no names are stored.
        ''' </summary>
        Public Sub New(args As Object())
            MyBase.New()

            Me._enumType = CType(args(0), [Enum])
            If args.Length > 1 Then
                Me.ViewState("IsDropDownList") = DirectCast(args(1), Boolean)

                Dim template As LabelTemplate = CType(Me.ItemTemplate, LabelTemplate)
                If args.Length = 4 Then
                    template.EnumType = args(2).ToString()
                    template.EnumAssembly = args(3).ToString().Split(","c)(0)
                Else
                    template.EnumType = Me._enumType.[GetType]().ToString()
                    template.EnumAssembly = Me._enumType.[GetType]().Module.Assembly.FullName.Split(","c)(0)
                End If

                Me._enumTypeName = template.EnumType
                Me._enumAssemblyName = template.EnumAssembly
            End If
        End Sub

        ''' <summary>
        ''' The getter reports the runtime type of the stored enum value. The setter creates that
        ''' type's default value, so the name must resolve through Type.GetType.
        ''' </summary>
        Public Property DataSourceTypeName() As String
            Get
                Return Me._enumType.[GetType]().FullName
            End Get
            Set(value As String)
                Me._enumType = CType(Activator.CreateInstance(System.Type.GetType(value)), [Enum])
            End Set
        End Property

        ''' <summary>
        ''' When flagged, the names are passed to the list so its DataBound handler translates the
        ''' texts. The items are a blank entry followed by the enum's names, so an enum {Red, Green}
        ''' gives "", "Red", "Green", and the filter value is a name.
        ''' </summary>
        Public Overrides Sub SetDataSource(DropDownListFilter As DropDownList)
            If Me.ViewState("IsDropDownList") IsNot Nothing AndAlso DirectCast(Me.ViewState("IsDropDownList"), Boolean) Then
                DropDownListFilter.EnumType = Me._enumTypeName
                DropDownListFilter.EnumAssembly = Me._enumAssemblyName
            End If

            ' Replaces the ID set by SetupFilterControls with one built from the enum's full type
            ' name.
            DropDownListFilter.ID = "FilterControlDropDownListEnum" & Me._enumType.[GetType]().ToString()
            Dim enumArray(0) As String
            enumArray(0) = String.Empty
            For Each name As String In [Enum].GetNames(Me._enumType.[GetType]())
                ' ReDim Preserve grows the array by one slot for each name, keeping the leading
                ' blank entry.
                ReDim Preserve enumArray(enumArray.Length)
                enumArray(enumArray.Length - 1) = name
            Next name
            DropDownListFilter.DataSource = enumArray
        End Sub
    End Class

#End Region

#End Region

#Region " Grid Column Custom Template "

    Partial Public Class GridCustomTemplate
        Inherits GridColumnBase

        ''' <summary>
        ''' Wraps any TemplateBase and sets its back-reference before it is used as the item
        ''' template.
        ''' </summary>
        Public Sub New(ByVal template As TemplateBase)
            template.Column = Me
            Me.ItemTemplate = template
        End Sub

        ''' <summary>
        ''' The text box is added once per cell, found by ID. AutoPostBack makes a text change
        ''' submit the filter.
        ''' </summary>
        Protected Overrides Sub SetupFilterControls(ByVal cell As TableCell)
            If cell.FindControl("FilterControl" + MyBase.UniqueName) IsNot Nothing Then
                Return
            End If

            Dim textBoxName As New TextBox()
            textBoxName.ID = "FilterControl" + MyBase.UniqueName
            textBoxName.CssClass = "FilterControl"
            textBoxName.AutoPostBack = True
            textBoxName.Style("max-width") = "80px"

            AddHandler textBoxName.TextChanged, New EventHandler(AddressOf textBoxName_TextChanged)
            cell.Controls.Add(textBoxName)
        End Sub

        Public Overrides Sub SelectCurrentFilterValue(ByVal Control As System.Web.UI.Control)
            CType(Control, TextBox).Text = CurrentFilterValue
        End Sub

        Public Overrides Function GetSelectedFilter(ByVal Control As System.Web.UI.Control) As String
            Return CType(Control, TextBox).Text
        End Function

    End Class

#End Region

End Namespace
