Namespace WebGrid
''' <summary>
''' Holds information about a column inside WebGrid
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public Class GridColumnInformation
    ''' <summary>
    ''' The class is Serializable, so every object placed in this array must also be serializable,
    ''' or serializing the column fails.
    ''' </summary>
    Private _ColumnDef As Object()
    ''' <summary>
    ''' Plain integer with no range or uniqueness check here.
    ''' </summary>
    Private _Order As Integer
    ''' <summary>
    ''' Kept as text; it is not parsed or validated in this class.
    ''' </summary>
    Private _Width As String

    Public Property ColumnDef As Object()
        Get
            Return _ColumnDef
        End Get
        Set(value As Object())
            _ColumnDef = value
        End Set
    End Property

    Public Property Order As Integer
        Get
            Return _Order
        End Get
        Set(value As Integer)
            _Order = value
        End Set
    End Property

    Public Property Width As String
        Get
            Return _Width
        End Get
        Set(value As String)
            _Width = value
        End Set
    End Property
End Class
End Namespace
