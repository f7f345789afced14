Imports System.Web
Imports System.Web.UI
Imports Xunit

Public Class PlaceHolderTests

    <Flags>
    Public Enum Access
        None = 0
        Read = 1
        Write = 2
        Delete = 4
    End Enum

    Private NotInheritable Class NamingContainer
        Inherits Control
        Implements INamingContainer
    End Class

    Private Shared Function CreateFlagHolder() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim container As New NamingContainer()
        Dim holder As New SolneZa.SDK.Web.UI.PlaceHolder()
        holder.ID = "access"
        container.Controls.Add(holder)
        holder.FlagType = GetType(Access).AssemblyQualifiedName
        Return holder
    End Function

    ''' <summary>
    ''' A flags value becomes one check box per member, and the checked boxes add up to it again.
    ''' </summary>
    <Fact>
    Public Sub FlagsRoundTripThroughTheCheckBoxes()
        Dim holder = CreateFlagHolder()

        holder.Flags = Access.Read Or Access.Delete

        Assert.Equal(CLng(Access.Read Or Access.Delete), holder.Flags)
        Assert.False(CType(holder.FindControl("access_chk_2"), SolneZa.SDK.Web.UI.CheckBox).Checked)
        Assert.Equal(4, holder.Controls.OfType(Of SolneZa.SDK.Web.UI.CheckBox)().Count())
    End Sub

    ''' <summary>
    ''' The zero member is checked only for the value 0.
    ''' </summary>
    <Fact>
    Public Sub ZeroMemberIsCheckedOnlyForZero()
        Dim holder = CreateFlagHolder()

        holder.Flags = 0
        Assert.True(CType(holder.FindControl("access_chk_0"), SolneZa.SDK.Web.UI.CheckBox).Checked)

        holder.Flags = Access.Write
        Assert.False(CType(holder.FindControl("access_chk_0"), SolneZa.SDK.Web.UI.CheckBox).Checked)
        Assert.Equal(CLng(Access.Write), holder.Flags)
    End Sub

    ''' <summary>
    ''' With three columns the boxes are laid out three to a row, each row opened and closed.
    ''' </summary>
    <Fact>
    Public Sub FlagColumnsBreakTheCheckBoxesIntoRows()
        Dim holder = CreateFlagHolder()
        holder.FlagColumns = 3

        holder.Flags = 0

        Dim markup As String = String.Concat(holder.Controls.OfType(Of LiteralControl)().Select(Function(literal) literal.Text))
        Assert.Equal("<tr><td></td><td></td><td></td></tr><tr><td></td></tr>", Text.RegularExpressions.Regex.Replace(markup, "<tr [^>]*>", "<tr>"))
    End Sub

    ''' <summary>
    ''' A visitor who is not signed in holds no group permissions, so a placeholder that requires
    ''' some is hidden on load.
    ''' </summary>
    <Fact>
    Public Sub PlaceHolderThatRequiresPermissionsIsHiddenFromAnAnonymousVisitor()
        SolneZa.SDK.Utility.AppSettings = New Collections.Specialized.NameValueCollection()
        HttpContext.Current = New HttpContext(New HttpRequest("default.aspx", "http://localhost/default.aspx", String.Empty), New HttpResponse(New IO.StringWriter()))
        Try
            Dim holder As New SolneZa.SDK.Web.UI.PlaceHolder()
            holder.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,8})"

            GetType(Control).GetMethod("OnLoad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(holder, {EventArgs.Empty})

            Assert.False(holder.Visible)
        Finally
            HttpContext.Current = Nothing
        End Try
    End Sub

End Class
