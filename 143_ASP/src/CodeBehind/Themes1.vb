Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Themes.ascx (ASP.interface_base_usercontrols_themes_ascx): the controls its compiled class assigns, and the
    ''' page logic: the custom themes listed, and a theme package (zip) imported as a new theme or over one.
    ''' </summary>
    Public Class Themes1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents Grid1 As ASP.interface_base_usercontrols_grid_grid_ascx
        Protected WithEvents LabelFile As SolneZa.SDK.Web.UI.Label
        Protected WithEvents FileUploadTheme As System.Web.UI.WebControls.FileUpload
        Protected WithEvents LabelUpdateExisting As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListUpdateTheme As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents TRUpdateExisting As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LinkButtonImport As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents HyperLinkCancel As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents HiddenFieldImportType As SolneZa.SDK.Web.UI.HiddenField
        Protected WithEvents PanelImport As SolneZa.SDK.Web.UI.Panel


        ''' <summary>
        ''' The custom themes: ThemeId is "owner:id", ThemeName the theme's name.
        ''' </summary>
        Private Function GetThemes() As List(Of Object)
            Dim themes As New List(Of Object)
            Dim root As New IO.DirectoryInfo(Server.MapPath("~/themes"))
            If Not root.Exists Then Return themes
            For Each configFile As IO.FileInfo In root.GetFiles("Theme.config", IO.SearchOption.AllDirectories)
                If Not IsNumeric(configFile.Directory.Parent.Name) Then Continue For
                Dim config As New SolneZa.SDK.Database.XmlField()
                config.LoadFromFile(configFile.FullName)
                themes.Add(New With {.ThemeId = configFile.Directory.Parent.Name & ":" & configFile.Directory.Name,
                                     .ThemeName = CStr(config.GetValue("Name", configFile.Directory.Name))})
            Next
            Return themes
        End Function

        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim themes = GetThemes()
            DropDownListUpdateTheme.DataSource = themes
            DropDownListUpdateTheme.DataBind()
            DropDownListUpdateTheme.Items.Insert(0, New ListItem(String.Empty, String.Empty))
            TRUpdateExisting.Visible = themes.Count > 0
        End Sub

        ''' <summary>
        ''' Unpacks the uploaded package into the theme chosen to update, or into a new theme of the
        ''' current user.
        ''' </summary>
        Protected Sub LinkButtonImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LinkButtonImport.Click
            If Not FileUploadTheme.HasFile Then Return
            Dim target As String = DropDownListUpdateTheme.SelectedValue
            If String.IsNullOrEmpty(target) Then
                target = String.Format("{0}:{1}", If(SolneZa.SDK.Session.IsAuthenticated(), SolneZa.SDK.Session.GetCurrentUser().UserId, 1), Guid.NewGuid())
            End If
            Dim parts As String() = target.Split(":"c)
            Dim folder As String = Server.MapPath(String.Format("~/themes/{0}/{1}/", CInt(parts(0)), New Guid(parts(1))))
            Dim package As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & IO.Path.GetExtension(FileUploadTheme.FileName))
            Try
                FileUploadTheme.SaveAs(package)
                IO.Directory.CreateDirectory(folder)
                Dim tools As New SolneZa.SDK.Misc.CompressionTools()
                tools.Decompress(package, folder)
                If tools.Error IsNot Nothing Then Throw tools.Error
                If Message IsNot Nothing Then Message.ShowMessage(GetLocalResourceMessage("Message_Imported"))
            Catch ex As Exception
                If Message IsNot Nothing Then Message.ShowErrorMessage(ex)
            Finally
                If IO.File.Exists(package) Then IO.File.Delete(package)
            End Try
        End Sub
    End Class
End Namespace
