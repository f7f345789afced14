''' <summary>
''' Table and column names of the page-icon categories (BaseController.GetDataRows).
''' </summary>
Public NotInheritable Class ColumnsNames

    Public Const PageIcon_CategoryTable As String = "SitePageIconCategories"
    Public Const PageIcon_CategoryId As String = "CategoryId"
    Public Const PageIcon_CategoryName As String = "Name"
    Public Const PageIcon_CategorySortOrder As String = "SortOrder"
    Public Const PageIcon_CategoryIcon As String = "Icon"

End Class
