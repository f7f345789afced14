''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameMapDetails.ascx (ASP.interface_gamehosting_usercontrols_gamemapdetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameMapDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabMapInfo As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripMapDetails As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelMapPackName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxMapPackName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorMapPackName As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelComments As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxComments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelMapPackType As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListType As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelCompressedFile As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCompressedFile As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRCompressedFile As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelFileExtensions As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFileExtensions As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRFileExtensions As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelExtractPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxExtractPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRExtractPath As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCopyPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCopyPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRCopyPath As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxExtractFiles As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRExtractFiles As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelInfoContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewMapInformation As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageMapDetails As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel


    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If DropDownListType.Items.Count = 0 Then
            For Each packType As SolneZa.GameHosting.SDK.Objects.MapPackType In [Enum].GetValues(GetType(SolneZa.GameHosting.SDK.Objects.MapPackType))
                DropDownListType.Items.Add(New System.Web.UI.WebControls.ListItem(packType.ToString(), CStr(CInt(packType))))
            Next
        End If
        ToolBarCommand.OnButtonClick(TabToolBar1, Sub(command) If command = "save" Then SaveMapPack() Else If command = "delete" Then DeleteMapPack())
        If Not IsPostBack Then ShowMapPack()
    End Sub

    ''' <summary>Fills the form from the map pack that the query string names (cgid, packid).</summary>
    Private Sub ShowMapPack()
        Dim pack As SolneZa.GameHosting.SDK.Objects.GameMapPack = SolneZa.GameHosting.SDK.Objects.GameMapPack.GetSelectedMapPack()
        If pack Is Nothing Then Return
        TextBoxMapPackName.Text = pack.Name
        TextBoxComments.Text = pack.Comments
        DropDownListType.SelectedValue = CStr(CInt(pack.MapPackType))
        TextBoxCompressedFile.Text = pack.File
        TextBoxCopyPath.Text = pack.CopyPath
        CheckBoxExtractFiles.Checked = pack.ExtractFiles
    End Sub

    ''' <summary>Saves the form as the selected map pack, or as a new map pack of the selected game.</summary>
    Protected Function SaveMapPack() As SolneZa.GameHosting.SDK.Objects.GameMapPack
        Dim message As SolneZa.SDK.Web.UI.Message = ToolBarCommand.GetMessage(TabToolBar1)
        Try
            Page.Validate()
            If Not Page.IsValid Then Return Nothing
            Dim pack As SolneZa.GameHosting.SDK.Objects.GameMapPack = SolneZa.GameHosting.SDK.Objects.GameMapPack.GetSelectedMapPack()
            If pack Is Nothing Then
                pack = New SolneZa.GameHosting.SDK.Objects.GameMapPack()
                ' The map pages name the game as cgid (GetSelectedMapPack reads it so too).
                pack.GameId = CInt(If(Request.QueryString("cgid"), CStr(SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().GameId)))
                pack.GenerateKey()
            End If
            pack.Name = TextBoxMapPackName.Text
            pack.Comments = TextBoxComments.Text
            pack.MapPackType = CType(CInt(DropDownListType.SelectedValue), SolneZa.GameHosting.SDK.Objects.MapPackType)
            pack.File = TextBoxCompressedFile.Text
            pack.CopyPath = TextBoxCopyPath.Text
            pack.ExtractFiles = CheckBoxExtractFiles.Checked
            pack.Save()
            ToolBarCommand.ShowSdkMessage(message, Function() SolneZa.GameHosting.SDK.Resources.Objects.GameMapPack.Message_Saved)
            Return pack
        Catch ex As Exception
            If message Is Nothing Then Throw
            message.ShowErrorMessage(ex)
            Return Nothing
        End Try
    End Function

    Protected Sub DeleteMapPack()
        Try
            SolneZa.GameHosting.SDK.Objects.GameMapPack.GetSelectedMapPack().Delete()
            Response.Redirect("~/Interface/GameHosting/EditGame.aspx?gameid=" & Request.QueryString("cgid"), False)
        Catch ex As Exception
            ToolBarCommand.GetMessage(TabToolBar1).ShowErrorMessage(ex)
        End Try
    End Sub

End Class
