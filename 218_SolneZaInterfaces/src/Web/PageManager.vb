' Declares the contract for finding the parent of a module page, returning the parent's module id,
' page id and an optional breadcrumb URL.
Namespace Web

    Public Interface PageManager
        Structure ParentPageInfo
            Public ParentModuleId As String
            Public ParentPageId As Integer
            Public BreadCrumbUrl As String

            ''' <summary>
            ''' This overload leaves BreadCrumbUrl as Nothing after Me.New() clears all fields.
            ''' </summary>
            Public Sub New(ByVal parentModuleId As String, ByVal parentPageId As Integer)
                Me.New()
                Me.ParentModuleId = parentModuleId
                Me.ParentPageId = parentPageId
            End Sub

            Public Sub New(ByVal parentModuleId As String, ByVal parentPageId As Integer, ByVal breadCrumbUrl As String)
                Me.New()
                Me.ParentModuleId = parentModuleId
                Me.ParentPageId = parentPageId
                Me.BreadCrumbUrl = breadCrumbUrl
            End Sub
        End Structure
        Function GetParentPage(moduleId As String, pageId As Integer) As ParentPageInfo
    End Interface
End Namespace
