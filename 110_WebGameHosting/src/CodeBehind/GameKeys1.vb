''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameKeys.ascx (ASP.interface_gamehosting_usercontrols_gamekeys_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameKeys1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents GridGameKeys As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelKeys As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxKeys As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelServer As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Servers1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents CheckBoxHide As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxReusable As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LinkButtonImport As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents HyperLinkCancel As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents PanelImport As SolneZa.SDK.Web.UI.Panel

    ''' <summary>
    ''' The grid lists the keys of the game that cgid names (else the selected game); its add link
    ''' takes the game's id for $[gameid].
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim grid As Global.Web.Base.Grid = TryCast(GridGameKeys, Global.Web.Base.Grid)
        If grid Is Nothing Then Return
        Dim gameId As Integer = CInt(If(Request.QueryString("cgid"), CStr(SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().GameId)))
        If grid.AddNewUrl IsNot Nothing Then grid.AddNewUrl = grid.AddNewUrl.Replace("$[gameid]", CStr(gameId))
        grid.Grid.DataSource = SolneZa.GameHosting.SDK.Objects.GameKey.GetKeys(gameId)
    End Sub

    ''' <summary>
    ''' Adds one key of the game that cgid names for every line of the import box, hidden and
    ''' reusable as the boxes say; the import panel then closes.
    ''' </summary>
    Protected Sub LinkButtonImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LinkButtonImport.Click
        Dim gameId As Integer = CInt(If(Request.QueryString("cgid"), CStr(SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().GameId)))
        For Each line As String In TextBoxKeys.Text.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            If line.Trim() = String.Empty Then Continue For
            Dim key As New SolneZa.GameHosting.SDK.Objects.GameKey()
            key.GameId = gameId
            key.GenerateKey()
            key.Key = line.Trim()
            key.Hide = CheckBoxHide.Checked
            key.Reusable = CheckBoxReusable.Checked
            key.Save()
        Next
        TextBoxKeys.Text = String.Empty
        PanelImport.Visible = False
    End Sub

End Class
