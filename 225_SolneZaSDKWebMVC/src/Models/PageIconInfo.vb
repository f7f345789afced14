Namespace Models

    ''' <summary>
    ''' Sitemap info
    ''' </summary>
    Public Class PageIconInfo

        ''' <summary>
        ''' Constructor
        ''' </summary>
        Public Sub New()
            ' Only the category fields get defaults here; Text, the image URLs, ToolTip,
            ' NavigateUrl and Attributes stay Nothing until set, so Attributes needs a dictionary
            ' assigned before entries are added.
            Me.CategoryId = 0
            Me.CategoryName = String.Empty
            Me.CategoryOrder = -1
            ' Empty string rather than Nothing, so the value can be written into a class attribute
            ' without a null check.
            Me.CategoryIcon = String.Empty
        End Sub

        ''' <summary>
        ''' Text
        ''' </summary>
        Public Property Text As String

        ''' <summary>
        ''' Image URL 64x64
        ''' </summary>
        Public Property ImageUrl64x64() As String

        ''' <summary>
        ''' Image URL
        ''' </summary>
        Public Property ImageUrl24x24() As String

        ''' <summary>
        ''' Image URL
        ''' </summary>
        Public Property ImageUrl16x16() As String

        ''' <summary>
        ''' Tooltip
        ''' </summary>
        Public Property ToolTip() As String

        ''' <summary>
        ''' Go to URL
        ''' </summary>
        Public Property NavigateUrl() As String

        ''' <summary>
        ''' Post back
        ''' </summary>
        Public Property PostBack() As Boolean

        ''' <summary>
        ''' Attributes
        ''' </summary>
        Public Property Attributes() As Dictionary(Of String, Object)

        ''' <summary>
        ''' Navigate on new page
        ''' </summary>
        Public Property NewPage() As Boolean

        ''' <summary>
        ''' Category Id
        ''' </summary>
        Public Property CategoryId() As Integer

        ''' <summary>
        ''' Category Name
        ''' </summary>
        Public Property CategoryName() As String

        ''' <summary>
        ''' Category Order
        ''' </summary>
        Public Property CategoryOrder() As Integer

        ''' <summary>
        ''' Category Icon User as class
        ''' </summary>
        Public Property CategoryIcon() As String

    End Class

End Namespace
