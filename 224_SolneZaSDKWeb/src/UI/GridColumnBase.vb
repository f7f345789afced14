' An abstract Telerik grid template column. It has nested item templates (user control, read-only
' checkbox, label) that refer back to their column through the Column field. It also provides
' filter handling that reads and writes the first control in the filter cell. Derived columns
' create that filter control and implement SelectCurrentFilterValue and GetSelectedFilter. The
' base class turns the selected filter text into the EqualTo or NoFilter function.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Telerik.Web.UI
Imports System.ComponentModel
Imports System.Drawing.Design

Namespace UI
#Region " Grid Column "

    Public MustInherit Class GridColumnBase : Inherits GridTemplateColumn

#Region " Base Templates "

        ''' <summary>
        ''' A value and text pair used as bound data items, for example the Yes/No filter entries.
        ''' </summary>
        Public Structure ListValues
            Public Property DataValue As String
            Public Property DataText As String
        End Structure

        ''' <summary>
        ''' Column must be assigned before InstantiateIn runs, because every subclass reads the
        ''' column's DataField or UniqueName there.
        ''' </summary>
        Public MustInherit Class TemplateBase
            Implements ITemplate

            Public Column As GridColumnBase = Nothing

            Public MustOverride Sub InstantiateIn(container As Control) Implements ITemplate.InstantiateIn

        End Class

        Public Class UserControlTemplate : Inherits TemplateBase

            Private _userControlPath As String
            Private _arguments As Object()

            Public Sub New(userControlPath As String, arguments As Object())
                Me._userControlPath = userControlPath
                Me._arguments = arguments
            End Sub

            ''' <summary>
            ''' The ID is the column's UniqueName followed by each data key name and value. For
            ''' example, column "Edit" with key Id=5 gives "Edit_Id_5", so each row's control gets
            ''' its own ID. The code expects the container's parent to be a GridDataItem and the
            ''' RadGrid to be three levels above the item.
            ''' </summary>
            Public Overrides Sub InstantiateIn(container As Control)
                ' Add Ucc
                Dim ucc As New UserControlColumn(Me._arguments)
                ucc.UserControl = Me._userControlPath

                ' Set data field as variable
                ucc.SetVariable("Field", Me.Column.DataField)

                ' Setup ID
                Dim item As GridDataItem = CType(container.Parent, GridDataItem)
                Dim grid As RadGrid = CType(item.Parent.Parent.Parent, RadGrid)
                Dim id As String = Me.Column.UniqueName
                Dim i As Integer = 0

                While i <= grid.MasterTableView.DataKeyNames.Length - 1
                    id &= "_" & grid.MasterTableView.DataKeyNames(i) & "_" & CType(item, GridEditableItem).GetDataKeyValue(grid.MasterTableView.DataKeyNames(i)).ToString()
                    i += 1
                End While

                ucc.ID = id

                ' Add ucc
                container.Controls.Add(ucc)
            End Sub

        End Class

        Public Class CheckBoxTemplate : Inherits TemplateBase

            Public Sub New()
            End Sub

            ''' <summary>
            ''' The checkbox is disabled, so it only displays the value. Its checked state is set
            ''' later, when it data-binds.
            ''' </summary>
            Public Overrides Sub InstantiateIn(container As Control)
                Dim cb As New HtmlInputCheckBox()
                cb.ID = Me.Column.UniqueName
                cb.Disabled = True

                container.Controls.Add(cb)

                AddHandler cb.DataBinding, New EventHandler(AddressOf CheckBox_DataBinding)
            End Sub

            ''' <summary>
            ''' An empty DataField, or a Nothing or DBNull value, leaves the box unchecked. Any
            ''' other value goes through CType to Boolean.
            ''' </summary>
            Sub CheckBox_DataBinding(sender As Object, e As EventArgs)
                Dim item As GridDataItem = CType(CType(sender, Control).NamingContainer, GridDataItem)
                Dim cbTemplate As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
                If Me.Column.DataField IsNot Nothing AndAlso Not Me.Column.DataField.Equals(String.Empty) Then
                    Dim value As Object = DataBinder.Eval(item.DataItem, Me.Column.DataField)
                    cbTemplate.Checked = value IsNot Nothing AndAlso Not Convert.IsDBNull(value) AndAlso CType(value, Boolean)
                End If
            End Sub

        End Class

        Public Class LabelTemplate : Inherits TemplateBase

            Private _enumType As String = String.Empty
            Private _enumAssembly As String = String.Empty

            Public Property EnumType As String
                Get
                    Return Me._enumType
                End Get
                Set(ByVal value As String)
                    Me._enumType = value
                End Set
            End Property

            Public Property EnumAssembly As String
                Get
                    Return Me._enumAssembly
                End Get
                Set(ByVal value As String)
                    Me._enumAssembly = value
                End Set
            End Property

            Public Sub New()
            End Sub

            Public Overrides Sub InstantiateIn(container As Control)
                Dim lbl As New Label()
                lbl.ID = Me.Column.UniqueName
                container.Controls.Add(lbl)

                AddHandler lbl.DataBinding, New EventHandler(AddressOf Label_DataBinding)
            End Sub

            ''' <summary>
            ''' When both enum names are set, they are copied onto the label and its translated flag
            ''' is reset, so the label can translate again for this row.
            ''' </summary>
            Sub Label_DataBinding(sender As Object, e As EventArgs)
                Dim item As GridDataItem = CType(CType(sender, Control).NamingContainer, GridDataItem)
                Dim l As Label = CType(sender, Label)

                If Me.EnumType IsNot Nothing And Me.EnumAssembly IsNot Nothing _
                    AndAlso Me.EnumType <> String.Empty And Me.EnumAssembly <> String.Empty Then
                    l.EnumType = Me.EnumType
                    l.EnumAssembly = Me.EnumAssembly

                    l.SetTranslated(False)
                End If

                ' The bound value's ToString becomes the text, so the field must yield a
                ' non-Nothing value.
                l.Text = DataBinder.Eval(item.DataItem, Me.Column.DataField).ToString()
            End Sub

        End Class

#End Region

        ''' <summary>
        ''' The filter control is expected to be the cell's first control. An empty filter value
        ''' leaves it untouched.
        ''' </summary>
        Protected Overrides Sub SetCurrentFilterValueToControl(cell As TableCell)
            If Me.CurrentFilterValue <> String.Empty Then
                SelectCurrentFilterValue(cell.Controls(0))
            End If
        End Sub

        ''' <summary>
        ''' A non-empty selection filters with EqualTo and an empty one with NoFilter. For example,
        ''' "True" gives EqualTo, and the blank entry clears the filter.
        ''' </summary>
        Protected Overrides Function GetCurrentFilterValueFromControl(cell As TableCell) As String
            Dim filterControlValue As String = Me.GetSelectedFilter(cell.Controls(0))
            Me.CurrentFilterFunction = CType(IIf(filterControlValue <> String.Empty, GridKnownFunction.EqualTo, GridKnownFunction.NoFilter), GridKnownFunction)

            Return filterControlValue
        End Function

        Public MustOverride Sub SelectCurrentFilterValue(Control As System.Web.UI.Control)
        Public MustOverride Function GetSelectedFilter(Control As System.Web.UI.Control) As String

    End Class

#End Region

End Namespace
