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

    ''' <summary>
    ''' A stored grid header text for a control that is not on the page is skipped, and the language
    ''' properties after it are still applied.
    ''' </summary>
    <Fact>
    Public Sub LanguagePropertiesAfterOneForAMissingControlAreApplied()
        Dim control As New SolneZa.SDK.Web.UI.UserControl()
        Dim title As New Label() With {.ID = "Title"}
        control.Controls.Add(title)
        Dim missingHeader As New SolneZa.SDK.Objects.LanguageProperty() With {.Item = "GridServers.Header", .Property = "Name", .Value = "Server"}
        Dim titleText As New SolneZa.SDK.Objects.LanguageProperty() With {.Item = "Title", .Property = "Text", .Value = "Servers"}
        GetType(SolneZa.SDK.Web.UI.UserControl).GetField("_Properties", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(control, New SolneZa.SDK.Objects.ObjectList(missingHeader, titleText))

        GetType(System.Web.UI.Control).GetMethod("OnLoad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {EventArgs.Empty})

        Assert.Equal("Servers", title.Text)
    End Sub

    ''' <summary>
    ''' DisableControls disables the input controls of a panel and hides those that cannot be
    ''' disabled.
    ''' </summary>
    <Fact>
    Public Sub DisableControlsDisablesAndHidesInputs()
        Dim control As New SolneZa.SDK.Web.UI.UserControl()
        Dim panel As New Panel()
        Dim name As New TextBox()
        Dim email As New System.Web.UI.HtmlControls.HtmlInputText()
        control.Controls.Add(panel)
        panel.Controls.Add(name)
        panel.Controls.Add(email)

        control.DisableControls(panel)

        Assert.False(name.Enabled)
        Assert.False(email.Visible)
        Assert.True(panel.Visible)
    End Sub

End Class
