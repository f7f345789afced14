Namespace DynamicForms
''' <summary>
''' Represents a custom data source item for <see cref="SolneZa.SDK.Objects.DynamicFormField"/> custom data source items.
''' </summary>
<Serializable()> _
Public Class CustomDataSourceItem
    Private _itemValue As String
    Private _itemDisplay As String
    Private _itemSelected As Boolean
    Private _itemExclusive As Boolean

    ''' <summary>
    ''' Gets or set the item value.
    ''' </summary>
    ''' <value>The item value.</value>
    ''' <returns>The current item value.</returns>
    Public Property Value() As String
        Get
            Return _itemValue
        End Get
        Set(value As String)
            _itemValue = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or set the item display text.
    ''' </summary>
    ''' <value>The item display text.</value>
    ''' <returns>The current item display text.</returns>
    Public Property DisplayText() As String
        Get
            Return _itemDisplay
        End Get
        Set(value As String)
            _itemDisplay = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or set a value indicating whether the item is selected.
    ''' </summary>
    ''' <value>A value indicating whether the item is selected.</value>
    ''' <returns>True if the item is selected.</returns>
    Public Property Selected() As Boolean
        Get
            Return _itemSelected
        End Get
        Set(value As Boolean)
            _itemSelected = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or set a value indicating whether the item is exclusive.
    ''' </summary>
    ''' <value>A value indicating whether the item is exclusive.</value>
    ''' <returns>True if the item is exclusive.</returns>
    Public Property Exclusive() As Boolean
        Get
            Return _itemExclusive
        End Get
        Set(value As Boolean)
            _itemExclusive = value
        End Set
    End Property
End Class
End Namespace
