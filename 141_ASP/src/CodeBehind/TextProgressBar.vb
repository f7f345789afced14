Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Progress/TextProgressBar.ascx (ASP.interface_base_usercontrols_progress_textprogressbar_ascx): a bar filled by a value's share of its maximum, with the two as text.
    ''' </summary>
    Public Class TextProgressBar
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents DivBar As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents DivText As System.Web.UI.HtmlControls.HtmlGenericControl

        ''' <summary>The amount used and the amount there is; the bar fills by their share.</summary>
        Public Property Value As Integer
        Public Property Maximum As Integer

        Private Sub Page_PreRender(sender As Object, e As EventArgs) Handles Me.PreRender
            Dim percent As Integer = If(Maximum > 0, Math.Min(100, Value * 100 \ Maximum), 0)
            DivBar.Style("width") = percent & "%"
            DivText.InnerText = Value & " / " & Maximum
        End Sub

    End Class
End Namespace
