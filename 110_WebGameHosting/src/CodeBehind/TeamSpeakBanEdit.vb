Imports SolneZa.GameHosting.SDK.TeamSpeak

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/Grid/TeamSpeakBanEdit.ascx (ASP.interface_gamehosting_usercontrols_grid_teamspeakbanedit_ascx):
''' the edit form of a voice server's ban in its grid; the grid hands the ban in as DataItem, and
''' the PerformInsert, Delete (lifting the ban) and Cancel buttons send their commands to the grid.
''' </summary>
Public Class TeamSpeakBanEdit
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelIpAddress As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxIpAddress As SolneZa.SDK.Web.UI.MaskedTextBox
    Protected WithEvents LabelBanMinutes As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxIpBanTime As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents ButtonSave As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button

    ''' <summary>The ban being shown; Nothing for a new one.</summary>
    Public Property DataItem As Object

    Private Sub TeamSpeakBanEdit_DataBinding(sender As Object, e As EventArgs) Handles Me.DataBinding
        Dim ban As TeamSpeakBan = TryCast(DataItem, TeamSpeakBan)
        ButtonDelete.Visible = ban IsNot Nothing
        If ban Is Nothing Then Return
        TextBoxIpAddress.Text = ban.IpAddress
        NumericTextBoxIpBanTime.Value = ban.Minutes
    End Sub

End Class
