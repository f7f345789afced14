Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace UI
    
    Public Class RangeValidator
        Inherits System.Web.UI.WebControls.RangeValidator
        
        ' Some versions of mono contain a quirk that causes ASP.net validators to not work as they should of,
        ' this can obviously not happen if the version vallidation fails.
        Protected Overrides Function DetermineRenderUplevel() As Boolean
            If SolneZa.SDK.Utility.IsMonoEnvironment() Then
                ' Under Mono, Safari reporting major version 0 or above 8 is forced to uplevel,
                ' client-side rendering; every other browser keeps the base decision.
                If HttpContext.Current.Request.Browser.Browser = "AppleMac Safari" And (HttpContext.Current.Request.Browser.MajorVersion = 0 Or HttpContext.Current.Request.Browser.MajorVersion > 8) Then
                    Return True
                Else
                    Return MyBase.DetermineRenderUplevel()
                End If
            Else
                Return MyBase.DetermineRenderUplevel()
            End If
        End Function
        
        Private Sub RangeValidator_Load(sender As Object, e As System.EventArgs) Handles Me.Load
            ' Mobile themes validate only on the server and never move focus to the failing field.
            If Theme.IsMobile() Then
                EnableClientScript = False
                SetFocusOnError = False
            End If
        End Sub
    End Class
    
End Namespace
