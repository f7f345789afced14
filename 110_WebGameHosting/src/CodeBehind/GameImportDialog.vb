''' <summary>
''' Code-behind of ~/Interface/GameHosting/GameImportDialog.aspx (ASP.interface_gamehosting_gameimportdialog_aspx): the controls its compiled class assigns.
''' </summary>
Public Class GameImportDialog
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TRGameId As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelGameId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListUpdateGame As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRv2Features As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelImportFeatures As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderImportFeatures As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents TRv1Features As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PanelImport As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents LabelImportVersion As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonImportV2 As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonImportV1 As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonNewGame As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonUpdateGame As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents LabelGameConfiguration As SolneZa.SDK.Web.UI.Label
    Protected WithEvents FileUploadGameConfiguration As System.Web.UI.WebControls.FileUpload
    Protected WithEvents ButtonImport As SolneZa.SDK.Web.UI.Button
    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message


    ''' <summary>
    ''' One check box for each feature the import can take (GameImportFeatures), all ticked; built on
    ''' every request so their posted state is read back.
    ''' </summary>
    Private Sub Page_Init(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Init
        For Each feature As SolneZa.GameHosting.SDK.Objects.GameImportFeatures In [Enum].GetValues(GetType(SolneZa.GameHosting.SDK.Objects.GameImportFeatures))
            Dim box As New SolneZa.SDK.Web.UI.CheckBox()
            box.ID = "CheckBoxImportFeature" & feature.ToString()
            box.Text = feature.ToString()
            box.Checked = True
            PlaceHolderImportFeatures.Controls.Add(box)
            PlaceHolderImportFeatures.Controls.Add(New LiteralControl("<br />"))
        Next
    End Sub

    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Not IsPostBack Then
            DropDownListUpdateGame.Items.Clear()
            For Each game As SolneZa.GameHosting.SDK.Objects.Game In SolneZa.GameHosting.SDK.Objects.Game.GetGames()
                DropDownListUpdateGame.Items.Add(New System.Web.UI.WebControls.ListItem(game.NameWithOperatingSystem, CStr(game.GameId)))
            Next
        End If
        ShowOptions()
    End Sub

    ''' <summary>The game list shows for an overwrite; the feature list for a v2 configuration only.</summary>
    Private Sub ShowOptions()
        TRGameId.Visible = RadioButtonUpdateGame.Checked
        TRv2Features.Visible = RadioButtonImportV2.Checked
        TRv1Features.Visible = RadioButtonImportV1.Checked
    End Sub

    ''' <summary>The features whose check boxes are ticked (every feature for a v1 configuration).</summary>
    Protected Function GetImportFeatures() As SolneZa.GameHosting.SDK.Objects.GameImportFeatures
        Dim features As SolneZa.GameHosting.SDK.Objects.GameImportFeatures = 0
        For Each feature As SolneZa.GameHosting.SDK.Objects.GameImportFeatures In [Enum].GetValues(GetType(SolneZa.GameHosting.SDK.Objects.GameImportFeatures))
            Dim box As System.Web.UI.WebControls.CheckBox = TryCast(PlaceHolderImportFeatures.FindControl("CheckBoxImportFeature" & feature.ToString()), System.Web.UI.WebControls.CheckBox)
            If RadioButtonImportV1.Checked OrElse (box IsNot Nothing AndAlso box.Checked) Then features = features Or feature
        Next
        Return features
    End Function

    ''' <summary>
    ''' Imports the uploaded game definition as a new game or over the chosen one; a file that is no
    ''' game definition is reported in the message.
    ''' </summary>
    Protected Sub ButtonImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonImport.Click
        If FileUploadGameConfiguration.HasFile Then
            Using reader As New IO.StreamReader(FileUploadGameConfiguration.FileContent)
                ImportGame(reader.ReadToEnd())
            End Using
        Else
            Message1.ShowWarningMessage(LabelGameConfiguration.Text)
        End If
    End Sub

    ''' <summary>Imports the game definition with the features and target the dialog sets.</summary>
    Protected Function ImportGame(ByVal gameXml As String) As Integer
        Try
            Dim options As New SolneZa.GameHosting.SDK.Objects.GameImportOptions()
            options.ImportFeatures = GetImportFeatures()
            options.UpdateGameId = If(RadioButtonUpdateGame.Checked, CInt(DropDownListUpdateGame.SelectedValue), -1)
            Dim gameId As Integer = SolneZa.GameHosting.SDK.Objects.Game.Import(DatabaseConnection, gameXml, options)
            Message1.ShowMessage(New SolneZa.GameHosting.SDK.Objects.Game(gameId).Name)
            Return gameId
        Catch ex As Exception
            Message1.ShowErrorMessage(ex)
            Return -1
        End Try
    End Function

End Class
