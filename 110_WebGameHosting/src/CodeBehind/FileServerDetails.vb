Imports SolneZa.GameHosting.SDK.Objects.Extensions

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/FileServerDetails.ascx (ASP.interface_gamehosting_usercontrols_fileserverdetails_ascx): the controls its compiled class assigns, and the
''' page logic: whether game files are downloaded from the file server and from which path, a dynamic
''' part of the file server's details saved with it into its game hosting settings.
''' </summary>
Public Class FileServerDetails
    Inherits SolneZa.SDK.Web.UI.DynamicUserControl

    Protected WithEvents CheckBoxEnableGameDownload As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelPathToGameFiles As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxPathToGameFiles As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PanelGameDownloadDetails As SolneZa.SDK.Web.UI.Panel

    Public Overrides Sub ParentCallback(sender As Object, e As SolneZa.SDK.Web.UI.DynamicControlCallbackArgs)
        If e.Action <> "Save" OrElse Not TypeOf e.Object Is SolneZa.SDK.Objects.FileServer Then Return
        Try
            Dim fs As SolneZa.SDK.Objects.FileServer = CType(e.Object, SolneZa.SDK.Objects.FileServer)
            Dim settings As SolneZa.SDK.Database.XmlField = fs.GetGameHostingModuleSettings()
            settings.SetValue(FileServerSettings.EnableGameDownload, CheckBoxEnableGameDownload.Checked)
            settings.SetValue(FileServerSettings.GameFilesPath, TextBoxPathToGameFiles.Text.Trim())
            fs.SaveGameHostingModuleSettings(settings)
        Catch ex As Exception
            e.ErrorMessage = ex.Message
            e.ReturnStatus = SolneZa.SDK.Integration.ReturnStatus.AbortError
        End Try
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If IsPostBack Then Return
        Dim fs As SolneZa.SDK.Objects.FileServer = SolneZa.SDK.Objects.FileServer.GetSelectedFileServer()
        If fs Is Nothing Then Return
        CheckBoxEnableGameDownload.Checked = fs.IsGameDownloadEnabled()
        TextBoxPathToGameFiles.Text = fs.GetGameFilesPath()
    End Sub

End Class
