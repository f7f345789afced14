Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Languages.ascx (ASP.interface_base_usercontrols_languages_ascx): the controls its compiled class assigns, and the
    ''' page logic: a language file (as a language's export writes it) imported as a new language or into one.
    ''' </summary>
    Public Class Languages1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents Grid1 As ASP.interface_base_usercontrols_grid_grid_ascx
        Protected WithEvents LabelFile As SolneZa.SDK.Web.UI.Label
        Protected WithEvents FileUploadLanguage As System.Web.UI.WebControls.FileUpload
        Protected WithEvents CheckBoxUpdateifExists As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LinkButtonImport As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents HyperLinkCancel As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents PanelImport As SolneZa.SDK.Web.UI.Panel

        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Grid1.Grid.DataSource = SolneZa.SDK.Objects.Language.GetLanguages()
        End Sub

        Protected Sub LinkButtonImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LinkButtonImport.Click
            If Not FileUploadLanguage.HasFile Then Return
            Try
                Dim xml As String
                Using reader As New IO.StreamReader(FileUploadLanguage.FileContent)
                    xml = reader.ReadToEnd()
                End Using
                Dim updated As Boolean
                Dim languageId As String = SolneZa.SDK.Objects.Language.Import(SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager(), xml, CheckBoxUpdateifExists.Checked, updated)
                If Message IsNot Nothing Then Message.ShowMessage(String.Format(GetLocalResourceMessage(If(updated, "Message_LanguageUpdated", "Message_LanguageImported")), languageId))
            Catch ex As Exception
                If Message IsNot Nothing Then Message.ShowErrorMessage(ex)
            End Try
        End Sub
    End Class
End Namespace
