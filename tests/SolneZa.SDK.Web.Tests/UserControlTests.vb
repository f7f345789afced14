Imports System.Web.UI.WebControls
Imports Xunit

Public Class UserControlTests

    ''' <summary>
    ''' Without a parent set explicitly, the parent user control is the nearest enclosing one,
    ''' found through the controls between them, not the control itself.
    ''' </summary>
    <Fact>
    Public Sub ParentUserControlIsTheEnclosingUserControl()
        Dim outer As New SolneZa.SDK.Web.UI.UserControl()
        Dim panel As New Panel()
        Dim inner As New SolneZa.SDK.Web.UI.UserControl()
        outer.Controls.Add(panel)
        panel.Controls.Add(inner)

        Assert.Same(outer, inner.ParentUserControl)
        Assert.Null(outer.ParentUserControl)
    End Sub

End Class
