Imports System.Web.Mvc

Namespace Extensions
    ''' <summary>
    ''' Razor view engine whose location formats may hold "[Template]", replaced by the name of the
    ''' selected theme, e.g. "~/Views/[Template]/Base/Interface/Settings/{1}/{0}.cshtml".
    ''' </summary>
    Public Class MyRazorViewEngine
        Inherits RazorViewEngine

        Protected Overrides Function CreateView(controllerContext As ControllerContext, viewPath As String, masterPath As String) As IView
            Return MyBase.CreateView(controllerContext, ReplaceTemplate(viewPath), ReplaceTemplate(masterPath))
        End Function

        Protected Overrides Function CreatePartialView(controllerContext As ControllerContext, partialPath As String) As IView
            Return MyBase.CreatePartialView(controllerContext, ReplaceTemplate(partialPath))
        End Function

        Protected Overrides Function FileExists(controllerContext As ControllerContext, virtualPath As String) As Boolean
            Return MyBase.FileExists(controllerContext, ReplaceTemplate(virtualPath))
        End Function

        Private Shared Function ReplaceTemplate(path As String) As String
            If String.IsNullOrEmpty(path) Then Return path
            Return path.Replace("[Template]", Global.SolneZa.SDK.Web.Theme.GetSelectedSystemThemeInfo().Name)
        End Function

    End Class
End Namespace
