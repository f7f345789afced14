Imports System.Runtime.CompilerServices
Imports System.Web.Mvc

Namespace Extensions
    ''' <summary>
    ''' Markup helpers of the MVC views.
    ''' </summary>
    Public Module ViewExtensions

        ''' <summary>
        ''' The markup of a tool-bar button with an icon, e.g. GetToolbarButton("Save", "save").
        ''' </summary>
        <Extension()>
        Public Function GetToolbarButton(page As WebViewPage, text As String, icon As String) As String
            Return String.Format("<button type=""button"" class=""k-button"" data-action=""{0}""><span class=""k-icon k-i-{0}""></span>{1}</button>", page.Html.AttributeEncode(icon), page.Html.Encode(text))
        End Function

    End Module
End Namespace
